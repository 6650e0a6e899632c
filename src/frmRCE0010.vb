' Designer-generated half of a form derived from frmUmaBase. It declares the AMSLabel controls and
' a tooltip, string fields for race and person codes, a seven-slot search argument array and three
' form heights, and it disposes its component container. The constructor runs InitializeComponent,
' and disposal releases components before passing control to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRCE0010
    Inherits frmUmaBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the component container
        ' throws.
        Try
            ' components is released only on an explicit Dispose (disposing True), not during
            ' finalization, and is skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these labels' events.
    ''' </summary>
    Friend WithEvents lblHedGKisyu As AMSControl.AMSLabel
    Friend WithEvents lblHedGCyokyoshi As AMSControl.AMSLabel
    Friend WithEvents lblFukaJoho As AMSControl.AMSLabel
    Friend WithEvents lblG1 As AMSControl.AMSLabel
    Friend WithEvents lblCrs As AMSControl.AMSLabel
    Friend WithEvents lblCourseDay As AMSControl.AMSLabel
    Friend WithEvents lblCourseGrade As AMSControl.AMSLabel
    Friend WithEvents lblG1Grade As AMSControl.AMSLabel
    Friend WithEvents lblCourseRaceNm As AMSControl.AMSLabel
    Friend WithEvents lblG1RaceNm As AMSControl.AMSLabel
    Friend WithEvents lblCourseTrack As AMSControl.AMSLabel
    Friend WithEvents lblCourseTenko As AMSControl.AMSLabel
    Friend WithEvents lblCourseBaba As AMSControl.AMSLabel
    Friend WithEvents lblG1Tenko As AMSControl.AMSLabel
    Friend WithEvents lblG1Baba As AMSControl.AMSLabel
    Friend WithEvents lblG1Track As AMSControl.AMSLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AmsLabel1 As AMSControl.AMSLabel
    Friend WithEvents AmsLabel2 As AMSControl.AMSLabel
    Friend WithEvents AmsLabel3 As AMSControl.AMSLabel
    Friend WithEvents AmsLabel4 As AMSControl.AMSLabel
    Friend WithEvents lblTani As AMSControl.AMSLabel

    ''年
    Private MYear As String
    ''月日
    Private MMonthDay As String
    Private MJyoCD As String
    ''回次
    Private MKaiji As String
    ''日次
    Private MNichiji As String
    ''レース番号
    Private MRaceNum As String

    ''調教師コード
    Private MChokyoshiCode As String
    ''騎手コード
    Private MKishuCode As String
    ''馬コード
    Private MUmaCode As String

    ''呼び出し元からのレース詳細の検索情報を設定する配列
    Private MRaceArg(6) As String

    ''フォームのデフォルトの高さ
    Private Const DEFAULT_HEIGHT As Integer = 580
    ''フォームの最小の高さ
    Private Const MIN_HEIGHT As Integer = 290
    ''フォームの高さ(コース情報表示時)
    Private Const COURSE_HEIGHT As Integer = 434

    ''' <summary>
    ''' InitializeComponent must run first so that the declared controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
