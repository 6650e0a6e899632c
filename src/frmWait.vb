Option Explicit On
Option Strict On

''' <summary>
''' Set CancelBtn and BackWorker before showing this dialog.
''' </summary>
Public Class frmWait

#Region "プロパティをForms.Formに追加"

    ''' <summary>
    ''' Reset to False on every Load, so it reports clicks from the current showing only.
    ''' </summary>
    Private MblnCancel As Boolean                               'キャンセルクリックフラグ
    ''' <summary>
    ''' Read only in Load, so changing it after the form is shown does not change the button.
    ''' </summary>
    Private MblnCancelBtn As Boolean = True                     'キャンセルボタン表示フラグ
    ''' <summary>
    ''' Must be set before a cancel click. CancelAsync only requests a stop, needs
    ''' WorkerSupportsCancellation True, and the job must check CancellationPending.
    ''' </summary>
    Private MobjBackgroundWorker As System.ComponentModel.BackgroundWorker   'バックグランドワーカー

    ''' <summary>
    ''' キャンセルクリックプロパティ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Cancel As Boolean
        Get
            Cancel = MblnCancel
        End Get
        Set(ByVal Value As Boolean)
            MblnCancel = Value
        End Set
    End Property

   ''' <summary>
   ''' バックグラウンドワーカープロパティ
   ''' </summary>
   ''' <value></value>
   ''' <returns></returns>
   ''' <remarks></remarks>
    Property BackWorker As System.ComponentModel.BackgroundWorker
        Get
            BackWorker = MobjBackgroundWorker
        End Get
        Set(ByVal Value As System.ComponentModel.BackgroundWorker)
            MobjBackgroundWorker = Value
        End Set
    End Property

    ''' <summary>
    ''' キャンセルボタン表示フラグプロパティ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property CancelBtn As Boolean
        Get
            CancelBtn = MblnCancelBtn
        End Get
        Set(ByVal Value As Boolean)
            MblnCancelBtn = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' A close reported as UserClosing, such as Alt+F4, is refused while the job runs, so the
    ''' cancel button is how the user stops it; once the job is done its completion closes the form.
    ''' </summary>
    Private Sub frmWait_FormClosing(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        '終了の種類が、ユーザーによる保存終了(xボタン)検知
        If e.CloseReason = CloseReason.UserClosing AndAlso (MobjBackgroundWorker Is Nothing OrElse MobjBackgroundWorker.IsBusy) Then


            'ユーザーが保存終了を選択した場合、終了処理をキャンセル
            e.Cancel = True

        End If
    End Sub

    'コンストラクタ
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーを使用するときに必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    'フォームロード
    Private Sub frmDBS0000_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'クリック検出フラグを初期化
        MblnCancel = False

        If MblnCancelBtn Then
            'キャンセルボタン初期化
            btnCancel.Visible = True

        Else
            'キャンセルボタンの非表示
            btnCancel.Visible = False

        End If


    End Sub

    'キャンセルボタンクリック
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        'クリックしたらフラグをTrueで返す
        MblnCancel = True

        'バックグラウンドワーカー終了
        MobjBackgroundWorker.CancelAsync()

    End Sub

End Class
