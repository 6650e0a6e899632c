' Declares the designer-side state of a race information form that inherits from frmUmaBase. It
' holds grid columns, panels and grids declared WithEvents so that event handlers can bind to
' them. The race being shown is identified by a set of string key parts. Header and body rows for
' each view, and one odds table per bet type, are kept in DataTables. A group of Boolean flags and
' batch indices records which datasets are already loaded and which orientation is current.
Option Explicit On
Option Strict On

''' <summary>
''' レース情報ＴＯＰForm
''' </summary>
''' <remarks></remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSBH0020
    Inherits frmUmaBase

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "HARAI Visual Basic Form Designer Generated Code"

#End Region

    ''' <summary>
    ''' Each displayed popularity or odds column here has a companion _SORT column.
    ''' </summary>
    Friend WithEvents RENTAN_NINKI_SORT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RENTAN_KUMIBAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RENTAN_ODDS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RENTAN_ODDS_SORT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UMATAN_NINKI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UMATAN_NINKI_SORT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UMATAN_KUMIBAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UMATAN_ODDS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UMATAN_ODDS_SORT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlYokoShutsubahyoBase As AMSControl.AMSPanel
    Friend WithEvents AmsLabel3 As AMSControl.AMSLabel
    Friend WithEvents pnlTateYoso As AMSControl.AMSPanel
    Friend WithEvents dgvTateHedYoso As AMSControl.AMSGridView
    Friend WithEvents dgvTateYoso As AMSControl.AMSGridView
    Friend WithEvents btnWIN5Joho As AMSControl.AMSButton

#Region " DECLARE "

    ''' <summary>
    ''' These four integers together store one left, top, width and height set under the TATE names.
    ''' </summary>
    Private TATE_LEFT As Integer
    Private TATE_TOP As Integer
    Private TATE_WIDTH As Integer
    Private TATE_HEIGHT As Integer

#End Region

#Region " MEMBER "

    ''' <summary>
    ''' The race key parts are kept as strings, so any zero padding in the source values is
    ''' preserved as is.
    ''' </summary>
    Private MYear As String
    Private MMonthDay As String
    Private MJyoCD As String
    Private MKaiji As String
    Private MNichiji As String
    Private MRaceNum As String
    Private MDataKbn As String

    ''' <summary>
    ''' MPoint and MSize together hold a single location and size.
    ''' </summary>
    Private MPoint As Point
    Private MSize As Size

    Private MKyoriCD As String
    Private MTrackCD As String

    ''' <summary>
    ''' Every DataTable field below is created with the form; the loaders clear and refill them.
    ''' </summary>
    Private MMainRaceData As New DataTable
    ''' <summary>
    ''' This Boolean is paired with MMainDtlData.
    ''' </summary>
    Private MMainDtlDataSetFlg As Boolean
    Private MMainDtlData As New DataTable

    Private MdtHedShutsubahyo As New DataTable
    Private MdtHedChakudosu As New DataTable
    Private MdtHedZenso As New DataTable
    Private MdtHedKekka As New DataTable
    Private MdtHedYoso As New DataTable

    Private MdtShutsubahyo As New DataTable
    ''' <summary>
    ''' MdtOdds has no New, unlike the tables around it, so it stays Nothing until it is assigned.
    ''' </summary>
    Private MdtOdds As DataTable
    Private MdtChakudosu As New DataTable
    Private MdtZenso As New DataTable
    Private MdtZensoRaceKey As New DataTable
    Private MdtGradeColor As New DataTable
    Private MdtKekka As New DataTable
    Private MdtYoso As New DataTable

    ''' <summary>
    ''' Seven separate tables hold the odds, one for each bet type.
    ''' </summary>
    Private MdtOddsTanFuku As New DataTable
    Private MdtOddsWakuren As New DataTable
    Private MdtOddsUmaren As New DataTable
    Private MdtOddsWide As New DataTable
    Private MdtOddsUmatan As New DataTable
    Private MdtOdds3Renfuku As New DataTable
    Private MdtOdds3Rentan As New DataTable

    Private MTateJotai As Boolean
    Private MKekkaDispFlag As Boolean

    ''' <summary>
    ''' MobjForm stays Nothing until a frmCRS0010 instance is assigned to it.
    ''' </summary>
    Private MobjForm As frmCRS0010
    Private MdgvEditFlg As Boolean
    Private MdgvScrollFlg As Boolean

#End Region

    Private MMode As eMode

#Region "フィールド"

    '全面再表示（横）時の全てのデータ取得済フラグ
    Private MblnShutsubahyoLoadFlag As Boolean      '出馬表データ
    ''' <summary>
    ''' Like the flag above, these default to False, so every dataset counts as not loaded when the
    ''' form is created.
    ''' </summary>
    Private MblnKekkaLoadFlag As Boolean            '成績データ
    Private MblnChakudoLoadFlag As Boolean          '着度数データ
    Private MblnZensoLoadFlag As Boolean            '前走データ
    Private MblnOdd1LoadFlag As Boolean             '単勝〜馬単オッズデータ
    Private MblnOdd2LoadFlag As Boolean             '三連単〜三連複オッズデータ
    Private MblnHaraiLoadFlag As Boolean            '払戻データ
    Private MblnYosoLoadFlag As Boolean             '予測データ

    '全件再表示（横）時のバッチインデックス
    'データグリッドビューに最大表示データ数分の容量で各データを先読みし
    '一度の再読込分の全データを取得し終わった時に、
    'その時点で処理対象となっている馬の番号を保持する変数
    Private MintDispBachuIndexShutsubahyo As Integer    '出馬表データ
    ''' <summary>
    ''' This index starts at 0, as does the Shutsubahyo index.
    ''' </summary>
    Private MintDispBachuIndexKekka As Integer          '成績データ

    ''' <summary>
    ''' MblnTate is the only Boolean here with an explicit initial value, so the form starts in the
    ''' True state.
    ''' </summary>
    Private MblnTate As Boolean = True                  '縦：True　横：False (縦表示？フラグ)
    Private MblnHanroDownLoadFlg As Boolean             '番路図ダウンロード済フラグ

#End Region

End Class
