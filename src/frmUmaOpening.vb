' Splash form that shows two lines of text set by the caller and reports through GTimeOutFlag when
' it may be closed, but it never closes itself. The timer starts only once the form is shown. Its
' first tick, a mouse click on the form, the logo or either label, or a user close each set the
' flag, and the tick and the click also stop the timer. Closing is left to whatever code reads
' GTimeOutFlag, and once the flag is set nothing in this class clears it.
Option Explicit On
Option Strict On

Public Class frmUmaOpening

    ''' <summary>タイムアウトしたことを示すフラグ</summary>
    Private MblnTimeOutFlag As Boolean

    '****************
    '外部参照用関数
    '****************

    ''' <summary>
    ''' アイテム項目へ文字列をセットする関数
    ''' </summary>
    '''<param name="VstrBuff">書き込み対象文字列</param>
    ''' <remarks>
    ''' Label.Text は MarshalByRefObjectなので直接の書き込みの代わりにこの関数を使用する
    ''' </remarks>
    Public Sub GfnSetlblItem(ByVal VstrBuff As String)

        ' Refresh repaints the form at once instead of waiting for the message loop, so the new
        ' text shows even while the UI thread is busy with other work.
        lblItem.Text = VstrBuff
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' ステータス項目へ文字列をセットする関数
    ''' </summary>
    '''<param name="VstrBuff">書き込み対象文字列</param>
    ''' <remarks>
    ''' Label.Text は MarshalByRefObjectなので直接の書き込みの代わりにこの関数を使用する
    ''' </remarks>
    Public Sub GfnSetlblStatus(ByVal VstrBuff As String)

        ' As with the item label, the form is repainted straight after the text changes.
        lblState.Text = VstrBuff
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Callers can only read this flag; only the timer tick, a click or a user close inside this
    ''' form set it.
    ''' </summary>
    Public ReadOnly Property GTimeOutFlag As Boolean

        Get
            Return MblnTimeOutFlag

        End Get
    End Property

    '********************************************************************************
    'コンストラクタ
    '********************************************************************************
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        '// InitializeComponent() 呼び出しの後で初期化を追加します。

        'ラベルの文字列をクリア
        lblItem.Text = ""
        lblState.Text = ""

        'クロック停止中
        tmrClose.Enabled = False

        'タイムアウトフラグを初期化
        MblnTimeOutFlag = False

    End Sub

    '********************************************************************************
    'フォーム表示時処理
    '********************************************************************************
    Private Sub frmUmaOpening_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        '表示と同時にタイマーを起動
        tmrClose.Enabled = True

    End Sub

    '********************************************************************************
    'タイマークローズ処理
    '*                 フォームを閉じても良い状態にする
    '********************************************************************************
    Private Sub tmrClose_Tick(sender As Object, e As System.EventArgs) Handles tmrClose.Tick

        'クロック停止
        tmrClose.Enabled = False

        'クローズ実行。
        MblnTimeOutFlag = True

    End Sub

    '********************************************************************************
    'マウスクリック処理
    '********************************************************************************
    Private Sub frmUmaOpening_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick, picLogo.MouseClick, lblItem.MouseClick, lblState.MouseClick

        'クロック停止
        tmrClose.Enabled = False

        'クローズ実行。
        MblnTimeOutFlag = True

    End Sub

    '********************************************************************************
    'ウィンドウを閉じる前に動作するイベン処理(Xボタン対策)
    '********************************************************************************
    Private Sub frmWait_FormClosing(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        '終了の種類が、ユーザーによる保存終了(xボタン)検知
        If e.CloseReason = CloseReason.UserClosing Then

            ' The close is not cancelled, so the form still closes; the flag only records the
            ' close for code that reads GTimeOutFlag.
            MblnTimeOutFlag = True

        End If

    End Sub

End Class
