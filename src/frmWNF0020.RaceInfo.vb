' Declares, inside the form class, a key structure that combines an output data kind, a race
' identifier, a race name, a pedigree number and a horse name, with an Initialize method that
' blanks every field.
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient

Imports UmaJVData
Imports AMSControl.AMSVariant
Imports AMSDatabase
Imports AmsPrint
Imports UmaViewNext.frmUmaBase


Partial Public Class frmWNF0020
    Inherits frmUmaBase

    '重複防止のためのKey用構造体
    Private Partial Structure stcRACE_INF

        Dim DataKubun As String       '出力データ区分W/P

        Dim MstcRACE_ID As UmaJVData.JVLink_Stluct.RACE_ID
        Dim RaceName As String                 'レース名
        Dim KettoNum As String       '血統登録番号
        Dim UmaName As String        '馬名
        '初期化
        Public Sub Initialize()
            ' String fields of a new structure start as Nothing, so Initialize replaces each one,
            ' including all six RACE_ID parts, with an empty string.
            DataKubun = ""
            MstcRACE_ID.Year = ""
            MstcRACE_ID.MonthDay = ""
            MstcRACE_ID.JyoCD = ""
            MstcRACE_ID.Kaiji = ""
            MstcRACE_ID.Nichiji = ""
            MstcRACE_ID.RaceNum = ""
            RaceName = ""
            KettoNum = ""
            UmaName = ""
        End Sub
    End Structure

End Class
