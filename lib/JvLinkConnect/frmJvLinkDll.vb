Imports System.IO

Namespace JvLinkConnect

    ''' <summary>
    ''' The download dialog: shown, it fetches the stored data of each data spec the program shows
    ''' (JVOpen / JVRead / JVClose) into the tables of the data folder. The time stamp of the last
    ''' file of each data spec is kept in the data folder (JVLINK_TIMESTAMP.txt), so the next
    ''' download asks only for newer files; the first one (and a data transfer) asks for all.
    ''' Not shown, it checks (GfnDatabaseCheck) and converts (GfnDatabaseConvert) the database.
    ''' </summary>
    Public Class frmJvLinkDll
        Inherits frmJvLinkDialog

        ''' <summary>特別登録, レース, マスタ差分, 血統, 出走別着度数, 馬名の由来, マイニング, コース.</summary>
        Private Shared ReadOnly DATA_SPECS() As String = {"TOKU", "RACE", "DIFF", "BLOD", "SNAP", "HOYU", "MING", "COMM"}
        Private Const STAMP_FILE As String = "JVLINK_TIMESTAMP.txt"
        Private Const SETUP_FROMTIME As String = "19860101000000"
        Private Const OPTION_NORMAL As Integer = 1
        Private Const OPTION_SETUP As Integer = 4

        ''' <summary>True: data transfer (all data is fetched again, whatever was fetched before).</summary>
        Public Property DataTransMode As Boolean
        Public Property DbConvertExecuteFlg As Boolean
        Public Property DbConvertMsgType As clsDbCreate.eDbConvertMsgType = clsDbCreate.eDbConvertMsgType.None
        ''' <summary>The database check's code: 0 usable, 9 needs conversion, 4/5/-1 as GfnCheckDBInfo.</summary>
        Public Property DbAmsErrCode As Integer

        Public Sub New()
            MyBase.New("JRA-VANからデータを取得します。")
        End Sub

        ''' <summary>Makes the database when there is none; False (DbAmsErrCode 9) when it needs conversion.</summary>
        Public Function GfnDatabaseCheck() As Boolean
            Dim intErr As Integer
            Dim blnRet As Boolean = clsDbCreate.GfnDatabaseCheck(DbPath, intErr)
            DbAmsErrCode = intErr
            Return blnRet
        End Function

        ''' <summary>Converts the database ("" the data files, else the named version step).</summary>
        Public Function GfnDatabaseConvert(ByVal strVersion As String) As Boolean
            If Not DbConvertExecuteFlg Then Return False
            If Not clsDbCreate.GfnDatabaseConvert(DbPath, strVersion) Then Return False
            DbAmsErrCode = 0
            Return True
        End Function

        Friend Overrides Function MfnExecute() As Boolean
            Dim dicStamp As Dictionary(Of String, String) = MfnReadStamps()

            For Each strSpec As String In DATA_SPECS
                Dim strFrom As String = SETUP_FROMTIME
                If Not DataTransMode AndAlso dicStamp.ContainsKey(strSpec) Then strFrom = dicStamp(strSpec)
                Dim intReadCount As Integer
                Dim intDownloadCount As Integer
                Dim strLastStamp As String = ""

                MsbShowProgress(strSpec)
                Dim intRet As Integer = MobjJvLink.JVOpen(strSpec, strFrom, If(strFrom = SETUP_FROMTIME, OPTION_SETUP, OPTION_NORMAL),
                                                           intReadCount, intDownloadCount, strLastStamp)
                If intRet = -1 Then Continue For            ' 該当データなし
                If intRet < 0 Then Return False

                Dim blnRead As Boolean = MfnNewStore(strSpec).GfnReadAll()
                MobjJvLink.JVClose()
                If Not blnRead Then Return False

                If strLastStamp <> "" Then
                    dicStamp(strSpec) = strLastStamp
                    MsbWriteStamps(dicStamp)
                End If
            Next
            Return True
        End Function

        Private Function MfnReadStamps() As Dictionary(Of String, String)
            Dim dicStamp As New Dictionary(Of String, String)
            Dim strFile As String = Path.Combine(DbPath, STAMP_FILE)
            If File.Exists(strFile) Then
                For Each strLine As String In File.ReadAllLines(strFile)
                    Dim strPart() As String = strLine.Split("="c)
                    If strPart.Length = 2 Then dicStamp(strPart(0)) = strPart(1)
                Next
            End If
            Return dicStamp
        End Function

        Private Sub MsbWriteStamps(ByVal VdicStamp As Dictionary(Of String, String))
            File.WriteAllLines(Path.Combine(DbPath, STAMP_FILE), VdicStamp.Select(Function(p) p.Key & "=" & p.Value))
        End Sub

    End Class

End Namespace
