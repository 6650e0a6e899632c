' Declares the controls and shared state of a form that inherits frmUmaBase, along with its
' constructor and disposal. Most controls come in five parallel sets numbered 1 to 5: race name,
' grade, post time, stop marker, Uma combo box and label, popularity and valid-ticket label.
' Single labels cover sales count and amount, carryover, hit tickets, payout and combination. The
' Region fields hold state shared by the class's members, and the constructor builds every control
' before any of them is used.
Imports UmaJVData

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWNF0020
    Inherits frmUmaBase

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets the class handle their events with Handles clauses,
    ''' and the numeric suffix ties each control to one of the five parallel sets.
    ''' </summary>
    Friend WithEvents lblTitleCOShoki As AMSControl.AMSLabel
    Friend WithEvents lblKikan As AMSControl.AMSLabel
    Friend WithEvents lblNinki1 As AMSControl.AMSLabel
    Friend WithEvents TlpBtn As System.Windows.Forms.ToolTip
    Friend WithEvents lblTitleHatsubaiHyo As AMSControl.AMSLabel
    Friend WithEvents lblTitleHatsubaiKin As AMSControl.AMSLabel
    Friend WithEvents lblTitleTekichuHyo As AMSControl.AMSLabel
    Friend WithEvents lblTitlePay As AMSControl.AMSLabel
    Friend WithEvents lblTitleKumiban As AMSControl.AMSLabel
    Friend WithEvents lblTitleCOZanDaka As AMSControl.AMSLabel
    Friend WithEvents lblTitleRace1 As AMSControl.AMSLabel
    Friend WithEvents lblTitleRace2 As AMSControl.AMSLabel
    Friend WithEvents lblTitleRace3 As AMSControl.AMSLabel
    Friend WithEvents lblTitleRace4 As AMSControl.AMSLabel
    Friend WithEvents lblTitleRace5 As AMSControl.AMSLabel
    ''' <summary>
    ''' cmbUma1 to cmbUma5 are combo boxes while lblUma1 to lblUma5 are labels, so each numbered set
    ''' holds both a selectable and a display-only Uma control.
    ''' </summary>
    Friend WithEvents cmbUma1 As AMSControl.AMSComboBox
    Friend WithEvents lblTitleUma As AMSControl.AMSLabel
    Friend WithEvents lblTitleNinki As AMSControl.AMSLabel
    Friend WithEvents lblTitleYukoHyo As AMSControl.AMSLabel
    Friend WithEvents lblNinki4 As AMSControl.AMSLabel
    Friend WithEvents cmbUma2 As AMSControl.AMSComboBox
    Friend WithEvents lblNinki3 As AMSControl.AMSLabel
    Friend WithEvents lblNinki2 As AMSControl.AMSLabel
    Friend WithEvents lblCOShoki As AMSControl.AMSLabel
    Friend WithEvents lblHatsubaiHyo As AMSControl.AMSLabel
    Friend WithEvents lblHatsubaiKin As AMSControl.AMSLabel
    Friend WithEvents lblCOZanDaka As AMSControl.AMSLabel
    Friend WithEvents lblTekichuHyo As AMSControl.AMSLabel
    Friend WithEvents lblPay As AMSControl.AMSLabel
    Friend WithEvents lblKumiban As AMSControl.AMSLabel
    Friend WithEvents lblRaceNm1 As AMSControl.AMSLabel
    Friend WithEvents lblRaceNm2 As AMSControl.AMSLabel
    Friend WithEvents lblRaceNm3 As AMSControl.AMSLabel
    Friend WithEvents lblRaceNm4 As AMSControl.AMSLabel
    Friend WithEvents lblRaceNm5 As AMSControl.AMSLabel
    Friend WithEvents cmbUma3 As AMSControl.AMSComboBox
    Friend WithEvents cmbUma4 As AMSControl.AMSComboBox
    Friend WithEvents cmbUma5 As AMSControl.AMSComboBox
    Friend WithEvents lblNinki5 As AMSControl.AMSLabel
    Friend WithEvents lblYukoHyo1 As AMSControl.AMSLabel
    Friend WithEvents lblYukoHyo2 As AMSControl.AMSLabel
    Friend WithEvents lblYukoHyo3 As AMSControl.AMSLabel
    Friend WithEvents lblYukoHyo4 As AMSControl.AMSLabel
    Friend WithEvents lblYukoHyo5 As AMSControl.AMSLabel
    Friend WithEvents cmdClose As AMSControl.AMSButton
    Friend WithEvents lblTitleGrade As AMSControl.AMSLabel
    Friend WithEvents lblTitleRaceNm As AMSControl.AMSLabel
    Friend WithEvents lblGrade1 As AMSControl.AMSLabel
    Friend WithEvents lblGrade2 As AMSControl.AMSLabel
    Friend WithEvents lblGrade3 As AMSControl.AMSLabel
    Friend WithEvents lblGrade4 As AMSControl.AMSLabel
    Friend WithEvents lblGrade5 As AMSControl.AMSLabel
    Friend WithEvents lblUma1 As AMSControl.AMSLabel
    Friend WithEvents lblUma2 As AMSControl.AMSLabel
    Friend WithEvents lblUma3 As AMSControl.AMSLabel
    Friend WithEvents lblUma4 As AMSControl.AMSLabel
    Friend WithEvents lblUma5 As AMSControl.AMSLabel
    Friend WithEvents lblStop As AMSControl.AMSLabel
    Friend WithEvents lblTitleHassoTime As AMSControl.AMSLabel
    Friend WithEvents lblHassoTime1 As AMSControl.AMSLabel
    Friend WithEvents lblHassoTime2 As AMSControl.AMSLabel
    Friend WithEvents lblHassoTime3 As AMSControl.AMSLabel
    Friend WithEvents lblHassoTime4 As AMSControl.AMSLabel
    Friend WithEvents lblHassoTime5 As AMSControl.AMSLabel
    Friend WithEvents lblRaceStop1 As AMSControl.AMSLabel
    Friend WithEvents lblRaceStop2 As AMSControl.AMSLabel
    Friend WithEvents lblRaceStop3 As AMSControl.AMSLabel
    Friend WithEvents lblRaceStop4 As AMSControl.AMSLabel
    Friend WithEvents lblRaceStop5 As AMSControl.AMSLabel
    Friend WithEvents lblHenkan As AMSControl.AMSLabel

