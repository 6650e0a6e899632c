Imports AMSBase

Namespace JvLinkConnect

    ''' <summary>
    ''' What the fetch dialogs share: a title label, a progress label and a button. The fetch starts
    ''' when the dialog is shown; while it runs the button says 中止 and stops it, afterwards 閉じる.
    ''' JV-Link is made here, late-bound as the COM object it is (ProgId JVDTLab.JVLink).
    ''' </summary>
    Public MustInherit Class frmJvLinkDialog
        Inherits Form

        Friend ReadOnly lblTitle As New Label With {.Location = New Point(12, 12), .Size = New Size(336, 20)}
        Friend ReadOnly lblProgress As New Label With {.Location = New Point(12, 40), .Size = New Size(336, 40)}
        Friend ReadOnly btnClose As New Button With {.Location = New Point(264, 112), .Size = New Size(84, 26), .Text = "閉じる"}
        Friend ReadOnly MobjJvLink As Object
        Private MclsStore As clsJvDataStore
        Private MblnRunning As Boolean
        Private MblnCancel As Boolean

        Public Property DbPath As String = ""
        Public Property JvLinkSID As String = ""
        Public Property DownLoadExecuteResult As Boolean

        Friend Sub New(ByVal VstrTitle As String)
            Text = "JV-Link"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(360, 150)
            lblTitle.Text = VstrTitle
            Controls.AddRange(New Control() {lblTitle, lblProgress, btnClose})
            AddHandler btnClose.Click, AddressOf btnClose_Click

            ' JV-Link が無ければここで例外になる (mdlMain はそれでインストールを案内する)
            MobjJvLink = clsJvDataStore.GfnCreateJvLink()
        End Sub

        ''' <summary>The fetch itself (JVInit is done); True when everything asked for was stored.</summary>
        Friend MustOverride Function MfnExecute() As Boolean

        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            MblnRunning = True
            btnClose.Text = "中止"
            Try
                Dim intErr As Integer
                If Not clsDbCreate.GfnDatabaseCheck(DbPath, intErr) Then
                    lblProgress.Text = "データファイルを使用できません。(" & intErr & ")"
                ElseIf MobjJvLink.JVInit(JvLinkSID) <> 0 Then
                    lblProgress.Text = "JV-Linkを初期化できません。"
                Else
                    DownLoadExecuteResult = MfnExecute()
                    lblProgress.Text = If(DownLoadExecuteResult, "取得が終了しました。",
                                          If(MblnCancel, "中止しました。", "取得できませんでした。"))
                End If
            Catch ex As Exception
                Cmn.GsbOutputLogError(ex.ToString)
                lblProgress.Text = "エラーが発生しました。"
            Finally
                MobjJvLink.JVClose()
                MblnRunning = False
                btnClose.Text = "閉じる"
            End Try
        End Sub

        ''' <summary>A new store for the data JV-Link has opened; its progress is shown under VstrWhat.</summary>
        Friend Function MfnNewStore(ByVal VstrWhat As String) As clsJvDataStore
            MclsStore = New clsJvDataStore(MobjJvLink, DbPath) With {.Cancel = MblnCancel}
            Dim clsStore As clsJvDataStore = MclsStore
            clsStore.Progress = Sub() MsbShowProgress(VstrWhat & "  " & clsStore.FileCount & " ファイル / " & clsStore.RecordCount & " 件")
            Return clsStore
        End Function

        Friend Sub MsbShowProgress(ByVal VstrText As String)
            lblProgress.Text = VstrText
            Application.DoEvents()
        End Sub

        Private Sub MsbCancel()
            MblnCancel = True
            If MclsStore IsNot Nothing Then MclsStore.Cancel = True
        End Sub

        Private Sub btnClose_Click(sender As Object, e As EventArgs)
            If MblnRunning Then
                MsbCancel()
            Else
                Close()
            End If
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            If MblnRunning Then
                e.Cancel = True
                MsbCancel()
            End If
            MyBase.OnFormClosing(e)
        End Sub

    End Class

End Namespace
