Option Strict Off
Option Explicit On

Partial Public Class frmDBS0030
    Inherits frmUmaBase

    ''' <summary>
    ''' Each label is declared WithEvents so the Handles clauses below can attach to it. The Uma,
    ''' Chaku and Shussou labels go to lblUmaInf_MouseDoubleClick, which calls MsbSendLinkFrom with
    ''' 2. The Grade and Date labels go to lblRaceInf_MouseDoubleClick, which calls it with 1.
    ''' </summary>
    Friend WithEvents lblHKijoHeichiUma As AMSControl.AMSLabel
    Friend WithEvents lblHKijoHeichiChaku As AMSControl.AMSLabel
    Friend WithEvents lblHKijoHeichiShussou As AMSControl.AMSLabel
    Friend WithEvents lblHKijoShogaiUma As AMSControl.AMSLabel
    Friend WithEvents lblHKijoShogaiChaku As AMSControl.AMSLabel
    Friend WithEvents lblHKijoShogaiShussou As AMSControl.AMSLabel
    Friend WithEvents lblHShoriHeichiUma As AMSControl.AMSLabel
    Friend WithEvents lblHShoriHeichiChaku As AMSControl.AMSLabel
    Friend WithEvents lblHShoriHeichiShussou As AMSControl.AMSLabel
    Friend WithEvents lblHShoriShogaiUma As AMSControl.AMSLabel
    Friend WithEvents lblHShoriShogaiChaku As AMSControl.AMSLabel
    Friend WithEvents lblHShoriShogaiShussou As AMSControl.AMSLabel
    Friend WithEvents lblHKijoHeichiGrade As AMSControl.AMSLabel
    Friend WithEvents lblHKijoHeichiDate As AMSControl.AMSLabel
    Friend WithEvents lblHKijoShogaiGrade As AMSControl.AMSLabel
    Friend WithEvents lblHKijoShogaiDate As AMSControl.AMSLabel
    Friend WithEvents lblHShoriHeichiGrade As AMSControl.AMSLabel
    Friend WithEvents lblHShoriHeichiDate As AMSControl.AMSLabel
    Friend WithEvents lblHShoriShogaiGrade As AMSControl.AMSLabel
    Friend WithEvents lblHShoriShogaiDate As AMSControl.AMSLabel
    ''' <summary>
    ''' The JushoShori labels come in numbered sets 1 to 3. Each number's Grade and Date labels,
    ''' together with its Race label, share the race handler, while its Uma, Chaku and Shussou
    ''' labels share the horse handler.
    ''' </summary>
    Friend WithEvents lblJushoShoriGrade3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriDate3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriGrade2 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriDate2 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriGrade1 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriDate1 As AMSControl.AMSLabel

