' Hosts the main window: a tool strip of menu labels and a split container whose Panel1 holds the
' row of tab buttons and whose Panel2 holds child forms embedded with TopLevel off. Menu clicks
' create or reuse one instance per main screen, embed it through MfnFrmTransition and highlight
' the matching label. Detail screens opened through GsbOpenForm live in a thirteen-slot array and
' carry their arguments in their names, so each combination gets its own tab. Panel2's control
' order is the history: index 0 is the front form, and MstrActiveFormNm mirrors its name for
' reloads after data dialogs. Nearly every handler first asks GfnIsCheckWatchEvent and does
' nothing when it returns True, and dialogs that fetch data switch the watch event off while they
' run and back on in Finally.
Option Explicit On

Imports System.ComponentModel
Imports AMSControl
Imports UmaJVData

''' <summary>
''' The five main-screen fields and the MclsfrmSubGmn slots keep their forms alive between tab
''' switches, so a screen that is only covered keeps its state and is reloaded when it is brought
''' forward again.
''' </summary>
Public Class frmUmaMain

    '----------------------------------------------------------------------------------
    ' 共通定数定義
    '----------------------------------------------------------------------------------

    Const TAB_BUTTON_SIZE As Integer = 83

    ''' <summary>
    ''' Menu captions use vbCrLf to split a label over two lines; MsbSetMenuColumn appends one more
    ''' line break when a label is highlighted, which lifts the bottom-aligned caption one line
    ''' above the edge.
    ''' </summary>
    Const MENU_TITLE_RACEINF As String = "レース" & vbCrLf & "情報"

    Const MENU_TITLE_TOKUUMA As String = "特別" & vbCrLf & "登録馬"

    Const MENU_TITLE_DATABASE As String = "データ" & vbCrLf & "ベース"

    Const MENU_TITLE_ANALYZE As String = "分 析"

    Const MENU_TITLE_DOWNLOAD As String = "ダウン" & vbCrLf & "ロード"

    Const MENU_TITLE_UPDATE As String = "速 報" & vbCrLf & "取 得"

    Const MENU_TITLE_SETTING As String = "設 定"

    Const MENU_TITLE_HELP As String = "ヘルプ"

    ''' <summary>
    ''' Shown instead of MENU_TITLE_RACEINF when InitDispForm is 1; MfnMenuTitleRaceInf makes that
    ''' choice for every place that draws the race-information label.
    ''' </summary>
    Const MENU_TITLE_SCHEDULE As String = "開 催" & vbCrLf & "ｽｹｼﾞｭｰﾙ"

    ''' <summary>
    ''' Name of the form in front of SpcMain.Panel2, or empty when none is selected. It is used
    ''' directly as the key into Panel2.Controls for reloads, so it must hold the form's full Name,
    ''' including any suffix GsbOpenForm appended. MfnChngButton clears it before each switch.
    ''' </summary>
    Private MstrActiveFormNm As String = ""

    ''' <summary>
    ''' When True, frmUmaMain_Closing skips the exit confirmation; the settings handler sets it and
    ''' then closes the window when the settings dialog reports a False Status.
    ''' </summary>
    Public GblUmaDBErrFlg As Boolean

    '-----------------------------------------------------------------------------------------------------
    ' フォームクラス定義
    '-----------------------------------------------------------------------------------------------------

    Private MclsfrmSDL0010 As frmSDL0010
    ''' <summary>
    ''' Main-screen instances are created on first menu use with this form as Owner and kept until
    ''' their tab is closed in TlStrpLblExitMenu_Click, which sets the field back to Nothing so the
    ''' next menu click builds a fresh one.
    ''' </summary>
    Private MclsfrmSBH0010 As frmSBH0010
    Private MclsfrmTTB0010 As frmTTB0010
    Private MclsfrmDBS0010 As frmDBS0010
    Private MclsfrmSRH0010 As frmSRH0010

    ''' <summary>
    ''' Detail-screen slots, indices 0 to 12, thirteen in all. GsbGetNothingSubGmn hands out the
    ''' lowest empty slot and GsbGetFormNmSubGmn finds a slot by form name; a slot goes back to
    ''' Nothing whenever its form is closed, so Nothing means free.
    ''' </summary>
    Private MclsfrmSubGmn(12) As frmUmaBase


    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : フォームイベント関数
    ' 機能説明 : -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub frmUmaMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the menu captions, hides the separator and close-tab label until a child form is
        ' embedded, and clears the active name and the database error flag. The race-information
        ' caption comes from MfnMenuTitleRaceInf so it follows InitDispForm, and the debug item in
        ' the help menu starts hidden.
        Try

            TlStrpLblRaceInf.Text = MfnMenuTitleRaceInf()

            TlStrpLblTokubetuUma.Text = MENU_TITLE_TOKUUMA

            TlStrpLblDataBase.Text = MENU_TITLE_DATABASE

            TlStrpLblAnalyze.Text = MENU_TITLE_ANALYZE

            TlStrpLblDownload.Text = MENU_TITLE_DOWNLOAD

            TlStrpLblUpdData.Text = MENU_TITLE_UPDATE

            TlStrpSprMenu.Visible = False

            TlStrpLblExitMenu.Visible = False

            MstrActiveFormNm = ""

            GblUmaDBErrFlg = False

            CMStripHelp.Items("ToolStripMenuDebug").Visible = False

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the window is visible, so the first screen and any migration dialog appear over a
    ''' drawn main window; the watch event is initialised only after any migration download has
    ''' finished.
    ''' </summary>
    Private Sub frmUmaMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            GsbOutputLogMemory(Me.Name & ":表示")

            ' InitDispForm 1 opens frmSDL0010 first; any other value opens frmSBH0010 with Kbn 1,
            ' which makes a newly embedded screen press its cmdHyoji button.
            If (InitDispForm = 1) Then
                '初回ダウンロード実行
                Call GsbOpenfrmSDL0010(1)
            Else
                '通常起動
                Call GsbOpenfrmSBH0010(1)
            End If

            ' When GblnDataTransFlg is set the user is asked whether to migrate now, with
            ' DefaultButton2 making No the default. Yes runs the download dialog in DataTransMode;
            ' a successful run flags the other open screens for reload and the front screen is
            ' then reloaded directly. No only points the user to the download menu.
            If (GblnDataTransFlg = True) Then
                Dim strMsg As String

                strMsg = "JRA-VANの提供データ変更に伴う移行が必要です。" & Environment.NewLine & "データを移行しますか？" & Environment.NewLine & "（注意）時間がかかる場合があります。"

                If MsgBox(strMsg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "確認") = MsgBoxResult.Yes Then
                    ' The dialog lives in a Using block, so it is disposed even when the reload
                    ' that follows throws.
                    Using Dialog As New JvLinkConnect.frmJvLinkDll
                        Dialog.DbPath = JRAVANDBFolder
                        Dialog.JvLinkSID = "SA_PLACEHOLDER/SD_PLACEHOLDER/UmaViewNext/Ver.1.5.0"
                        Dialog.DataTransMode = True
                        Dialog.ShowDialog()
                        If Dialog.DownLoadExecuteResult Then
                            '再検索
                            Call sbAllOpenFormReload()
                        End If
                    End Using
                    'Select表示フォーム再検索
                    If MstrActiveFormNm <> "" Then
                        CType(SpcMain.Panel2.Controls(MstrActiveFormNm), frmUmaBase).GfnReload()
                    End If
                Else
                    strMsg = "データ移行をするには、" & Environment.NewLine & "ダウンロードメニューから実行してください。"
                    MsgBox(strMsg, MsgBoxStyle.Information, "情報")
                End If
            End If

            '速報取得 WatchEventの初期化(ソフト起動時常に「されている」)
            Call GsbInitWatchEvent()

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Closing is cancelled outright, without any prompt, whenever GfnIsCheckWatchEvent returns
    ''' True. Otherwise the user must confirm, with No as the default button, unless GblUmaDBErrFlg
    ''' is set, in which case the window closes without asking.
    ''' </summary>
    Private Sub frmUmaMain_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Try
            'WatchEventの終了処理
            If GfnIsCheckWatchEvent() Then
                e.Cancel = True
                Exit Sub
            End If
            If GblUmaDBErrFlg = False Then
                Dim msg As String
                msg = String.Format("馬見Nextを終了しますか？")
                If MsgBox(msg, MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "馬見Next") = MsgBoxResult.No Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only after the window has really closed, so a Closing cancelled by the watch-event
    ''' check or the user's No never switches the watch event off here.
    ''' </summary>
    Private Sub frmUmaMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            'WatchEventの終了処理
            GsbSwitchWatchEvent(False)
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Re-opens the first screen chosen by InitDispForm. Kbn 0 is passed to GsbOpenfrmSBH0010 here,
    ''' so a newly embedded frmSBH0010 gets InitFlag 0 and cmdHyoji is not pressed, unlike start-up,
    ''' which passes 1.
    ''' </summary>
    Private Sub TlStrpLblRaceInf_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblRaceInf.Click
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            If InitDispForm = 1 Then
                Call GsbOpenfrmSDL0010(1)
            Else
                Call GsbOpenfrmSBH0010(0)
            End If


        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Pattern shared by the main menu labels: MfnChngButton deselects every tab and clears the
    ''' active name, the screen is created once, MfnFrmTransition embeds it or brings the existing
    ''' one forward and reloads it, and MsbSetMenuActive highlights the label. Kbn 2 here selects
    ''' TlStrpLblTokubetuUma.
    ''' </summary>
    Private Sub TlStrpLblTokubetuUma_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblTokubetuUma.Click
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If
            If MfnChngButton() <> -1 Then
                'frmTTB0010表示
                If IsNothing(MclsfrmTTB0010) Then
                    MclsfrmTTB0010 = New frmTTB0010()
                    MclsfrmTTB0010.Owner = Me
                End If
                MfnFrmTransition(MclsfrmTTB0010)
            End If
            'メニュー表示の切り替え
            Call MsbSetMenuActive(2)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Kbn 3 highlights TlStrpLblDataBase; otherwise this follows the TlStrpLblTokubetuUma handler.
    ''' </summary>
    Private Sub TlStrpLblDataBase_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblDataBase.Click
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If
            If MfnChngButton() <> -1 Then
                'frmDBS0010表示
                If IsNothing(MclsfrmDBS0010) Then
                    MclsfrmDBS0010 = New frmDBS0010()
                    MclsfrmDBS0010.Owner = Me
                End If
                MfnFrmTransition(MclsfrmDBS0010)
            End If
            'メニュー表示の切り替え
            Call MsbSetMenuActive(3)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Kbn 4 highlights TlStrpLblAnalyze. frmSRH0010 keeps its plain name, so
    ''' TlStrpLblExitMenu_Click can match it by equality when its tab is closed.
    ''' </summary>
    Private Sub TlStrpLblAnalyze_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblAnalyze.Click
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If
            If MfnChngButton() <> -1 Then
                'frmSRH0010表示
                If IsNothing(MclsfrmSRH0010) Then
                    MclsfrmSRH0010 = New frmSRH0010()
                    MclsfrmSRH0010.Owner = Me
                End If
                MfnFrmTransition(MclsfrmSRH0010)
            End If
            'メニュー表示の切り替え
            Call MsbSetMenuActive(4)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The watch event is off and the label highlighted for the whole modal download. Because Exit
    ''' Sub inside Try still runs Finally, even a click ignored by the watch-event check resets the
    ''' label and calls GsbSwitchWatchEvent(True).
    ''' </summary>
    Private Sub TlStrpLblDownload_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblDownload.Click

        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            GsbSwitchWatchEvent(False)

            MsbSetMenuColumn(TlStrpLblDownload, MENU_TITLE_DOWNLOAD, True, My.Resources.MenuSelect5B)

            Using Dialog As New JvLinkConnect.frmJvLinkDll
                Dialog.DbPath = JRAVANDBFolder
                Dialog.JvLinkSID = "SA_PLACEHOLDER/SD_PLACEHOLDER/UmaViewNext/Ver.1.5.0"
                Dialog.ShowDialog()
                ' A successful download only flags the other open screens through ReloadFlag; the
                ' front screen is reloaded right after the dialog whether or not anything was
                ' fetched.
                If Dialog.DownLoadExecuteResult Then
                    '再検索
                    Call sbAllOpenFormReload()
                End If
            End Using
            'Select表示フォーム再検索
            If MstrActiveFormNm <> "" Then
                CType(SpcMain.Panel2.Controls(MstrActiveFormNm), frmUmaBase).GfnReload()
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            MsbSetMenuColumn(TlStrpLblDownload, MENU_TITLE_DOWNLOAD, False)

            GsbSwitchWatchEvent(True)
        End Try
    End Sub

    ''' <summary>
    ''' Same bracket as the download handler: watch event off and label highlighted while the modal
    ''' dialog runs, both restored in Finally, including when the click is ignored.
    ''' </summary>
    Private Sub TlStrpLblUpdData_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblUpdData.Click

        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            GsbSwitchWatchEvent(False)

            MsbSetMenuColumn(TlStrpLblUpdData, MENU_TITLE_UPDATE, True, My.Resources.MenuSelect6B)

            Using Dialog As New JvLinkConnect.frmJvLinkSokuhouDll
                Dialog.DbPath = JRAVANDBFolder
                Dialog.JvLinkSID = "SA_PLACEHOLDER/SD_PLACEHOLDER/UmaViewNext/Ver.1.5.0"
                '開催日のみの速報を取得
                Dialog.SokuhouKey = Now.Year.ToString("0000") & Now.Month.ToString("00") & Now.Day.ToString("00")
                ' The key built just above is the local current date as eight digits: a four-digit
                ' year, then month and day each zero-padded to two.
                Dialog.SokuhouKubun = JvLinkConnect.frmJvLinkSokuhouDll.gebgwExec.ebgwSokuhou
                ' AutoSokuhou is seeded from WatchEvent, and whatever the user leaves it at is
                ' stored back through GsbSetWatchEvent after the dialog, before Finally switches
                ' the watch event on again.
                Dialog.AutoSokuhou = WatchEvent
                Dialog.ShowDialog()
                If Dialog.DownLoadExecuteResult Then
                    '再検索
                    Call sbAllOpenFormReload()
                End If
                GsbSetWatchEvent(Dialog.AutoSokuhou)
            End Using
            'Select表示フォーム再検索
            If MstrActiveFormNm <> "" Then
                CType(SpcMain.Panel2.Controls(MstrActiveFormNm), frmUmaBase).GfnReload()
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            MsbSetMenuColumn(TlStrpLblUpdData, MENU_TITLE_UPDATE, False)

            GsbSwitchWatchEvent(True)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the settings dialog with the watch event suspended and the label highlighted. A False
    ''' Status afterwards sets GblUmaDBErrFlg and closes the main window, which then skips the exit
    ''' prompt.
    ''' </summary>
    Private Sub TlStrpLblSetting_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblSetting.Click
        Dim frmConfig As frmCFG0010 = Nothing

        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            'WatchEventの終了処理
            GsbSwitchWatchEvent(False)

            MsbSetMenuColumn(TlStrpLblSetting, MENU_TITLE_SETTING, True, My.Resources.MenuSelect7B)

            frmConfig = New frmCFG0010
            frmConfig.LoadKbn = 0
            frmConfig.ShowDialog(Me)
            frmConfig.Dispose()
            If frmConfig.Status = False Then
                GblUmaDBErrFlg = True
                Me.Close()
            End If
            ' The race-information caption is rebuilt from MfnMenuTitleRaceInf after the dialog so
            ' it reflects InitDispForm as it now stands; it stays highlighted only while
            ' frmSDL0010 or frmSBH0010 is in front.
            If MstrActiveFormNm = "frmSDL0010" OrElse MstrActiveFormNm = "frmSBH0010" Then
                MsbSetMenuColumn(TlStrpLblRaceInf, MfnMenuTitleRaceInf(), True, My.Resources.MenuSelect1)
            Else
                MsbSetMenuColumn(TlStrpLblRaceInf, MfnMenuTitleRaceInf(), False)
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            MsbSetMenuColumn(TlStrpLblSetting, MENU_TITLE_SETTING, False)

            GsbSwitchWatchEvent(True)
            frmConfig = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Drops the help context menu just below the clicked item, using its Bounds for the left edge
    ''' and for top plus height, and keeps the help label highlighted until the menu closes.
    ''' </summary>
    Private Sub TlStrpLblHelp_Click(sender As Object, e As EventArgs) Handles TlStrpLblHelp.Click

        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            MsbSetMenuColumn(TlStrpLblHelp, MENU_TITLE_HELP, True, My.Resources.MenuSelect8B)

            '----------------------------------------------------------
            '　ヘルプ一覧表示
            Dim x As Integer = sender.Bounds.Location.X
            Dim y As Integer = sender.Bounds.Location.Y + sender.Bounds.Size.Height
            CMStripHelp.Show(PointToScreen(New Point(x, y)))

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the help highlight when the menu closes for any reason other than an item click; item
    ''' clicks leave that to the item handlers, which clear it in their Finally blocks.
    ''' </summary>
    Private Sub CMStripHelp_Closing(sender As Object, e As ToolStripDropDownClosingEventArgs) Handles CMStripHelp.Closing
        Try
            If e.CloseReason <> ToolStripDropDownCloseReason.ItemClicked Then
                MsbSetMenuColumn(TlStrpLblHelp, MENU_TITLE_HELP, False)
            End If
        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            If e.CloseReason <> ToolStripDropDownCloseReason.ItemClicked Then
                MsbSetMenuColumn(TlStrpLblHelp, MENU_TITLE_HELP, False)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the compiled help file that sits next to the executable; Finally clears the help label
    ''' highlight on every path, including an ignored click.
    ''' </summary>
    Private Sub ToolStripMenuHelp_Click(sender As Object, e As EventArgs) Handles ToolStripMenuHelp.Click
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            Help.ShowHelp(New Control(), Application.StartupPath & "\UmaViewNext.chm")

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            MsbSetMenuColumn(TlStrpLblHelp, MENU_TITLE_HELP, False)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the version dialog modally and disposes it; Finally clears the help label highlight on
    ''' every path.
    ''' </summary>
    Private Sub ToolStripMenuVersion_Click(sender As Object, e As EventArgs) Handles ToolStripMenuVersion.Click
        Dim Dialog As frmUmaVersion = Nothing
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            Dialog = New frmUmaVersion
            Dialog.ShowDialog(Me)
            Dialog.Dispose()
        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            MsbSetMenuColumn(TlStrpLblHelp, MENU_TITLE_HELP, False)
            Dialog = Nothing
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 現在開かれている画面へデバック用アクセスする
    ' 機能説明 : -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub ToolStripMenuDMSwitch_Click(sender As Object, e As EventArgs) Handles ToolStripMenuDMSwitch.Click
        ' Debug helper chosen by the first ten characters of the active name, so detail screens
        ' whose names carry GsbOpenForm's suffix still match their base form name. With no active
        ' screen it returns at once.
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            If MstrActiveFormNm = "" Then
                Exit Sub
            End If

            Select Case MstrActiveFormNm.Substring(0, 10)
                Case "frmSBH0010"
                    '開催選択
                    MsbDebugSBH0010(MstrActiveFormNm.Substring(0, 10))
                Case "frmSBH0020"
                    '開催開く
                    MsbDebugSBH0020(MstrActiveFormNm.Substring(0, 10))

                Case "frmTTB0010"
                    '特別登録馬選択
                    MsbDebugTTB0010(MstrActiveFormNm.Substring(0, 10))
                Case "frmSRH0010"
                    MsbDebugSRH0010(MstrActiveFormNm.Substring(0, 10))
                Case "frmDBS0010"
                    MsbDebugDSB0010(MstrActiveFormNm.Substring(0, 10))
            End Select
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each pass fetches the frmDBS0010 embedded under the given name, clicks its cmdSentaku, moves
    ''' the grid's current cell one row down in column 1 unless already on the last row, then sleeps
    ''' a second and pumps messages twice. The loop has no exit condition, so it ends only when an
    ''' exception propagates.
    ''' </summary>
    Private Sub MsbDebugDSB0010(ByVal VstrFormName As String)
        Dim frm As frmDBS0010
        Try
            Do While True
                frm = CType(SpcMain.Panel2.Controls(VstrFormName), frmDBS0010)
                frm.cmdSentaku.PerformClick()
                If frm.dgvList.CurrentRow.Index < frm.dgvList.Rows.Count - 1 Then
                    frm.dgvList.CurrentCell = frm.dgvList(1, frm.dgvList.CurrentRow.Index + 1)
                End If
                frm = Nothing
                System.Threading.Thread.Sleep(1000)
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Application.DoEvents()
            Loop
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same loop for frmSBH0010, stepping the current cell down in column 0.
    ''' </summary>
    Private Sub MsbDebugSBH0010(ByVal VstrFormName As String)
        Dim frm As frmSBH0010
        Try
            Do While True
                frm = CType(SpcMain.Panel2.Controls(VstrFormName), frmSBH0010)
                frm.cmdSentaku.PerformClick()
                If frm.dgvList.CurrentRow.Index < frm.dgvList.Rows.Count - 1 Then
                    frm.dgvList.CurrentCell = frm.dgvList(0, frm.dgvList.CurrentRow.Index + 1)
                End If
                frm = Nothing
                System.Threading.Thread.Sleep(1000)
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Application.DoEvents()
            Loop
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Flags open frmSBH0020 screens with the ID "0B12" through GsbRealtimeFormReload, which then
    ''' reloads the front screen; the form name argument is not used.
    ''' </summary>
    Private Sub MsbDebugSBH0020(ByVal VstrFormName As String)
        Try
            Call GsbRealtimeFormReload("0B12")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same loop for frmTTB0010, stepping the current cell down in column 0.
    ''' </summary>
    Private Sub MsbDebugTTB0010(ByVal VstrFormName As String)
        Dim frm As frmTTB0010
        Try
            Do While True
                frm = CType(SpcMain.Panel2.Controls(VstrFormName), frmTTB0010)
                frm.cmdSentaku.PerformClick()
                If frm.dgvList.CurrentRow.Index < frm.dgvList.Rows.Count - 1 Then
                    frm.dgvList.CurrentCell = frm.dgvList(0, frm.dgvList.CurrentRow.Index + 1)
                End If
                frm = Nothing
                System.Threading.Thread.Sleep(1000)
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Application.DoEvents()
            Loop
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Clicks cmdSentaku on frmSRH0010, waits a second, then presses TlStrpLblExitMenu to close
    ''' whatever screen is then in front, and repeats; each pass re-fetches the form by name from
    ''' Panel2.
    ''' </summary>
    Private Sub MsbDebugSRH0010(ByVal VstrFormName As String)
        Dim frm As frmSRH0010
        Try
            Do While True
                frm = CType(SpcMain.Panel2.Controls(VstrFormName), frmSRH0010)
                frm.cmdSentaku.PerformClick()
                System.Threading.Thread.Sleep(1000)
                System.Windows.Forms.Application.DoEvents()
                TlStrpLblExitMenu.PerformClick()
                System.Windows.Forms.Application.DoEvents()
            Loop
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Closes the front tab. Panel2.Controls(0) is the front form because BringToFront moves a
    ''' control to index 0. With no embedded form left the click closes the whole application
    ''' instead.
    ''' </summary>
    Private Sub TlStrpLblExitMenu_Click(sender As Object, e As System.EventArgs) Handles TlStrpLblExitMenu.Click
        Dim conTabPos As Integer = 0
        Dim conTabCnt As Integer = 0
        Dim conTabCntAct As Control = Nothing
        Dim ActForm As Form = Nothing
        Dim intsubidx As Integer
        Dim tmpFrmNm As String = ""

        Try
            ' 最新のウィンドウがある場所を表すパネルコントロール.Controlsコレクションを取得
            Dim containsPanel As Control.ControlCollection = SpcMain.Panel1.Controls

            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            If SpcMain.Panel2.Controls.Count = 0 Then
                '開いている画面が無い場合はアプリケーションを終了する
                Me.Close()
            Else
                MstrActiveFormNm = ""
                'コントロール.Control.ControlCollection内の全てのコントロールについて処理
                For Each ctrl As Control In containsPanel
                    ' conTabPos becomes the 1-based position of the front form's button among all
                    ' Panel1 controls, counting non-button controls too, which is the same order
                    ' the shifting loop below walks. Buttons are matched through Tag, which
                    ' GbsAddFormBtn sets to the form name.
                    conTabCnt += 1
                    If ctrl.GetType Is GetType(AMSButton) AndAlso ctrl.Tag = SpcMain.Panel2.Controls(0).Name Then
                        conTabCntAct = ctrl
                        conTabPos = conTabCnt
                        Exit For
                    End If
                Next

                Try
                    Me.Cursor = Cursors.WaitCursor

                    ' The form behind the front one, index 1, is reloaded before anything is
                    ' removed, so it is current when it becomes the front form; the wait cursor
                    ' covers only that reload.
                    If SpcMain.Panel2.Controls.Count >= 2 Then
                        CType(SpcMain.Panel2.Controls(1), frmUmaBase).GfnReload()
                    End If

                Catch ex As Exception
                    GsbError(ex.ToString)
                    Throw ex
                Finally
                    Me.Cursor = Cursors.Default
                End Try
                conTabCnt = 0
                For Each ctrl As Control In containsPanel
                    conTabCnt += 1
                    'ボタンの切り替え
                    If ctrl.GetType Is GetType(AMSButton) AndAlso Not conTabCntAct Is Nothing Then
                        ' Every button after the closed one moves left by one button width.
                        ' Example: buttons at x 5, 88 and 171; closing the one at 88 moves the
                        ' last to 171 - 83 = 88, leaving no gap.
                        If conTabPos < conTabCnt Then
                            ' CctControlの位置を移動する
                            Dim btn As AMSButton = ctrl
                            btn.Location = New Point(ctrl.Location.X - TAB_BUTTON_SIZE, 3)
                        End If
                    End If
                Next
                If Not conTabCntAct Is Nothing Then
                    ' Disposing the button also removes it from Panel1's Controls; the refresh
                    ' repaints the shifted row.
                    SpcMain.Panel1.Controls(conTabCntAct.Name).Dispose()
                    SpcMain.Panel1.Refresh()
                    conTabCntAct = Nothing
                End If
                '子画面のClose
                MstrActiveFormNm = SpcMain.Panel2.Controls(0).Name
                If MstrActiveFormNm = "frmSBH0010" Then
                    MclsfrmSBH0010.Close()
                    MclsfrmSBH0010.Dispose()
                    MclsfrmSBH0010 = Nothing
                ElseIf MstrActiveFormNm = "frmTTB0010" Then
                    MclsfrmTTB0010.Close()
                    MclsfrmTTB0010.Dispose()
                    MclsfrmTTB0010 = Nothing
                ElseIf MstrActiveFormNm = "frmDBS0010" Then
                    MclsfrmDBS0010.Close()
                    MclsfrmDBS0010.Dispose()
                    MclsfrmDBS0010 = Nothing
                ElseIf MstrActiveFormNm = "frmSRH0010" Then
                    MclsfrmSRH0010.Close()
                    MclsfrmSRH0010.Dispose()
                    MclsfrmSRH0010 = Nothing
                ElseIf MstrActiveFormNm = "frmSDL0010" Then
                    MclsfrmSDL0010.Close()
                    MclsfrmSDL0010.Dispose()
                    MclsfrmSDL0010 = Nothing
                Else
                    tmpFrmNm = SpcMain.Panel2.Controls(0).Name
                    GsbGetFormNmSubGmn(tmpFrmNm, intsubidx)
                    If intsubidx >= 0 Then
                        SpcMain.Panel2.Controls(0).Dispose()
                        MclsfrmSubGmn(intsubidx).Close()
                        MclsfrmSubGmn(intsubidx).Dispose()
                        MclsfrmSubGmn(intsubidx) = Nothing
                    End If
                End If
                ' 最新のウィンドウがある場所を表すパネルコントロール.Controlsコレクションを取得
                containsPanel = SpcMain.Panel1.Controls
                '次フォーム選択処理
                If SpcMain.Panel2.Controls.Count <> 0 Then
                    ' After removal the new index 0 is the next front form. Main screens only need
                    ' their menu label highlighted, with frmSDL0010 sharing Kbn 1 with frmSBH0010;
                    ' a detail screen has its tab button clicked, which highlights the tab, makes
                    ' it active and reloads it.
                    Dim form As Form
                    form = SpcMain.Panel2.Controls(0)
                    'メニュー表示の切り替え
                    MstrActiveFormNm = form.Name
                    If MstrActiveFormNm = "" Then
                        Call MsbSetMenuActive(0)
                    ElseIf MstrActiveFormNm = "frmSBH0010" Then
                        Call MsbSetMenuActive(1)
                    ElseIf MstrActiveFormNm = "frmTTB0010" Then
                        Call MsbSetMenuActive(2)
                    ElseIf MstrActiveFormNm = "frmDBS0010" Then
                        Call MsbSetMenuActive(3)
                    ElseIf MstrActiveFormNm = "frmSRH0010" Then
                        Call MsbSetMenuActive(4)
                    ElseIf MstrActiveFormNm = "frmSDL0010" Then
                        'メニュー表示処理
                        Call MsbSetMenuActive(1)
                    Else
                        For Each ctrl As Control In containsPanel
                            'ボタンの切り替え
                            If ctrl.GetType Is GetType(AMSButton) AndAlso form.Name = ctrl.Tag Then
                                CType(ctrl, Button).PerformClick()
                                SpcMain.Panel2.Focus()
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
            ' Once Panel2 is empty, the menu highlight, active name, separator and close-tab label
            ' go back to the state set at load.
            If SpcMain.Panel2.Controls.Count = 0 Then
                Call MsbSetMenuActive(0)
                MstrActiveFormNm = ""
                TlStrpSprMenu.Visible = False

                TlStrpLblExitMenu.Visible = False
                Me.Focus()
            End If
        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
            ToolStrip.Cursor = Cursors.Default
            ActForm = Nothing
            ' A full collection of generations 0 to 2 follows each close, then memory use is
            ' logged under the closed detail screen's name; tmpFrmNm stays empty when a main
            ' screen was closed.
            System.GC.Collect(0)
            System.GC.Collect(1)
            System.GC.Collect(2)
            GsbOutputLogMemory(tmpFrmNm + ":閉じる")
        End Try

    End Sub

    ''' <summary>
    ''' Only requests closing; frmUmaMain_Closing still applies the watch-event check and the
    ''' confirmation prompt.
    ''' </summary>
    Private Sub TlStrpLblEndMenu_Click(sender As Object, e As EventArgs) Handles TlStrpLblEndMenu.Click
        Try
            Me.Close()
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Click handler attached to each tab button by GbsAddFormBtn. MfnChngButton deselects every
    ''' tab first, then the sender is highlighted and the form named by its Tag becomes active, is
    ''' reloaded and brought to front. The main-menu labels stay cleared, because MfnChngButton
    ''' reset them.
    ''' </summary>
    Private Sub button_click(sender As Object, e As EventArgs)
        Try
            Dim swkCntrl As Control
            Dim strFormName As String
            Try
                If GfnIsCheckWatchEvent() Then
                    Exit Sub
                End If

                Me.Cursor = Cursors.WaitCursor
                MfnChngButton()
                strFormName = CType(sender, AMSButton).Tag

                GsbChngAMSButton(CType(sender, AMSButton), True)

                swkCntrl = SpcMain.Panel2.Controls(strFormName)
                MstrActiveFormNm = strFormName
                If MstrActiveFormNm <> "" Then
                    CType(SpcMain.Panel2.Controls(MstrActiveFormNm), frmUmaBase).GfnReload()
                End If
                swkCntrl.BringToFront()
                SpcMain.Panel2.Focus()
            Catch ex As Exception
                GsbError(ex.ToString)
                Exit Sub
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Embeds RfrmSub in Panel2 the first time and reports True; when a control with the same name
    ''' is already there it is brought forward and reloaded instead and the result is False. Callers
    ''' use True to run one-time start-up such as InitFlag and the first display. The Boolean leaves
    ''' through the String return type as "True" or "False", which the callers' If turns back into a
    ''' Boolean.
    ''' </summary>
    Private Function MfnFrmTransition(ByRef RfrmSub As Form) As String
        Dim blnBringToFront As Boolean = True
        Dim swkCntrl As Control
        Try
            swkCntrl = SpcMain.Panel2.Controls(RfrmSub.Name)
            Dim newObject As Object
            'コンストラクター
            newObject = RfrmSub.GetType.InvokeMember(Nothing, _
                Reflection.BindingFlags.CreateInstance, _
                Nothing, Nothing, Nothing)

            If swkCntrl Is Nothing Then
                'TopLevel プロパティを false に設定 重要
                RfrmSub.TopLevel = False
                ' A top-level form cannot be added to another control's Controls collection, so
                ' TopLevel must be off before Controls.Add; Dock Fill then sizes the form to the
                ' panel.
                SpcMain.Panel2.Controls.Add(RfrmSub)
                RfrmSub.Dock = DockStyle.Fill
                RfrmSub.BringToFront()
                RfrmSub.Show()

                ' The separator and close-tab label appear with the first embedded form and are
                ' hidden again when the last one is closed.
                If TlStrpSprMenu.Visible = False Then
                    TlStrpSprMenu.Visible = True
                    TlStrpLblExitMenu.Visible = True
                End If
            Else
                swkCntrl.BringToFront()
                CType(swkCntrl, frmUmaBase).GfnReload()
                blnBringToFront = False
            End If
            MstrActiveFormNm = RfrmSub.Name
            RfrmSub.Focus()
        Catch ex As Exception
            Throw ex
        Finally
            swkCntrl = Nothing
        End Try

        Return blnBringToFront
    End Function

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 
    ' 機能説明 : -
    '   関 数 :
    '       IN : (VstrFormName)
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GbsAddFormBtn(ByVal VstrFormName As String, ByVal VstrBtnText As String, ByVal VstrToolTipText As String)
        ' Adds a tab button for a newly shown form; its Tag holds the form name, which
        ' button_click, GsbPerformButton and the close handler use to find the form. cnt is the
        ' number of existing tab buttons, all deselected by MfnChngButton, so the new one goes to
        ' x = 83 × cnt + 5: the third button, cnt 2, lands at 171.
        Dim blnEnd As Boolean = False
        Dim btn As AMSButton
        Dim cnt As Integer = 0

        Dim i As Integer

        Dim containsP1 As Control.ControlCollection
        Dim containsP2 As Control.ControlCollection
        Dim swkCntrl As New Control
        Dim delCntrl As New Control
        Dim sshCntrl As Control
        Dim intSubGmnIdx As Integer = 0
        Dim tmpFrmNm As String = ""
        Try
            cnt = MfnChngButton()

            If cnt <> -1 Then

                btn = New AMSControl.AMSButton(components)
                btn.Name = "Btn" & VstrFormName
                btn.Tag = VstrFormName
                btn.Text = VstrBtnText
                btn.TextAlign = ContentAlignment.MiddleCenter
                btn.Size = New Size(TAB_BUTTON_SIZE, 23)
                btn.Location = New Point(TAB_BUTTON_SIZE * cnt + 5, 3)

                GsbChngAMSButton(btn, True)

                SpcMain.Panel1.Controls.Add(btn)

                'ツリー表示外のボタンがある場合は左にずらす
                TlpBtn.SetToolTip(btn, VstrToolTipText)

                ' With twelve or more earlier buttons the row is full and the oldest screen is
                ' evicted. Panel2 is walked from its last index, the least recently brought
                ' forward, and the first form that has a tab button is chosen; every button after
                ' it in Panel1 order shifts left 83, including the one just added. Example: with
                ' cnt 12 the new button at 1001 moves to 918.
                If cnt >= 12 Then
                    ' 最新のウィンドウがある場所を表すパネルコントロール.Controlsコレクションを取得
                    containsP1 = SpcMain.Panel1.Controls
                    'ループ用
                    Dim lstP1 As Integer = containsP1.Count - 1

                    containsP2 = SpcMain.Panel2.Controls
                    Dim lstP2 As Integer = containsP2.Count - 1

                    For i = lstP2 To 0 Step -1
                        'コントロール.Control.ControlCollection内の全てのコントロールについて処理
                        sshCntrl = containsP2.Item(i)
                        For Each ctrl As Control In containsP1
                            If ctrl.GetType Is GetType(AMSButton) Then
                                If blnEnd Then
                                    Dim btninner As AMSButton = ctrl
                                    btninner.Location = New Point(ctrl.Location.X - TAB_BUTTON_SIZE, 3)
                                Else
                                    If sshCntrl.Name = ctrl.Tag Then
                                        swkCntrl = SpcMain.Panel2.Controls.Item(ctrl.Tag)
                                        delCntrl = ctrl
                                        blnEnd = True
                                    End If
                                End If
                            End If
                        Next
                        sshCntrl = Nothing
                        If blnEnd Then
                            tmpFrmNm = swkCntrl.Name
                            GsbGetFormNmSubGmn(tmpFrmNm, intSubGmnIdx)
                            ' Only a detail screen held in MclsfrmSubGmn is closed and its slot
                            ' freed; the evicted tab button is disposed either way.
                            If intSubGmnIdx >= 0 Then
                                SpcMain.Panel2.Controls(tmpFrmNm).Dispose()
                                MclsfrmSubGmn(intSubGmnIdx).Close()
                                MclsfrmSubGmn(intSubGmnIdx).Dispose()
                                MclsfrmSubGmn(intSubGmnIdx) = Nothing
                            End If
                            SpcMain.Panel1.Controls(delCntrl.Name).Dispose()
                            GsbOutputLogMemory(tmpFrmNm + ":削除")
                            Exit For
                        End If
                    Next
                End If

                ' The new form becomes active and its button's clicks are routed to button_click;
                ' the separator and close-tab label are shown.
                MstrActiveFormNm = VstrFormName

                AddHandler btn.Click, AddressOf button_click

                TlStrpSprMenu.Visible = True

                TlStrpLblExitMenu.Visible = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' swkCntrl and delCntrl start as spare Control instances that are disposed here; after
            ' an eviction they refer to the evicted form and the already disposed button instead.
            swkCntrl.Dispose()
            swkCntrl = Nothing
            delCntrl.Dispose()
            delCntrl = Nothing
            containsP1 = Nothing
            containsP2 = Nothing
            sshCntrl = Nothing
            System.GC.Collect(0)
            System.GC.Collect(1)
            System.GC.Collect(2)
            GsbOutputLogMemory(VstrFormName + ":表示")
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 
    ' 機能説明 : -
    '   関 数 :
    '       IN : (VstrFormName)
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbPerformButton(ByVal VstrFormName As String)
        ' Clicks every tab button whose Tag equals the given form name, which runs button_click
        ' and brings that form forward; with no match nothing happens.
        Dim swkBtn As Control
        Dim containsPanel As Control.ControlCollection
        Try
            containsPanel = SpcMain.Panel1.Controls
            'コントロール.Control.ControlCollection内の全てのコントロールについて処理
            For Each swkBtn In containsPanel
                If swkBtn.GetType Is GetType(AMSButton) AndAlso VstrFormName = CType(swkBtn, Button).Tag Then
                    CType(swkBtn, Button).PerformClick()
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            containsPanel = Nothing
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 
    ' 機能説明 : -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Private Function MfnChngButton() As Integer
        ' Deselects every tab button, clears the active name and un-highlights the four screen
        ' labels, then returns how many tab buttons exist, zero or more. Callers compare the
        ' result with -1 before opening a screen, and GbsAddFormBtn also uses the count as the new
        ' button's slot.
        Dim switm As Control
        Dim flg As Integer = 0
        Dim containsPanel As Control.ControlCollection
        Try
            containsPanel = SpcMain.Panel1.Controls

            'コントロール.Control.ControlCollection内の全てのコントロールについて処理
            For Each switm In containsPanel
                If switm.GetType Is GetType(AMSButton) Then
                    GsbChngAMSButton(CType(switm, AMSButton), False)
                    flg += 1
                End If
            Next
            MstrActiveFormNm = ""

            Call MsbSetMenuActive(0)
        Catch ex As Exception
            Throw ex
        Finally
            containsPanel = Nothing
            switm = Nothing
        End Try

        Return flg

    End Function

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 
    ' 機能説明 : -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbOpenfrmSDL0010(ByVal VintKbn As Integer)
        ' Opens the first-download screen. Only on first embed does it set InitFlag to 1 and call
        ' GfnShowForm, after Me.Refresh has painted the main window; an open screen is just
        ' brought forward and reloaded. Kbn 1 then highlights the race-information label.
        Try

            '子画面表示
            If MfnChngButton() <> -1 Then
                If IsNothing(MclsfrmSDL0010) Then
                    MclsfrmSDL0010 = New frmSDL0010()
                    MclsfrmSDL0010.Owner = Me
                End If
                If MfnFrmTransition(MclsfrmSDL0010) Then
                    Me.Refresh()
                    MclsfrmSDL0010.InitFlag = 1
                    MclsfrmSDL0010.GfnShowForm()
                End If
            End If
            'メニュー表示処理
            Call MsbSetMenuActive(1)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 
    ' 機能説明 : -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbOpenfrmSBH0010(ByVal VintKbn As Integer)
        ' Opens the meeting list screen. On first embed InitFlag takes VintKbn, and Kbn 1 presses
        ' cmdHyoji so the list is shown straight away; other values press nothing. An open screen
        ' is only brought forward and reloaded by MfnFrmTransition.
        Try

            '子画面表示
            If MfnChngButton() <> -1 Then
                If IsNothing(MclsfrmSBH0010) Then
                    MclsfrmSBH0010 = New frmSBH0010()
                    MclsfrmSBH0010.Owner = Me
                End If
                If MfnFrmTransition(MclsfrmSBH0010) Then
                    Me.Refresh()
                    MclsfrmSBH0010.InitFlag = VintKbn
                    Select Case VintKbn
                        Case 0
                        Case 1
                            MclsfrmSBH0010.cmdHyoji.PerformClick()
                        Case Else
                    End Select
                End If
            End If
            'メニュー表示処理
            Call MsbSetMenuActive(1)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 速報用SBH0010 起動日自動選択開催表示
    ' 機能説明 : 
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbOpenSelectfrmSBH0010(ByVal VintKbn As Integer, _
                                       ByVal VdteKikanFrom As DateTime, _
                                       ByVal VdteKikanTo As DateTime, _
                                       ByVal VintRaceShubetsu As Integer, _
                                       ByVal VintKeibajo As Integer, _
                                       ByVal VstrRaceMei As String)
        ' Unlike GsbOpenfrmSBH0010, SetKikanFrom, SetKikanTo, SetRaceShubetsu, SetKeibajo and
        ' SetRaceMei are set and cmdHyoji pressed every time, whether the screen was just created
        ' or already open, so the caller's selection always replaces what it showed.
        Try
            '子画面表示
            If MfnChngButton() <> -1 Then
                If IsNothing(MclsfrmSBH0010) Then
                    MclsfrmSBH0010 = New frmSBH0010()
                    MclsfrmSBH0010.Owner = Me
                End If
                If MfnFrmTransition(MclsfrmSBH0010) Then
                    Me.Refresh()
                End If
                MclsfrmSBH0010.InitFlag = VintKbn
                MclsfrmSBH0010.SetKikanFrom = VdteKikanFrom
                MclsfrmSBH0010.SetKikanTo = VdteKikanTo
                MclsfrmSBH0010.SetRaceShubetsu = VintRaceShubetsu
                MclsfrmSBH0010.SetKeibajo = VintKeibajo
                MclsfrmSBH0010.SetRaceMei = VstrRaceMei
                MclsfrmSBH0010.cmdHyoji.PerformClick()
            End If
            'メニュー表示処理
            Call MsbSetMenuActive(1)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 全て開かれている画面へデータ更新を伝える
    ' 機能説明 : 
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub sbAllOpenFormReload()
        ' Sets ReloadFlag on every embedded screen whose direct BaseType is frmUmaBase, except
        ' frmSBH0010, frmDBS0010 and frmSDL0010, matched on the first ten characters of their
        ' names. Screens deriving from frmUmaBase through another class fail the BaseType test and
        ' are skipped. Callers reload the front screen separately.
        Dim strFrmName As String
        Dim intFrmCnt As Integer
        Try
            For intFrmCnt = 0 To SpcMain.Panel2.Controls.Count - 1
                If SpcMain.Panel2.Controls(intFrmCnt).GetType.BaseType.Equals(frmUmaBase.GetType()) Then
                    strFrmName = (CType(SpcMain.Panel2.Controls(intFrmCnt), Form)).Name.Substring(0, 10)
                    Select Case strFrmName
                        Case "frmSBH0010"
                        Case "frmDBS0010"
                        Case "frmSDL0010"
                        Case Else
                            CType(SpcMain.Panel2.Controls(intFrmCnt), frmUmaBase).ReloadFlag = True
                    End Select
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 特定のフォームへデータ更新を伝える
    ' 機能説明 : 
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbRealtimeFormReload(ByVal VstrId As String)
        ' Maps a realtime data ID to the screens it affects: "0B11", "0B12" and "0B16" each flag
        ' every frmSBH0020 screen whatever its name suffix, and any other ID flags none. The front
        ' screen is then reloaded through GfnReload regardless of the ID, so MstrActiveFormNm must
        ' name a control in Panel2 when it is not empty.
        Dim strFrmName As String
        Dim blnFlg As Boolean
        Dim intFrmCnt As Integer
        Try
            strFrmName = ""
            blnFlg = False
            For intFrmCnt = 0 To SpcMain.Panel2.Controls.Count - 1
                '　初期化
                strFrmName = ""
                blnFlg = False
                If SpcMain.Panel2.Controls(intFrmCnt).GetType.BaseType.Equals(frmUmaBase.GetType()) Then
                    strFrmName = (CType(SpcMain.Panel2.Controls(intFrmCnt), Form)).Name.Substring(0, 10)
                    '　Idからデータを取得するためのFormの条件分岐処理
                    If VstrId = "0B12" Then
                        If strFrmName = "frmSBH0020" Then
                            blnFlg = True
                        End If
                    ElseIf VstrId = "0B11" Then
                        If strFrmName = "frmSBH0020" Then
                            blnFlg = True
                        End If
                    ElseIf VstrId = "0B16" Then
                        If strFrmName = "frmSBH0020" Then
                            blnFlg = True
                        End If
                    End If
                    If blnFlg Then
                        CType(SpcMain.Panel2.Controls(intFrmCnt), frmUmaBase).ReloadFlag = True
                    End If
                End If
            Next

            'Select表示フォーム再検索
            If MstrActiveFormNm <> "" Then
                CType(SpcMain.Panel2.Controls(MstrActiveFormNm), frmUmaBase).GfnReload()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 左側メニュー表示切り替え
    ' 機能説明 -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 :  -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub MsbSetMenuActive(ByVal VintKbn As Integer)
        ' Kbn 1 to 4 highlights exactly one of TlStrpLblRaceInf, TlStrpLblTokubetuUma,
        ' TlStrpLblDataBase and TlStrpLblAnalyze and clears the other three; 0 or any other value
        ' clears all four.
        Try
            If VintKbn = 1 Then
                MsbSetMenuColumn(TlStrpLblRaceInf, MfnMenuTitleRaceInf, True, My.Resources.MenuSelect1)
            Else
                MsbSetMenuColumn(TlStrpLblRaceInf, MfnMenuTitleRaceInf, False)
            End If
            If VintKbn = 2 Then
                MsbSetMenuColumn(TlStrpLblTokubetuUma, MENU_TITLE_TOKUUMA, True, My.Resources.MenuSelect2)
            Else
                MsbSetMenuColumn(TlStrpLblTokubetuUma, MENU_TITLE_TOKUUMA, False)
            End If
            If VintKbn = 3 Then
                MsbSetMenuColumn(TlStrpLblDataBase, MENU_TITLE_DATABASE, True, My.Resources.MenuSelect3)
            Else
                MsbSetMenuColumn(TlStrpLblDataBase, MENU_TITLE_DATABASE, False)
            End If
            If VintKbn = 4 Then
                MsbSetMenuColumn(TlStrpLblAnalyze, MENU_TITLE_ANALYZE, True, My.Resources.MenuSelect4)
            Else
                MsbSetMenuColumn(TlStrpLblAnalyze, MENU_TITLE_ANALYZE, False)
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : メニュー_アクティブ化処理
    ' 機能説明 -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 :  -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub MsbSetMenuColumn(ByRef VobjCntrl As Object, ByVal VstrTitle As String, ByVal VblnClick As Boolean, _
                                Optional ByVal VbmpMenu As System.Drawing.Bitmap = Nothing)
        ' Works late-bound on Object. Highlighting sets the given bitmap as background, adds a
        ' trailing line break and bottom-aligns bold text; clearing removes the image and restores
        ' regular, centred text. Fonts are always built from TlStrpLblRaceInf's font, so every
        ' label shares its face and size.
        Try
            If VblnClick = True Then
                VobjCntrl.BackgroundImage = VbmpMenu
                VobjCntrl.Text = VstrTitle & vbCrLf
                VobjCntrl.Font = New System.Drawing.Font(TlStrpLblRaceInf.Font, FontStyle.Bold)
                VobjCntrl.Font = New System.Drawing.Font(TlStrpLblRaceInf.Font, FontStyle.Bold)
                VobjCntrl.TextAlign = ContentAlignment.BottomCenter
            Else
                VobjCntrl.BackgroundImage = Nothing
                VobjCntrl.Text = VstrTitle
                VobjCntrl.Font = New System.Drawing.Font(TlStrpLblRaceInf.Font, FontStyle.Regular)
                VobjCntrl.TextAlign = ContentAlignment.MiddleCenter
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 空いているサブフォームの取得
    ' 機能説明 : -
    '   関 数 :
    '       IN : (VstrTableName)
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbGetNothingSubGmn(ByRef RintSubGmnIdx As Integer)
        ' Returns in RintSubGmnIdx the lowest index whose slot is Nothing, or -1 when all thirteen
        ' slots are taken.
        Dim intIdx As Integer
        Try
            RintSubGmnIdx = -1

            For intIdx = 0 To MclsfrmSubGmn.Length - 1
                If IsNothing(MclsfrmSubGmn(intIdx)) Then
                    '使用可能なSubFormあり
                    RintSubGmnIdx = intIdx
                    Exit For
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 任意のサブフォーム検索
    ' 機能説明 : -
    '   関 数 :
    '       IN : (VstrTableName)
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbGetFormNmSubGmn(ByVal VstrFormNm As String, ByRef RintSubGmnIdx As Integer)
        ' Returns the index of the first occupied slot whose form Name equals VstrFormNm exactly,
        ' or -1; empty slots are skipped so their Nothing is never dereferenced.
        Dim intIdx As Integer
        Try
            RintSubGmnIdx = -1

            For intIdx = 0 To MclsfrmSubGmn.Length - 1
                If IsNothing(MclsfrmSubGmn(intIdx)) Then
                    Continue For
                End If

                If MclsfrmSubGmn(intIdx).Name = VstrFormNm Then
                    '使用可能なSubFormあり
                    RintSubGmnIdx = intIdx
                    Exit For
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 画面を開く
    ' 機能説明 : -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbOpenForm(ByVal VstrFromName As String, ByVal VstrArg() As String, ByVal VclsForm As Form)
        ' Builds a detail screen from string arguments and embeds it in the SpcMain split
        ' container. Nothing happens when every argument is blank after trimming, which includes
        ' an empty array, when all thirteen slots are in use, or when VstrFromName is not one of
        ' the listed screens.
        Dim intIdxData As Integer = 0
        Dim intIdxEmpty As Integer = 0
        Dim intIdxSubFrm As Integer = 0
        Dim tmpFrmNm As String = ""
        Try
            VclsForm.Cursor = Cursors.WaitCursor

            For intIdxData = 0 To VstrArg.Length - 1
                If VstrArg(intIdxData).Trim.ToString = "" Then
                    intIdxEmpty += 1
                End If
            Next
            If intIdxEmpty = VstrArg.Length Then
                Exit Sub
            End If
            tmpFrmNm = ""
            GsbGetNothingSubGmn(intIdxSubFrm)
            If intIdxSubFrm >= 0 Then
                Select Case VstrFromName
                    Case "SBH0020"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmSBH0020
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSBH0020).Year = VstrArg(0)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSBH0020).MonthDay = VstrArg(1)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSBH0020).JyoCD = VstrArg(2)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSBH0020).Kaiji = VstrArg(3)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSBH0020).Nichiji = VstrArg(4)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSBH0020).RaceNum = VstrArg(5)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSBH0020).DataKbn = VstrArg(6)
                        ' The arguments are appended to the form's Name so each race gets a
                        ' distinct name and tab, with Kaiji, Nichiji and RaceNum zero-padded to
                        ' two digits: Kaiji "1", Nichiji "3" and RaceNum "9" add "010309" after
                        ' Year, MonthDay and JyoCD. Other code matches these screens on the first
                        ' ten characters of the name.
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0) & VstrArg(1) & VstrArg(2) & VstrArg(3).PadLeft(2, "0") & VstrArg(4).PadLeft(2, "0") & VstrArg(5).PadLeft(2, "0")
                    Case "TTB0020"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmTTB0020
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmTTB0020).Year = VstrArg(0)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmTTB0020).MonthDay = VstrArg(1)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmTTB0020).JyoCD = VstrArg(2)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmTTB0020).Kaiji = VstrArg(3)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmTTB0020).Nichiji = VstrArg(4)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmTTB0020).RaceNum = VstrArg(5)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmTTB0020).DataKbn = VstrArg(6)
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0) & VstrArg(1) & VstrArg(2) & VstrArg(3).PadLeft(2, "0") & VstrArg(4).PadLeft(2, "0") & VstrArg(5).PadLeft(2, "0")
                    Case "SRH0020"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmSRH0020
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSRH0020).GstrJoken1 = VstrArg(0)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSRH0020).GstrJoken2 = VstrArg(1)
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmSRH0020).GstrJoken3 = VstrArg(2) & "," & VstrArg(3)
                        ' For SRH0020 only the second and third arguments go into the name, while
                        ' GstrJoken3 joins the third and fourth with a comma.
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(1) & VstrArg(2)
                    Case "DBS0020"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmDBS0020
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmDBS0020).Code = VstrArg(0)
                        ' Each DBS screen takes a single code, which also becomes its name suffix.
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0)
                    Case "DBS0030"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmDBS0030
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmDBS0030).Code = VstrArg(0)
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0)
                    Case "DBS0040"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmDBS0040
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmDBS0040).Code = VstrArg(0)
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0)
                    Case "DBS0050"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmDBS0050
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmDBS0050).Code = VstrArg(0)
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0)
                    Case "DBS0060"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmDBS0060
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmDBS0060).Code = VstrArg(0)
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0)
                    Case "DBS0070"
                        MclsfrmSubGmn(intIdxSubFrm) = New frmDBS0070
                        CType(MclsfrmSubGmn(intIdxSubFrm), frmDBS0070).Code = VstrArg(0)
                        MclsfrmSubGmn(intIdxSubFrm).Name = MclsfrmSubGmn(intIdxSubFrm).Name & VstrArg(0)
                    Case Else
                        Exit Sub
                End Select
                ' When GfnCheckFrmTransition returns True the new instance serves only for its
                ' computed name: the tab with that name is clicked through the parent frmUmaMain,
                ' and the instance is closed, disposed and its slot emptied.
                If GfnCheckFrmTransition(VclsForm, MclsfrmSubGmn(intIdxSubFrm)) Then
                    CType(VclsForm.ParentForm, frmUmaMain).GsbPerformButton(MclsfrmSubGmn(intIdxSubFrm).Name)

                    MclsfrmSubGmn(intIdxSubFrm).Close()
                    MclsfrmSubGmn(intIdxSubFrm).Dispose()
                    MclsfrmSubGmn(intIdxSubFrm) = Nothing
                    Exit Sub
                End If
                ' The array element is passed ByRef, so when GsbMainFrmTransition discards the
                ' form it sets the element itself back to Nothing and the slot becomes free again.
                GsbMainFrmTransition(VclsForm, MclsfrmSubGmn(intIdxSubFrm), "SpcMain")
            End If

        Catch ex As Exception
            Throw ex
        Finally
            VclsForm.Cursor = Cursors.Default
        End Try
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : ジャンプリストから画面を開く
    ' 機能説明 : -
    '   関 数 :
    '       IN : -
    '       OUT: -
    '    機能 : -
    '       ※ -
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbOpenFromJumpList(ByVal VintKbn As Integer, ByVal VstrCode As String, ByVal VclsForm As Form, Optional ByVal VStrDataKbn As String = "", Optional ByVal VstcRACE_ID As JVLink_Stluct.RACE_ID = Nothing)

        ' Translates a jump-list kind into a screen name and arguments for GsbOpenForm. Kind 0
        ' opens SBH0020 from VstcRACE_ID and VStrDataKbn; kinds 1 to 6 open DBS0020 to DBS0070
        ' with VstrCode as the only argument; kind 7 shows frmDBS0080 modally, only if its
        ' GfnShowForm returns True; any other kind does nothing.
        Dim tmpFrmNm As String = ""
        Dim strArg() As String
        Dim clsForm As Form
        Try
            VclsForm.Cursor = Cursors.WaitCursor

            ' A one-element array holding the code serves kinds 1 to 6; kind 0 replaces it with
            ' seven elements, padding Kaiji, Nichiji and RaceNum to two digits.
            ReDim strArg(0)
            strArg(0) = VstrCode

            Select Case VintKbn
                Case 0
                    tmpFrmNm = "SBH0020"
                    ReDim strArg(6)
                    strArg(0) = VstcRACE_ID.Year
                    strArg(1) = VstcRACE_ID.MonthDay
                    strArg(2) = VstcRACE_ID.JyoCD
                    strArg(3) = VstcRACE_ID.Kaiji.PadLeft(2, "0")
                    strArg(4) = VstcRACE_ID.Nichiji.PadLeft(2, "0")
                    strArg(5) = VstcRACE_ID.RaceNum.PadLeft(2, "0")
                    strArg(6) = VStrDataKbn
                Case 1
                    tmpFrmNm = "DBS0020"
                Case 2
                    tmpFrmNm = "DBS0030"
                Case 3
                    tmpFrmNm = "DBS0040"
                Case 4
                    tmpFrmNm = "DBS0050"
                Case 5
                    tmpFrmNm = "DBS0060"
                Case 6
                    tmpFrmNm = "DBS0070"
                Case 7
                    clsForm = New frmDBS0080
                    CType(clsForm, frmDBS0080).Code = VstrCode
                    If CType(clsForm, frmDBS0080).GfnShowForm() Then

                        clsForm.ShowDialog(VclsForm)
                    End If
                    ' The frmDBS0080 dialog is disposed whether or not it was shown, and Exit Sub
                    ' skips GsbOpenForm for this kind.
                    clsForm.Dispose()
                    Exit Sub
                Case Else
                    Exit Sub
            End Select

            Call GsbOpenForm(tmpFrmNm, strArg, VclsForm)

        Catch ex As Exception
            Throw ex
        Finally
            clsForm = Nothing
            VclsForm.Cursor = Cursors.Default
        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : 画面遷移処理
    ' 機能説明 : 
    '   関 数 :
    '       IN : (VobjFormFrom)画面遷移元
    '       OUT: (RobjFormTo)画面遷移先
    '            (VstrAreaNm)画面遷移先配置エリア名 SpcMain/SpcSub1/SpcSub2
    '    機能 : 
    '       ※ 
    '------------------------------------------------------------------------------------------------------------------------
    Public Sub GsbMainFrmTransition(ByVal VobjFormFrom As Form, ByRef RobjFormTo As frmUmaBase, ByVal VstrAreaNm As String)

        ' Embeds RobjFormTo in Panel2 of the split container named VstrAreaNm on the source form's
        ' parent. A new name is embedded only when GfnShowForm returns True, taking the source
        ' form's Owner; otherwise a not-found message is shown. An existing control with that name
        ' is brought forward instead. In both discard cases the new instance is closed, disposed
        ' and the ByRef argument set to Nothing.
        Dim objSplitContainer As SplitContainer
        Dim objSplitterPanel As SplitterPanel
        Dim objCntrl As Control
        Try
            ' 移動先のスプリットコンテナの表示エリア取得
            objSplitContainer = DirectCast(VobjFormFrom.ParentForm.Controls(VstrAreaNm), SplitContainer)
            objSplitterPanel = objSplitContainer.Panel2
            objCntrl = objSplitterPanel.Controls(RobjFormTo.Name)

            If objCntrl Is Nothing Then
                If RobjFormTo.GfnShowForm() Then

                    RobjFormTo.Owner = VobjFormFrom.Owner
                    'TopLevel プロパティを false に設定
                    RobjFormTo.TopLevel = False
                    objSplitterPanel.Controls.Add(RobjFormTo)
                    RobjFormTo.Dock = DockStyle.Fill
                    RobjFormTo.BringToFront()
                    RobjFormTo.Show()
                    RobjFormTo.Focus()
                Else
                    MsgBox("飛び先がみつかりません。", MsgBoxStyle.Information, "情報")
                    RobjFormTo.Close()
                    RobjFormTo.Dispose()
                    RobjFormTo = Nothing
                End If
            Else
                objCntrl.BringToFront()
                objCntrl.Focus()
                RobjFormTo.Close()
                RobjFormTo.Dispose()
                RobjFormTo = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    '------------------------------------------------------------------------------------------------------------------------
    '   処理名 : メニュータイトル表示文字列戻す処理(起動日時の状態で選択した表示モードから時点へ変更する)
    ' 機能説明 :    
    '   関 数 :
    '       IN : -
    '           
    '       OUT: 
    '    機能 :  
    '       ※ 
    '------------------------------------------------------------------------------------------------------------------------
    Private Function MfnMenuTitleRaceInf() As String
        ' Returns the two-line schedule caption when InitDispForm is 1 and the race-information
        ' caption otherwise; the load, settings and menu-highlight code all draw the label through
        ' this so it tracks InitDispForm.
        Dim rtnStr As String
        Try
            rtnStr = MENU_TITLE_RACEINF
            If InitDispForm = 1 Then
                rtnStr = MENU_TITLE_SCHEDULE
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return rtnStr
    End Function


End Class
