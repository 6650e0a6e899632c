' Handles clicks on the race detail form's grids and buttons. Double-clicks on person rows or
' previous-race cells take a code or race key from the loaded tables and ask the parent frmUmaMain
' to open the matching screen. A click on the slope-training row checks for training data, can
' offer a download dialog, and then shows a training view. The bottom-panel buttons load each
' panel once through a retry loop and later only switch to it. All handlers share MMainDtlData
' (one row per horse), row 0 of MMainRaceData, the per-panel load flags, RetryFlag, MKekkaDispFlag
' and ReloadFlag, and each returns at once when GfnIsCheckWatchEvent reports true.
Option Explicit On

Imports UmaViewNext.mdlUmaCmn
Imports AMSBase.Cmn

Partial Public Class frmSBH0020
    Inherits frmUmaBase

    ' Privateメンバー変数(汎用)  ************************************************************************************

    ' Privateメンバー変数(レース詳細)  ******************************************************************************

    'Privateメンバー変数(競走馬詳細)  ******************************************************************************

    'Privateメンバー変数(前走)  ************************************************************************************

    ' Private Variable ***************************************************************************************

    ''' <summary>
    ''' datagridview(競走馬)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvTateShutsubahyo_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvTateShutsubahyo.CellMouseDoubleClick
        ' The row index chooses which code to read, and the column index chooses the horse row in
        ' MMainDtlData. The code found is passed to the parent main form to open that person's
        ' screen.
        Try


            If GfnIsCheckWatchEvent() Then Exit Sub

            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            ' An empty cell has nothing to jump to, so the handler leaves before it sets the wait
            ' cursor.
            If GfnCStr(dgvTateShutsubahyo.CurrentCell.Value) = "" Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Dim sbFormName As String = ""       'ジャンプ先フォーム
            Dim sbOpenCode As String = ""       'ジャンプ先フォームに行くときの検索コード
            Dim intUmaban As Integer            '馬番

            ' Columns run in reverse horse order. With 18 columns, column 17 maps to 18-1-17 = 0
            ' (the first horse row) and column 0 maps to 17. The result must fall inside
            ' MMainDtlData's rows, or the lookup throws and the Catch reports it.
            intUmaban = dgvTateShutsubahyo.Columns.Count - 1 - e.ColumnIndex


            ' Only rows 2, 4, 6 and 7 open another screen, and every other row exits. Each case
            ' also exits when its code is blank, so GsbOpenForm only ever receives a non-empty
            ' code.
            Select Case e.RowIndex

                Case 2                          '騎手

                    sbOpenCode = MMainDtlData.Rows(intUmaban)("KisyuCode").ToString.Trim
                    If sbOpenCode = "" Then Exit Sub

                    sbFormName = "DBS0030"
                Case 4                          '調教師

                    sbOpenCode = MMainDtlData.Rows(intUmaban)("ChokyosiCode").ToString.Trim
                    If sbOpenCode = "" Then Exit Sub

                    sbFormName = "DBS0040"
                Case 6                          '馬主

                    sbOpenCode = MMainDtlData.Rows(intUmaban)("BanusiCode").ToString.Trim
                    If sbOpenCode = "" Then Exit Sub

                    sbFormName = "DBS0050"
                Case 7                          '生産者

                    sbOpenCode = MMainDtlData.Rows(intUmaban)("BreederCode").ToString.Trim
                    If sbOpenCode = "" Then Exit Sub

                    sbFormName = "DBS0060"

                Case Else
                    Exit Sub

            End Select

            ' The CType requires ParentForm to be a frmUmaMain. Any other parent makes the cast
            ' throw, and GsbError reports it.
            CType(Me.ParentForm, frmUmaMain).GsbOpenForm(sbFormName, New String() {sbOpenCode}, Me)

        Catch ex As Exception
            ' Errors are reported, not rethrown, so a failed jump leaves this form as it was.
            GsbError(ex.ToString)
        Finally
            ' Finally runs on every path, including the early Exit Sub statements that follow the
            ' wait cursor, so the cursor is always restored.
            If Me.Cursor <> Cursors.Default Then Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' datagridview(成績)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvTateKekka_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvTateKekka.CellMouseDoubleClick

        ' The horse is found from the column's name, not its position, and only the jockey and
        ' trainer rows lead anywhere in this grid.
        Try


            If GfnIsCheckWatchEvent() Then Exit Sub

            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            If GfnCStr(dgvTateKekka.CurrentCell.Value) = "" Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Dim sbFormName As String = ""       'ジャンプ先フォーム
            Dim sbOpenCode As String = ""       'ジャンプ先フォームに行くときの検索コード
            Dim intUmaban As Integer            '馬番

            ' The column name carries the horse number. For example, "Uma3" becomes "3", then 3 -
            ' 1 = 2, which is the third row of MMainDtlData.
            intUmaban = CInt(GfnCDec(dgvTateKekka.Columns(e.ColumnIndex).Name.Replace("Uma", "")) - 1)

            ' The row layout differs from the horse grid: here jockey is row 1 and trainer is row
            ' 2, not 2 and 4.
            Select Case e.RowIndex

                Case 1 '騎手行

                    sbOpenCode = MMainDtlData.Rows(intUmaban)("KisyuCode").ToString.Trim

                    If sbOpenCode = "" Then Exit Sub

                    sbFormName = "DBS0030"

                Case 2                          '調教師行

                    sbOpenCode = MMainDtlData.Rows(intUmaban)("ChokyosiCode").ToString.Trim

                    If sbOpenCode = "" Then Exit Sub

                    sbFormName = "DBS0040"

                Case Else
                    Exit Sub

            End Select

            CType(Me.ParentForm, frmUmaMain).GsbOpenForm(sbFormName, New String() {sbOpenCode}, Me)

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            If Me.Cursor <> Cursors.Default Then Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 前走情報クリック時イベント(datagridview)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvTateZensoJoho_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvTateZensoJoho.CellMouseDoubleClick

        Try

            '連続クリック判定
            If GfnIsCheckWatchEvent() Then Exit Sub

            ' Only the left button opens a race, and a right double-click is ignored.
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            'クリック位置のデータが無ければ遷移しない
            If GfnCStr(dgvTateZensoJoho.CurrentCell.Value) = "" Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            ' The key is read at the clicked cell's own row and column in MdtZensoRaceKey, so that
            ' table must match the grid's layout cell for cell. The key is stored as one
            ' pipe-separated string.
            Dim strValue() As String = MdtZensoRaceKey.Rows(e.RowIndex).Item(e.ColumnIndex).ToString.Split("|".ToCharArray())

            'レース検索条件取得
            Dim strOpenCode(6) As String
            ' Only the first seven parts are copied, into indices 0 through 6. Extra parts are
            ' dropped. A key with fewer than seven parts throws on the missing index, and GsbError
            ' reports it.
            strOpenCode(0) = strValue(0)
            strOpenCode(1) = strValue(1)
            strOpenCode(2) = strValue(2)
            strOpenCode(3) = strValue(3)
            strOpenCode(4) = strValue(4)
            strOpenCode(5) = strValue(5)
            strOpenCode(6) = strValue(6)

            'レース情報表示
            CType(Me.ParentForm, frmUmaMain).GsbOpenForm("SBH0020", strOpenCode, Me)

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            If Me.Cursor <> Cursors.Default Then Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 予想項目クリック時イベント(datagridview)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvTateYoso_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTateYoso.CellContentClick

        ' The download dialog is declared outside the Try so that Finally can dispose it on every
        ' path.
        Dim dlg As JvLinkConnect.frmJvLinkHanroDll = Nothing

        Dim intClickIdx = 0
        Dim TargetKetto() As String = Nothing                                       '血統番号
        Dim MHanroStartDate As String = ""
        Dim h_date As String = ""
        Dim MHanroEndDate As String = ""
        Dim MHanroStartSkipKey As String = ""
        Dim MHanroEndSkipKey As String = ""


        ' The column mapping assumes a grid at least 18 columns wide and widens it only when there
        ' are more horses.
        Dim intClickMaxKyakushitsuIdx = 18
        Dim blnRw As Boolean = False

        Try


            If GfnIsCheckWatchEvent() Then Exit Sub

            '坂路調教情報以外選択時は処理を行わない
            If e.RowIndex <> 11 Then Exit Sub

            ' With 20 horses, for example, the width becomes 20, so column 0 maps to row 19.
            If MMainDtlData.Rows.Count > 18 Then
                intClickMaxKyakushitsuIdx = MMainDtlData.Rows.Count
            End If

            ' Columns run in reverse. With a width of 18, column 0 maps to row 17 and column 17
            ' maps to row 0.
            intClickIdx = intClickMaxKyakushitsuIdx - e.ColumnIndex - 1

            ' With fewer than 18 horses, the leftmost columns map past the last row. With 16
            ' horses, column 0 gives index 17, which is greater than 15, so the click is ignored.
            If MMainDtlData.Rows.Count - 1 < intClickIdx Then Exit Sub

            Dim strKettoNum As String = MMainDtlData.Rows(intClickIdx)("KettoNum").ToString.Trim
            Dim strBamei As String = MMainDtlData.Rows(intClickIdx)("Bamei").ToString.Trim
            ' The race date is built by joining Year and MonthDay. It serves as the end of the
            ' training range and is also passed to the data check.
            h_date = MMainRaceData.Rows(0)("Year") & MMainRaceData.Rows(0)("MonthDay")

            If GfnIsCheckWatchEvent() Then Exit Sub
            ' blnRw records that event watching has been switched off. Watching is then switched
            ' back on exactly once: either before the training view opens or in Finally.
            blnRw = True
            GsbSwitchWatchEvent(False)

            '生データの存在チェック(start)
            Dim DataExistFlag As Boolean = False
            Dim DownLoadFlg As Boolean = False
            ' The check repeats only while it returns False and RetryFlag is set. A False result
            ' without RetryFlag abandons the click, and Finally still switches watching back on.
            While fnHanroDataCheck(strKettoNum, MHanroStartDate, MHanroEndDate, h_date, MHanroStartSkipKey, MHanroEndSkipKey, DataExistFlag, DownLoadFlg) = False
                If RetryFlag Then Continue While
                Exit Sub
            End While

            '坂路調教データが存在しない場合は、データを取得する
            If DataExistFlag = False And MblnHanroDownLoadFlg = False Then
                If MsgBox("坂路調教データが存在しません。取得しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "確認") = MsgBoxResult.Yes Then

                    dlg = New JvLinkConnect.frmJvLinkHanroDll
                    dlg.DbPath = JRAVANDBFolder
                    dlg.JvLinkSID = "YOUR_JVLINK_SOFTWARE_ID/UmaViewNext/Ver.1.5.0"

                    ' The download range runs from the MHanroEndDate value left by the check up to
                    ' the race date, together with the check's skip keys.
                    dlg.HanroStartKey = MHanroEndDate
                    dlg.HanroEndKey = MMainRaceData.Rows(0)("Year") & MMainRaceData.Rows(0)("MonthDay")

                    dlg.HanroStartSkipKey = MHanroStartSkipKey
                    dlg.HanroEndSkipKey = MHanroEndSkipKey

                    '項目非表示
                    dlg.StartDateShow = False
                    ' The date fields and mode selector are hidden, and the mode is fixed to
                    ' per-pedigree download, so the user cannot change the range or target.
                    dlg.EndDateShow = False

                    dlg.DownLoadMode = JvLinkConnect.frmJvLinkHanroDll.geDownLoadMode.DownLoadModeKetto
                    dlg.DownLoadModeShow = False

                    ' Every horse's pedigree number is collected, growing the array by one slot
                    ' per row. With no rows, TargetKetto stays Nothing and TargetKettoNo is left
                    ' unset.
                    For i As Integer = 0 To MMainDtlData.Rows.Count - 1
                        ReDim Preserve TargetKetto(i)
                        TargetKetto(i) = MMainDtlData.Rows(i)("KettoNum").ToString()
                    Next

                    If IsNothing(TargetKetto) = False Then
                        dlg.TargetKettoNo = TargetKetto
                    End If

                    Call dlg.ShowDialog()

                    '再取得完了したかもフラグを立てる
                    If dlg.DownLoadExecuteResult = True Then
                        MblnHanroDownLoadFlg = True
                    End If

                Else
                    '取得しない(何もしない)

                End If

            Else
                'データを取得する必要がない(何もしない)

            End If

            ' Watching is switched back on before the modal training view opens, and blnRw is
            ' cleared so Finally does not repeat the call.
            If blnRw = True Then
                GsbSwitchWatchEvent(True)
                blnRw = False
            End If


            ' The training view receives the start date from the check, the race date as its end,
            ' and the horse's pedigree number and name. Using disposes it once it closes.
            Using pfrm As New frmHNR0010

                pfrm.HanroStartDate = MHanroStartDate
                pfrm.HanroEndDate = h_date
                pfrm.KettoNum = strKettoNum
                pfrm.Bamei = strBamei
                pfrm.ShowDialog(Me)

            End Using

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            ' This covers an exception thrown while watching was off, so event watching is never
            ' left disabled.
            If blnRw = True Then
                GsbSwitchWatchEvent(True)
                blnRw = False
            End If

            ' The download dialog is disposed whether it finished, was cancelled or threw.
            If Not dlg Is Nothing Then
                dlg.Dispose()
                dlg = Nothing
            End If

            If Me.Cursor <> Cursors.Default Then Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' パネル入替ボタンクリック時イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnTateYokoChange_Click(sender As System.Object, e As System.EventArgs) Handles btnTateYokoChange.Click

        Try

            '連続クリック判定
            If GfnIsCheckWatchEvent() Then Exit Sub

            ' This only flips MTateJotai, and nothing in this handler reacts to the new value.
            If MTateJotai = True Then

                MTateJotai = False

            Else
                MTateJotai = True
            End If


        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            If Me.Cursor <> Cursors.Default Then Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCourseJoho_Click(sender As System.Object, e As System.EventArgs) Handles btnCourseJoho.Click
        Try

            If GfnIsCheckWatchEvent() Then Exit Sub

            ' MobjForm is not created here, so the same instance is shown on each click with its
            ' course parameters refreshed first. This handler never changes the cursor, so it has
            ' no Finally.
            MobjForm.JyoCD = MJyoCD
            MobjForm.KyoriCD = MKyoriCD
            MobjForm.TrackCD = MTrackCD
            MobjForm.Kaisaibi = MYear & MMonthDay

            MobjForm.ShowDialog(Me)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    Private Sub btnRaceJoho_Click(sender As System.Object, e As System.EventArgs) Handles btnRaceJoho.Click
        Try

            If GfnIsCheckWatchEvent() Then Exit Sub

            Using frm As New frmRCE0010
                ' The race dialog receives this race's identifying fields and copies of the header
                ' labels.
                frm.Year = Me.Year
                frm.MonthDay = Me.MonthDay
                frm.JyoCD = Me.JyoCD
                frm.Kaiji = Me.Kaiji
                frm.Nichiji = Me.Nichiji
                frm.RaceNum = Me.RaceNum
                frm.lblKikan.Text = Me.lblKikan.Text
                frm.lblGrade.Text = Me.lblGrade.Text
                frm.lblGrade.ForeColor = GfnGetGradeColor(MMainRaceData.Rows(0)("GradeCD"), False)
                frm.lblBasho.Text = Me.lblBasho.Text
                ' The title is built from the race name parts. When that yields an empty string,
                ' the title falls back to the race condition text built from the condition codes.
                ' If GfnLenB of the result exceeds 62, the full text moves to the tooltip and the
                ' label shows GfnLeftB(text, 60) followed by "...".
                frm.lblCourse.Text = GsbSetRaceName(MMainRaceData.Rows(0)("Hondai"),
                                                    MMainRaceData.Rows(0)("Fukudai"),
                                                    MMainRaceData.Rows(0)("Kakko"),
                                                    MMainRaceData.Rows(0)("Kubun"),
                                                    MMainRaceData.Rows(0)("Nkai"))

                If frm.lblCourse.Text = "" Then
                    frm.lblCourse.Text = GfnGetKyosoJoken(MDataKbn, CStr(MMainRaceData.Rows(0)("SyubetuCD")),
                                                                    {CStr(MMainRaceData.Rows(0)("JyokenCD1")),
                                                                     CStr(MMainRaceData.Rows(0)("JyokenCD2")),
                                                                     CStr(MMainRaceData.Rows(0)("JyokenCD3")),
                                                                     CStr(MMainRaceData.Rows(0)("JyokenCD4")),
                                                                     CStr(MMainRaceData.Rows(0)("JyokenCD5"))},
                                                                    CStr(MMainRaceData.Rows(0)("KigoCD")),
                                                                    CStr(MMainRaceData.Rows(0)("JyuryoCD")),
                                                                    CStr(MMainRaceData.Rows(0)("JyokenName")),
                                                                    CStr(MMainRaceData.Rows(0)("Year")),
                                                                    CStr(MMainRaceData.Rows(0)("MonthDay")))
                End If

                'レース名が長い場合は短縮して表示する
                If GfnLenB(frm.lblCourse.Text) > 62 Then

                    'ツールチップにテキストを設定する
                    frm.ToolTip1.SetToolTip(frm.lblCourse, frm.lblCourse.Text)

                    'ラベルのテキストを短くする
                    frm.lblCourse.Text = GfnLeftB(frm.lblCourse.Text, 60) & "..."

                End If

                frm.lblKyori.Text = Me.lblKyori.Text
                frm.lblTenki.Text = Me.lblTenki.Text
                frm.lblBaba.Text = Me.lblBaba.Text
                frm.lblTime.Text = Me.lblTime.Text

                ' The wait cursor stays up while the modal dialog is open and is reset once it
                ' closes.
                Me.Cursor = Cursors.WaitCursor
                frm.ShowDialog(Me)
                Me.Cursor = Cursors.Default

                Dim strJumpForm As String = ""
                Dim strOpenCode As String = ""
                Dim strRaceCode(6) As String

                ' After the dialog closes, its Jump fields say where to go next. When all of them
                ' are empty, the user simply closed the dialog.
                If frm.JumpUmaCode = "" AndAlso
                   frm.JumpKishuCode = "" AndAlso
                   frm.JumpChokyoshiCode = "" AndAlso
                   frm.JumpRace.Length = 0 Then
                    Exit Sub
                End If

                ' Only one jump happens, in this order of priority: horse, jockey, trainer, then
                ' race.
                If frm.JumpUmaCode <> "" Then
                    strOpenCode = frm.JumpUmaCode
                    If strOpenCode = "" Then Exit Sub
                    strJumpForm = "DBS0020"

                ElseIf frm.JumpKishuCode <> "" Then

                    strOpenCode = frm.JumpKishuCode
                    If strOpenCode = "" Then Exit Sub
                    strJumpForm = "DBS0030"

                ElseIf frm.JumpChokyoshiCode <> "" Then

                    strOpenCode = frm.JumpChokyoshiCode
                    If strOpenCode = "" Then Exit Sub
                    strJumpForm = "DBS0040"

                ElseIf frm.JumpRace.Length <> 0 Then
                    ' A race jump passes the dialog's whole key array to open an SBH0020 screen
                    ' for that race, then returns so the single-code open below is skipped.
                    strRaceCode = frm.JumpRace
                    If strRaceCode(0) Is Nothing Then Exit Sub
                    CType(Me.ParentForm, frmUmaMain).GsbOpenForm("SBH0020", strRaceCode, Me)
                    Exit Sub
                End If

                ' This line is reached only for a horse, jockey or trainer jump, each opening its
                ' own screen with one code.
                CType(Me.ParentForm, frmUmaMain).GsbOpenForm(strJumpForm, New String() {strOpenCode}, Me)

            End Using


        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            ' The cursor is reset unconditionally, which covers an exception thrown while the
            ' dialog was open.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnWIN5Joho_Click(sender As System.Object, e As System.EventArgs) Handles btnWIN5Joho.Click
        Try

            If GfnIsCheckWatchEvent() Then Exit Sub

            'WIN5情報(単勝)
            Using frm As New frmWNF0020
                'Parameter
                frm.Year = MMainRaceData.Rows(0)("Year")
                frm.MonthDay = MMainRaceData.Rows(0)("MonthDay")
                frm.YoubiCD = MMainRaceData.Rows(0)("YoubiCD")

                ' The WIN5 dialog is shown only when GfnShowForm returns True. Afterwards,
                ' SendForm 1 opens jump-list entry 0 with the race ID, SendForm 2 opens entry 1
                ' with the pedigree number, and any other value does nothing.
                Me.Cursor = Cursors.WaitCursor

                If frm.GfnShowForm Then

                    frm.ShowDialog(Me)

                    If frm.SendForm = 1 Then
                        CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(0, "", Me, frm.Datakbn, frm.RACE_ID)

                    ElseIf frm.SendForm = 2 Then
                        CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(1, frm.KettoNum, Me, frm.Datakbn, frm.RACE_ID)

                    End If

                End If
            End Using

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnShutsubaHyo_Click(sender As System.Object, e As System.EventArgs) Handles btnShutsubaHyo.Click

        Try


            If GfnIsCheckWatchEvent() Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            ' MMode records which bottom panel is active, and it is set even when the load below
            ' fails.
            MMode = eMode.Shutsubahyo

            ' A panel that has already loaded is only shown again. Coming from the results screen,
            ' the layout is recreated instead of just rechecking the scroll buttons.
            If MblnShutsubahyoLoadFlag = True Then

                'レース結果画面から遷移してきた場合、ロジックを変更
                If MKekkaDispFlag = True Then
                    fnBachuReCreate(False)
                Else
                    'スクロールできる場合、右・左スクロールボタン表示
                    sbCheckScrollBtn()
                End If

                '下部パネル(出走馬)のみ表示
                Me.ChangeBottomPanel(Me.pnlTateShutsubahyo)

            Else
                ' RetryFlag is cleared before each attempt. A failed load ends the click unless
                ' the load set RetryFlag, in which case it tries again. Because the load flag is
                ' set only on success, a failed load is attempted again on the next click.
                Do
                    RetryFlag = False
                    If fnSetShutsubahyo(False) Then Exit Do
                    If Not RetryFlag Then Exit Sub
                Loop
                MblnShutsubahyoLoadFlag = True

            End If
            ' MKekkaDispFlag is cleared so the layout recreation runs only on the first panel
            ' change after arriving from results.
            MKekkaDispFlag = False

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOdds1_Click(sender As System.Object, e As System.EventArgs) Handles btnOdds1.Click

        Try

            If GfnIsCheckWatchEvent() Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            MMode = eMode.Odds1
            ' The odds panel is built on the horse grid. If that grid has no columns yet, the
            ' horse table is loaded first, but MblnShutsubahyoLoadFlag is not set, so the horse
            ' button will still load it later.
            If MblnOdd1LoadFlag = True Then

                '下部パネル(オッズ①)のみ表示
                Me.ChangeBottomPanel(Me.pnlTateOdds1)

            Else

                '出走馬情報がない場合、データを取得
                If dgvTateShutsubahyo.Columns.Count = 0 Then
                    Do
                        RetryFlag = False
                        If fnSetShutsubahyo(False) Then Exit Do
                        If Not RetryFlag Then Exit Sub
                    Loop
                End If

                Do
                    RetryFlag = False
                    If fnSetOdds1(False) Then Exit Do
                    If Not RetryFlag Then Exit Sub
                Loop

                MblnOdd1LoadFlag = True
            End If

            '馬場画面から遷移してきた場合、ロジックを変更
            If MKekkaDispFlag = True OrElse ReloadFlag = True Then
                ' This runs after both the fresh-load and the re-show paths. ReloadFlag is read
                ' here but not cleared, so while it stays set, every panel change recreates the
                ' layout.
                fnBachuReCreate(False)
            Else
                'スクロールできる場合、右・左スクロールボタン表示
                sbCheckScrollBtn()
            End If

            MKekkaDispFlag = False

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOdds2_Click(sender As System.Object, e As System.EventArgs) Handles btnOdds2.Click
        Try


            If GfnIsCheckWatchEvent() Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            MMode = eMode.Odds2

            ' Odds panel 2 follows the same pattern as odds panel 1: load the horse grid if it is
            ' empty, then retry until the load succeeds or RetryFlag stays clear.
            If MblnOdd2LoadFlag = True Then

                '下部パネル(オッズ②)のみ表示
                Me.ChangeBottomPanel(Me.pnlTateOdds2)

            Else

                '出走馬情報がない場合、データを取得
                If dgvTateShutsubahyo.Columns.Count = 0 Then
                    Do
                        RetryFlag = False
                        If fnSetShutsubahyo(False) Then Exit Do
                        If Not RetryFlag Then Exit Sub
                    Loop
                End If

                Do
                    RetryFlag = False
                    If fnSetOdds2(False) Then Exit Do
                    If Not RetryFlag Then Exit Sub
                Loop

                MblnOdd2LoadFlag = True

            End If


            '馬場画面から遷移してきた場合、ロジックを変更
            If MKekkaDispFlag = True OrElse ReloadFlag = True Then
                fnBachuReCreate(False)
            Else
                'スクロールできる場合、右・左スクロールボタン表示
                sbCheckScrollBtn()
            End If

            MKekkaDispFlag = False

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnChakudosu_Click(sender As System.Object, e As System.EventArgs) Handles btnChakudosu.Click
        Try

            If GfnIsCheckWatchEvent() Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            MMode = eMode.Chakudosu

            ' The finish-count panel loads without requiring the horse grid first, unlike the odds
            ' panels.
            If MblnChakudoLoadFlag = True Then

                '下部パネル(着度数)のみ表示
                Me.ChangeBottomPanel(Me.pnlTateChakudosu)

            Else

                Do
                    RetryFlag = False
                    If fnSetChakudo(False) Then Exit Do
                    If Not RetryFlag Then Exit Sub
                Loop

                MblnChakudoLoadFlag = True

            End If

            '馬場画面から遷移してきた場合、ロジックを変更
            If MKekkaDispFlag = True OrElse ReloadFlag = True Then
                fnBachuReCreate(False)
            Else
                'スクロールできる場合、右・左スクロールボタン表示
                sbCheckScrollBtn()
            End If
            MKekkaDispFlag = False

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnZensoJoho_Click(sender As System.Object, e As System.EventArgs) Handles btnZensoJoho.Click
        Try


            If GfnIsCheckWatchEvent() Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            MMode = eMode.Zenso

            ' The previous-race panel is also loaded once and then reshown. Its cell keys fill
            ' MdtZensoRaceKey, which its double-click handler reads.
            If MblnZensoLoadFlag = True Then

                '下部パネル(前走情報)のみ表示
                Me.ChangeBottomPanel(Me.pnlTateZensoJoho)

            Else

                Do
                    RetryFlag = False
                    If fnSetZenso(False) Then Exit Do
                    If Not RetryFlag Then Exit Sub
                Loop

                MblnZensoLoadFlag = True

            End If

            '馬場画面から遷移してきた場合、ロジックを変更
            If MKekkaDispFlag = True OrElse ReloadFlag = True Then
                fnBachuReCreate(False)
            Else
                'スクロールできる場合、右・左スクロールボタン表示
                sbCheckScrollBtn()
            End If
            MKekkaDispFlag = False

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


End Class