#Region "変数定義"
    ''' <summary>
    ''' Until they are assigned, the String fields here are Nothing, the Integer fields are 0 and
    ''' MblnClick is False, so code reading them must allow for those defaults.
    ''' </summary>
    Dim MstrYear As String    '開催年
    Dim MstrMonthDay As String   '開催月日
    Dim MstrYoubiCD As String   '曜日コード
    Dim MintSendForm As Integer   '呼出元
    Dim MstrDatakbn As String 'データ区分
    Dim MstcRACE_ID As JVLink_Stluct.RACE_ID 'キー情報
    Dim MstrKettoNum As String  '競走馬コード
    Dim MintPayCnt As Integer      '該当レース数
    ''' <summary>
    ''' Because it is declared without bounds, MstcPAY_INF is Nothing until it is sized with ReDim
    ''' or assigned, and indexing it before then throws.
    ''' </summary>
    Dim MstcPAY_INF() As stcPAY_INF   '払戻情報
    ''' <summary>
    ''' The array has five elements, indices 0 to 4, the same count as each numbered control set.
    ''' </summary>
    Dim MstcRACE_INF(4) As stcRACE_INF   '変換テーブル
    ''' <summary>
    ''' MlngX and MlngY each have two elements, indices 0 and 1.
    ''' </summary>
    Dim MlngX(1) As Long 'フォームサイズ変更用
    Dim MlngY(1) As Long 'フォームサイズ変更用
    Dim MblnClick As Boolean 'クリックフラグ
#End Region

    ''' <summary>
    ''' InitializeComponent creates and lays out the controls, so it must run before any code reads
    ''' them, and the frmUmaBase constructor runs before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing is True) and
            ' only if it was created, so finalization leaves managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