#Region "　プロパティ　"

    ''' <summary>騎手コード</summary>
    Public Property Code() As String
        Get
            ' The jockey code is held in MstrCode.
            Code = MstrCode
        End Get
        Set(ByVal Value As String)
            ' The value is stored as given, with no trimming or check, so Nothing or an empty
            ' string is kept unchanged.
            MstrCode = Value
        End Set
    End Property

#End Region

#Region "　イベント　"

    ''' <summary>フォームロード</summary>
    Private Sub frmDBS0030_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every exit path, including the Exit Sub lines and a caught error, reaches Finally, so
        ' the SuspendLayout below is always matched by a ResumeLayout.
        Try
            'コマンドバーにフォーム名を追加する
            CType(Me.ParentForm, frmUmaMain).GbsAddFormBtn(Me.Name, "騎手", Me.MstrName.Trim)

            ' Layout is suspended only after the command-bar button is added. Each click handler
            ' run below nests its own SuspendLayout and ResumeLayout inside this one, and WinForms
            ' counts these calls, so layout stays suspended until the Finally of this method.
            Me.SuspendLayout()
            'シンプル情報コントロールの初期化
            MstcHon.Initialize()
            ' All three simple-info controls are initialized before any button is clicked, because
            ' the click handlers below read and set their Seiseki, Heichi, Shogai and Kyori flags.
            MstcZen.Initialize()
            MstcRui.Initialize()

            '平地ボタンをクリック
            Me.btnRuiHeichi.PerformClick()
            ' PerformClick runs each Click handler at once, in this order. The career and
            ' last-year views get their flat view first. btnHon then makes the current period the
            ' one flagged in Seiseki. Last, btnHonHeichi sets the flat view on MstcHon.
            Me.btnZenHeichi.PerformClick()
            Me.btnHon.PerformClick()
            Me.btnHonHeichi.PerformClick()

            Exit Sub

        Catch oExcept As Exception
            ' GsbError is given the exception's full ToString text, which includes the type, the
            ' message and the stack trace, not just the message.
            GsbError(oExcept.ToString)

            Exit Sub
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>調教師名ダブルクリック</summary>
    Private Sub lblChoukyoshi_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblChoukyoshi.MouseDoubleClick

        Dim lstrCode As String
        ' This structure is declared but never assigned, so the call below passes its default
        ' value as the race ID argument.
        Dim lstrRaceCode As UmaJVData.JVLink_Stluct.RACE_ID

        ' If the label's Tag is Nothing, Tag.ToString throws. The Catch then shows the error
        ' through GsbError and opens nothing.
        Try
            ' When GfnIsCheckWatchEvent returns True, the double-click is ignored.
            If GfnIsCheckWatchEvent() = True Then Exit Sub

            ' Only a left-button double-click opens a link.
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            'リンク先フォームに渡すデータ取得
            lstrCode = CType(sender, AMSControl.AMSLabel).Tag.ToString

            'Form表示
            CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(3, lstrCode, Me, "", lstrRaceCode)

        Catch oExcept As Exception
            'エラー表示
            GsbError(oExcept.ToString)
        End Try

    End Sub

    ''' <summary>レース情報ダブルクリック</summary>
    Private Sub lblRaceInf_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblHKijoHeichiDate.MouseDoubleClick, lblHKijoHeichiGrade.MouseDoubleClick, lblHKijoShogaiDate.MouseDoubleClick, lblHKijoShogaiGrade.MouseDoubleClick, lblHShoriHeichiDate.MouseDoubleClick, lblHShoriHeichiGrade.MouseDoubleClick, lblHShoriShogaiDate.MouseDoubleClick, lblHShoriShogaiGrade.MouseDoubleClick, lblJushoShoriDate1.MouseDoubleClick, lblJushoShoriDate2.MouseDoubleClick, lblJushoShoriDate3.MouseDoubleClick, lblJushoShoriGrade1.MouseDoubleClick, lblJushoShoriGrade2.MouseDoubleClick, lblJushoShoriGrade3.MouseDoubleClick, lblHKijoHeichiRace.MouseDoubleClick, lblHKijoShogaiRace.MouseDoubleClick, lblHShoriShogaiRace.MouseDoubleClick, lblHShoriHeichiRace.MouseDoubleClick, lblJushoShoriRace3.MouseDoubleClick, lblJushoShoriRace2.MouseDoubleClick, lblJushoShoriRace1.MouseDoubleClick

        Dim llngTag As Integer
        Dim lstrTag As String

        Try
            ' The same two guards as in the trainer handler come first, so a watched event or a
            ' non-left button returns before the Tag is read.
            If GfnIsCheckWatchEvent() = True Then Exit Sub

            If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub

            'タグ取得
            lstrTag = CType(sender, AMSControl.AMSLabel).Tag.ToString

            ' A tag that is not an integer, or is negative, opens nothing. For example, "-1" or ""
            ' is ignored without an error.
            If Integer.TryParse(lstrTag, llngTag) = True Then
                ' Integer.TryParse with its default style accepts surrounding spaces and a leading
                ' sign. For example, " 7" parses to 7 and calls MsbSendLinkFrom(1, 7), and "+0"
                ' gives 0, which is allowed. A Tag of Nothing throws on ToString and reaches the
                ' Catch, unlike a non-numeric Tag, which is skipped silently.
                If llngTag >= 0 Then
                    ' This differs from the horse handler only in the first argument to
                    ' MsbSendLinkFrom.
                    Call MsbSendLinkFrom(1, llngTag)
                End If
            End If

        Catch oExcept As Exception
            'エラー表示
            GsbError(oExcept.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the linked horse screen for the double-clicked horse, finish or runner-count label,
    ''' using the label's numeric Tag.
    ''' </summary>
    Private Sub lblUmaInf_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblHKijoHeichiUma.MouseDoubleClick, lblHKijoHeichiShussou.MouseDoubleClick, lblHKijoHeichiChaku.MouseDoubleClick, lblJushoShoriUma1.MouseDoubleClick, lblJushoShoriChaku1.MouseDoubleClick, lblJushoShoriShussou1.MouseDoubleClick, lblJushoShoriUma2.MouseDoubleClick, lblJushoShoriChaku2.MouseDoubleClick, lblJushoShoriShussou2.MouseDoubleClick, lblJushoShoriUma3.MouseDoubleClick, lblJushoShoriChaku3.MouseDoubleClick, lblJushoShoriShussou3.MouseDoubleClick, lblHKijoShogaiUma.MouseDoubleClick, lblHKijoShogaiShussou.MouseDoubleClick, lblHKijoShogaiChaku.MouseDoubleClick, lblHShoriHeichiUma.MouseDoubleClick, lblHShoriHeichiChaku.MouseDoubleClick, lblHShoriHeichiShussou.MouseDoubleClick, lblHShoriShogaiUma.MouseDoubleClick, lblHShoriShogaiChaku.MouseDoubleClick, lblHShoriShogaiShussou.MouseDoubleClick

        Dim llngTag As Integer
        Dim lstrTag As String

        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub

            If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub

            'タグ取得
            lstrTag = CType(sender, AMSControl.AMSLabel).Tag.ToString

            ' As in the race handler, a Tag of "12" gives MsbSendLinkFrom(2, 12), while "abc" or
            ' "-3" sends nothing.
            If Integer.TryParse(lstrTag, llngTag) = True Then
                If llngTag >= 0 Then
                    ' This differs from the race handler only in the first argument to
                    ' MsbSendLinkFrom.
                    Call MsbSendLinkFrom(2, llngTag)
                End If
            End If

        Catch oExcept As Exception
            'エラー表示
            GsbError(oExcept.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the current-period record. The load handler also calls this through PerformClick, so
    ''' it runs at least once when the form opens.
    ''' </summary>
    Private Sub btnHon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHon.Click

        Try
            ' The layout is suspended before the flags change and is resumed in Finally, so the
            ' panels are redrawn once after MsbSwitchJohoInf rather than once for each flag
            ' change.
            Me.SuspendLayout()

            ' Hon, Zen and Rui Seiseki are kept mutually exclusive, so only one period is ever
            ' flagged. Clicking the period already shown does nothing, which avoids a needless
            ' MsbSwitchJohoInf.
            If MstcHon.Seiseki = False Then
                ' All three flags are set before MsbSwitchJohoInf is called, so it sees exactly
                ' one period selected.
                MstcHon.Seiseki = True
                MstcZen.Seiseki = False
                MstcRui.Seiseki = False

                Call MsbSwitchJohoInf()
            End If

        Catch oExcept As Exception
            GsbError(oExcept.ToString)
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' Shows last year's record. It follows the same guarded, exclusive pattern as btnHon_Click.
    ''' </summary>
    Private Sub btnZen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZen.Click
        Try

            Me.SuspendLayout()
            ' Same exclusive switch as btnHon_Click, selecting last year.
            If MstcZen.Seiseki = False Then
                MstcHon.Seiseki = False
                MstcZen.Seiseki = True
                MstcRui.Seiseki = False

                Call MsbSwitchJohoInf()
            End If
        Catch oExcept As Exception
            GsbError(oExcept.ToString)
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the career record. It follows the same guarded, exclusive pattern as btnHon_Click.
    ''' </summary>
    Private Sub btnRui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRui.Click
        Try

            Me.SuspendLayout()
            ' Same exclusive switch as btnHon_Click, selecting the career record.
            If MstcRui.Seiseki = False Then
                MstcHon.Seiseki = False
                MstcZen.Seiseki = False
                MstcRui.Seiseki = True

                Call MsbSwitchJohoInf()
            End If
        Catch oExcept As Exception
            GsbError(oExcept.ToString)
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' The Heichi, Shogai and Kyori handlers for MstcHon differ only in which flag they set. Each
    ''' passes the same five arguments to MsbSwitchSeisekiJohoInf: the control, its container
    ''' spcHon, and all three view buttons.
    ''' </summary>
    Private Sub btnHonHeichi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHonHeichi.Click

        Try
            Me.SuspendLayout()

            ' Heichi, Shogai and Kyori on MstcHon are kept mutually exclusive. Reclicking the
            ' active view skips the redraw.
            If MstcHon.Heichi = False Then
                ' The flags are set before MsbSwitchSeisekiJohoInf is called, because that method
                ' receives MstcHon with its new view already chosen.
                MstcHon.Heichi = True
                MstcHon.Shogai = False
                MstcHon.Kyori = False

                MsbSwitchSeisekiJohoInf(MstcHon, Me.spcHon, Me.btnHonHeichi, Me.btnHonShogai, Me.btnHonKyori)
            End If
        Catch oExcept As Exception
            GsbError(oExcept.ToString)
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' Selects the Shogai view on MstcHon. A click while Shogai is already set changes nothing.
    ''' </summary>
    Private Sub btnHonShogai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHonShogai.Click

        Try
            Me.SuspendLayout()

            If MstcHon.Shogai = False Then
                MstcHon.Heichi = False
                MstcHon.Shogai = True
                MstcHon.Kyori = False

                MsbSwitchSeisekiJohoInf(MstcHon, Me.spcHon, Me.btnHonHeichi, Me.btnHonShogai, Me.btnHonKyori)
            End If
        Catch oExcept As Exception
            GsbError(oExcept.ToString)
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' Selects the Kyori view on MstcHon. A click while Kyori is already set changes nothing.
    ''' </summary>
    Private Sub btnHonKyori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHonKyori.Click
        Try
            Me.SuspendLayout()

            If MstcHon.Kyori = False Then
                MstcHon.Heichi = False
                MstcHon.Shogai = False
                MstcHon.Kyori = True

                ' MsbSwitchSeisekiJohoInf is passed all three buttons, not just this one, so it
                ' can update every view button of the current-period panel.
                MsbSwitchSeisekiJohoInf(MstcHon, Me.spcHon, Me.btnHonHeichi, Me.btnHonShogai, Me.btnHonKyori)
            End If
        Catch oExcept As Exception
            GsbError(oExcept.ToString)
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

#End Region

End Class
