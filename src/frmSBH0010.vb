' Searches stored race records over a date range and lists them in a grid, filtered by venue,
' grade group and a race-name substring. cmdHyoji_Click copies the venue and grade choices into
' fields, unbinds the grid and starts the background worker bgw. bgw_DoWork reads records forward
' from an index built from the From date and venue, adding rows to MdtData until a record is dated
' after the To date. bgw_RunWorkerCompleted binds MdtData to the grid, sorts it and colors it.
' Choosing a row sends its date, venue, meeting, day, race number and data kind to the SBH0020
' screen. A caller can preset the filters through the Set properties, which are applied on the
' next display when InitFlag is 2.
Option Explicit On

Imports System.ComponentModel
Imports JV = UmaJVData
Imports AMSBase
Imports AMSControl

Public Class frmSBH0010

    ''' <summary>
    ''' Mode for the next cmdHyoji click: 2 copies the preset values below into the controls, 1
    ''' skips the wait dialog, and the click's Finally block always sets it back to 0.
    ''' </summary>
    Private MintInitFlag As Integer = 0
    ''' <summary>
    ''' Preset From date. It reaches txtKikanFrom only through the InitFlag = 2 branch of
    ''' cmdHyoji_Click, as do the other preset fields below.
    ''' </summary>
    Private MdteKikanFrom As DateTime = Today
    Private MdteKikanTo As DateTime = Today
    Private MintRaceShubetsu As Integer = 0
    Private MintKeibajo As Integer = 0
    Private MstrRaceMei As String = ""
    ''' <summary>
    ''' Preset venue code. It is written to cmbKeibajo.SelectedValue when InitFlag is 2.
    ''' </summary>
    Public Property SetKeibajo As Integer
        Get
            Return MintKeibajo
        End Get
        Set(value As Integer)
            MintKeibajo = value
        End Set
    End Property
    ''' <summary>
    ''' Preset race-name text. It is written to txtRaceMei when InitFlag is 2 and then used as the
    ''' substring filter.
    ''' </summary>
    Public Property SetRaceMei As String
        Get
            Return MstrRaceMei
        End Get
        Set(value As String)
            MstrRaceMei = value
        End Set
    End Property

    Public Property InitFlag As Integer
        Get
            Return MintInitFlag
        End Get
        Set(value As Integer)
            MintInitFlag = value
        End Set
    End Property

    ''' <summary>
    ''' Preset start of the search period. It is used only in the InitFlag = 2 branch.
    ''' </summary>
    Public Property SetKikanFrom As DateTime
        Get
            Return MdteKikanFrom
        End Get
        Set(value As DateTime)
            MdteKikanFrom = value
        End Set
    End Property

    Public Property SetKikanTo As DateTime
        Get
            Return MdteKikanTo
        End Get
        Set(value As DateTime)
            MdteKikanTo = value
        End Set
    End Property

    ''' <summary>
    ''' Preset grade-group code. It is written to cmbRaceShubetsu.SelectedValue when InitFlag is 2.
    ''' </summary>
    Public Property SetRaceShubetsu As Integer
        Get
            Return MintRaceShubetsu
        End Get
        Set(value As Integer)
            MintRaceShubetsu = value
        End Set
    End Property


    ''' <summary>
    ''' Result table. sbInit defines its columns, bgw_DoWork fills it on the worker thread while the
    ''' grid is unbound, and only bgw_RunWorkerCompleted binds it to dgvList.
    ''' </summary>
    Private MdtData As New DataTable
    ''' <summary>
    ''' Modal wait dialog shown while bgw runs. It is closed and set to Nothing in
    ''' bgw_RunWorkerCompleted, which lets cmdHyoji_Click return from ShowDialog.
    ''' </summary>
    Private MobjFrmWait As frmWait

    ''' <summary>
    ''' Venue combo value captured on the UI thread before the worker starts. It is read by
    ''' bgw_DoWork, fnJokenConv_JyoCD and fnBlnJokenCheck_Keibajo.
    ''' </summary>
    Private MIntSelectKeibajoCd As Integer = 0
    ''' <summary>
    ''' Grade-group combo value captured before the worker starts. It is read by
    ''' fnBlnJokenCheck_Grade.
    ''' </summary>
    Private MIntSelectRaceShubetsu As Integer = 0

    Private MintRetryCnt As Integer = 0

    'タイマー
    Private Timer1 As New Timer
    '================================================================================
    'メインフォームロード時の処理
    '================================================================================
    Private Sub frmSBH0010_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            sbInit()
        Catch ex As Exception
            GsbError(ex.ToString())

        End Try
    End Sub


    ''' <summary>
    ''' On each tick, moves the grid cursor down one row and opens that row as if cmdSentaku were
    ''' clicked, and stops the timer once the last row is current.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)

        If dgvList.Rows.Count > 0 Then
            If dgvList.CurrentRow.Index < dgvList.Rows.Count - 1 Then
                'グリッドカーソルを次の行に移動
                dgvList.CurrentCell = dgvList(0, dgvList.CurrentRow.Index + 1)
                cmdSentaku.PerformClick()

            Else
                Timer1.Stop()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes Enter move focus between controls like Tab, except inside a multiline TextBox, where
    ''' Enter must still insert a line break.
    ''' </summary>
    Private Sub frmSBH0010_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                'Enterが押されたときの処理

                Dim blnMultiline As Boolean = False
                'アクティブコントロールが複数行テキストボックスのとき
                If TypeOf Me.ActiveControl Is TextBox AndAlso _
                    CType(Me.ActiveControl, TextBox).Multiline = True Then
                    blnMultiline = True
                End If


                If blnMultiline = False Then

                    'Enterで次のコントロールへ移動
                    Dim shift As Boolean = e.Modifiers <> System.Windows.Forms.Keys.Shift
                    ' The second argument is the forward flag. It is True unless the modifiers are
                    ' exactly Shift, so Shift+Enter moves backward and any other Enter moves
                    ' forward.
                    Me.SelectNextControl(ActiveControl, shift, True, True, True)

                End If
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        End Try
    End Sub

    Private Sub txtKikanFrom_Leave(sender As Object, e As EventArgs) Handles txtKikanFrom.Leave
        Try

            ' Keeps the period ordered by pulling To up to From. For example, From 5/10 and To 5/8
            ' becomes 5/10 to 5/10.
            If txtKikanFrom.Value > txtKikanTo.Value Then
                txtKikanTo.Value = txtKikanFrom.Value
            End If
        Catch ex As Exception
            GsbError(ex.ToString())

        End Try
    End Sub

    Private Sub txtKikanTo_Leave(sender As Object, e As EventArgs) Handles txtKikanTo.Leave
        Try
            ' Mirror of the From check: if To is moved before From, From is pulled back to To.
            If txtKikanFrom.Value > txtKikanTo.Value Then
                txtKikanFrom.Value = txtKikanTo.Value
            End If

        Catch ex As Exception
            GsbError(ex.ToString())

        End Try
    End Sub


    Private Sub cmbSort_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSort.SelectedValueChanged
        Try
            ' Re-sorts the rows already shown, so changing the order needs no new search.
            GridSort()

        Catch ex As Exception
            GsbError(ex.ToString())

        End Try
    End Sub

    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click
        Try
            ' Resets the period, filters and name text to their defaults without clearing the
            ' grid.
            sbInitForm()

        Catch ex As Exception
            GsbError(ex.ToString())

        End Try
    End Sub
    Private Sub cmdHyoji_Click(sender As Object, e As EventArgs) Handles cmdHyoji.Click
        Try
            ' Returns without searching while GfnIsCheckWatchEvent reports true. Watching is
            ' switched off here and switched back on in Finally, even when an error occurs.
            If GfnIsCheckWatchEvent() Then
                Return
            End If

            GsbSwitchWatchEvent(False)

            ' Preset values are applied once and the flag is cleared, so a later click uses
            ' whatever the user has changed.
            If MintInitFlag = 2 Then
                '前画面への遷移時
                txtKikanFrom.Value = MdteKikanFrom
                txtKikanTo.Value = MdteKikanTo
                cmbKeibajo.SelectedValue = MintKeibajo
                cmbRaceShubetsu.SelectedValue = MintRaceShubetsu
                txtRaceMei.Text = MstrRaceMei

                MintInitFlag = 0
            End If

            ' When nothing is selected, 1 is chosen. In both filter functions, 1 lets every record
            ' pass, and in GridSort it means date ascending.
            If cmbKeibajo.SelectedValue Is Nothing Then
                cmbKeibajo.SelectedValue = 1
            End If
            If cmbRaceShubetsu.SelectedValue Is Nothing Then
                cmbRaceShubetsu.SelectedValue = 1
            End If
            If cmbSort.SelectedValue Is Nothing Then
                cmbSort.SelectedValue = 1
            End If

            ' Drops the previous results so that the new search starts from an empty table.
            If MdtData.Rows.Count > 0 Then
                MdtData.Rows.Clear()
                dgvList.DataSource = Nothing

            End If

            ' The grid stays unbound and disabled while the worker writes to MdtData.
            ' bgw_RunWorkerCompleted rebinds it and enables it again.
            dgvList.ScrollBars = ScrollBars.None
            dgvList.Enabled = False
            dgvList.DataSource = Nothing

            Me.Cursor = Cursors.WaitCursor

            ' Combo values are captured here on the UI thread so the worker and its filter
            ' functions read plain fields.
            MIntSelectKeibajoCd = cmbKeibajo.SelectedValue
            MIntSelectRaceShubetsu = cmbRaceShubetsu.SelectedValue

            ' RunWorkerAsync returns at once. When the dialog is shown, ShowDialog blocks until
            ' the completion handler closes it, so the row selection below sees the loaded rows.
            bgw.RunWorkerAsync()

            ' With InitFlag 1 no dialog blocks, so execution continues while the worker is still
            ' running. The completion handler then selects the first row itself.
            If MintInitFlag <> 1 Then
                'frmSBH0010から遷移してきたときは処理中ダイアログを出さない
                'ダイアログ
                MobjFrmWait = New frmWait
                MobjFrmWait.Cancel = False
                MobjFrmWait.BackWorker = bgw
                MobjFrmWait.ShowDialog(Me)

            End If


            If dgvList.Rows.Count > 0 Then
                dgvList.Select()
                dgvList.CurrentCell = dgvList(0, 0)
            End If

        Catch ex As Exception
            GsbError(ex.ToString())

        Finally
            MintInitFlag = 0
            GsbSwitchWatchEvent(True)


        End Try

    End Sub

    Private Sub cmdSentaku_Click(sender As Object, e As EventArgs) Handles cmdSentaku.Click
        Dim strArg() As String
        Dim strNittei As String
        Try
            If GfnIsCheckWatchEvent() Then
                Return
            End If

            If dgvList.Rows.Count = 0 Then
                Exit Sub
            End If

            ' NICHIJI has the form yyyy/MM/dd, so removing the slashes gives, for example,
            ' "20240512". This is then split into "2024" and "0512".
            strNittei = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colNICHIJI").Index).Value.ToString().Replace("/", "")

            Me.Cursor = Cursors.WaitCursor
            ' Seven arguments (indexes 0 to 6): year, month-day, venue code, meeting number, day
            ' number, race number and data kind.
            ReDim strArg(6)
            strArg(0) = strNittei.Substring(0, 4)
            strArg(1) = strNittei.Substring(4, 4)
            strArg(2) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colKEIBAJO_CD").Index).Value.ToString()
            ' The display suffixes are stripped from the padded cells, so " 3回" becomes "3" and "
            ' 8日" becomes "8".
            strArg(3) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colKAISU").Index).Value.ToString().Trim().Replace("回", "")
            strArg(4) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colNISSU").Index).Value.ToString().Trim().Replace("日", "")
            ' Takes the race number from the hidden R_HIDE column, which holds the unconverted
            ' number, rather than from the displayed R column.
            strArg(5) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colR_HIDE").Index).Value.ToString().Trim().Replace("R", "")
            strArg(6) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colDATA_KBN").Index).Value.ToString()
            ' Opens the detail screen through the parent form, which must be a frmUmaMain, or the
            ' cast throws and the error is reported.
            CType(Me.ParentForm, frmUmaMain).GsbOpenForm("SBH0020", strArg, Me)

        Catch ex As Exception
            GsbError(ex.ToString())

        Finally
            ' Restores the cursor whether or not the detail screen opened.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgvList_CellMouseDoubleClick(ByVal sender As Object, ByVal e As  _
            DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseDoubleClick
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If
            ' Only a left-button double-click on a data row opens the race. A RowIndex of -1 is
            ' the header row.
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
            If e.RowIndex = -1 Then Exit Sub
            cmdSentaku.PerformClick()

        Catch ex As Exception
            GsbError(ex.ToString())

        End Try

    End Sub

    '----------
    'worker処理
    '----------
    Private Sub bgw_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgw.DoWork
        Dim dbJvd As AMSDatabase.AMSDatabase
        Dim intRet As Integer
        Dim strData As String
        Dim JVRACE As New JV.JVLink_Stluct.JV_RA_RACE
        Dim JVRACEIDX As New JV.JVData_IndexInf.JV_RA_RACE_INDEX_0

        Dim blnAddFlag As Boolean
        Dim blnFlag As Integer
        Dim intCnt As Integer
        Dim strEl As String

        ' Database object used by GfnDataSelect for the whole read. It is released in Finally.
        dbJvd = New AMSDatabase.AMSDatabase(clsJvnDb)

        ' To date as an eight-digit string, for example 2024/5/12 becomes "20240512", so it can be
        ' compared with a record's Year & MonthDay as plain strings.
        Dim strEndDate As String = txtKikanTo.Value.Year().ToString("0000") & txtKikanTo.Value.Month().ToString("00") & txtKikanTo.Value.Day().ToString("00")

        Try
            strData = ""
            ' Starting index key: the From date plus a venue code. For venue choices outside 2 to
            ' 11 the code is empty, and venue filtering is then left to fnBlnJokenCheck_Keibajo.
            With JVRACEIDX
                .Initialize()
                .Year = txtKikanFrom.Value.Year().ToString("0000")
                .MonthDay = txtKikanFrom.Value.Month().ToString("00") & txtKikanFrom.Value.Day().ToString("00")
                .JyoCD = fnJokenConv_JyoCD(MIntSelectKeibajoCd)
                .SetIndex()
            End With

            blnFlag = 0
            blnAddFlag = True
            intCnt = 0
            strEl = ""

            ' The loop ends only on a record dated after strEndDate, a non-zero return code,
            ' cancellation or an exception. blnFlag is 0 for the first read and 2 for every later
            ' read.
            Do
                'DBオープン
                intRet = mdlUmaCmn.GfnDataSelect(dbJvd, "JV_RA_RACE", 0, JVRACEIDX.stcIndexInfo, 2, blnFlag, strData, bgw)
                Select Case intRet
                    Case 0
                        blnAddFlag = True
                        strEl = ""
                        JVRACE.Initialize()
                        JVRACE.SetData(strData)

                        ' Both sides are fixed-width digits, so string order equals date order.
                        ' The first record past the To date ends the read, and anything after it
                        ' is not examined.
                        If JVRACE.id.Year & JVRACE.id.MonthDay > strEndDate Then
                            Exit Do
                        End If

                        '開催中止でないか？
                        If JVRACE.head.DataKubun = "0" Then
                            ' DataKubun "0" is rejected without other checks. Any other record
                            ' must pass the venue, grade and name checks, each of which can only
                            ' clear blnAddFlag.
                            blnAddFlag = False
                        Else
                            '競馬場条件チェック
                            If fnBlnJokenCheck_Keibajo(JVRACE.id.JyoCD) = False Then

                                blnAddFlag = False
                            End If
                            'グレード条件チェック
                            If fnBlnJokenCheck_Grade(JVRACE.GradeCD) = False Then

                                blnAddFlag = False
                            End If
                            ' An empty name box disables the check. Otherwise the text must occur
                            ' in main title plus subtitle plus bracket text, matched ordinally and
                            ' so case-sensitive.
                            If txtRaceMei.Text <> "" Then
                                strEl = JVRACE.RaceInfo.Hondai & JVRACE.RaceInfo.Fukudai & JVRACE.RaceInfo.Kakko
                                If strEl.IndexOf(txtRaceMei.Text, StringComparison.Ordinal) = -1 Then
                                    blnAddFlag = False
                                End If
                            End If
                        End If
                    ' Any non-zero code ends the read without marking e.Cancel. GfnSetRetryFlag
                    ' receives the code, and bgw_RunWorkerCompleted decides from RetryFlag whether
                    ' to rerun the search.
                    Case Else
                        GfnSetRetryFlag(Me, intRet)
                        Return
                End Select

                If blnAddFlag Then
                    MdtData.Rows.Add()
                    ' The index of the row just added, which is always the last row.
                    intCnt = MdtData.Rows.Count - 1

                    ' The date is stored as yyyy/MM/dd, for example "2024" and "0512" become
                    ' "2024/05/12". cmdSentaku_Click relies on this layout when it splits the
                    ' date.
                    MdtData.Rows(intCnt)("NICHIJI") = JVRACE.id.Year & "/" & JVRACE.id.MonthDay.Insert(2, "/")
                    ' Three-character sort key built by fnstrGetGradeSort from the grade and data
                    ' kind. It is used when the grid is sorted by grade.
                    MdtData.Rows(intCnt)("GRADE_SORT") = fnstrGetGradeSort(JVRACE.GradeCD, JVRACE.head.DataKubun)
                    MdtData.Rows(intCnt)("GRADE_CD") = JVRACE.GradeCD
                    MdtData.Rows(intCnt)("GRADE_MEI") = mdlUmaCmn.GfnChkJapanGrade(JVRACE.id.Year, JVRACE.RaceInfo.TokuNum, JVRACE.GradeCD, JVRACE.RaceInfo.Hondai)

                    MdtData.Rows(intCnt)("KEIBAJO_CD") = JVRACE.id.JyoCD
                    MdtData.Rows(intCnt)("KEIBAJO_MEI") = JV.JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(JVRACE.id.JyoCD)
                    ' A zero meeting number gives an empty cell. Otherwise the number is
                    ' right-aligned to two places with 回, so 3 becomes " 3回".
                    MdtData.Rows(intCnt)("KAISU") = IIf(CDbl(JVRACE.id.Kaiji) = 0, "", AMSBase.Cmn.GfnCDec(JVRACE.id.Kaiji).ToString().PadLeft(2) & "回")
                    MdtData.Rows(intCnt)("NISSU") = IIf(CDbl(JVRACE.id.Nichiji) = 0, "", AMSBase.Cmn.GfnCDec(JVRACE.id.Nichiji).ToString().PadLeft(2) & "日")
                    ' The display column shows the race number after GfnCnvRaceNum. R_HIDE keeps
                    ' the raw number, which cmdSentaku_Click passes on.
                    MdtData.Rows(intCnt)("R") = IIf(AMSBase.Cmn.GfnCDec(JVRACE.id.RaceNum) = 0, "", AMSBase.Cmn.GfnCDec(mdlUmaCmn.GfnCnvRaceNum(JVRACE.id.RaceNum)).ToString().PadLeft(2) & "R")
                    MdtData.Rows(intCnt)("R_HIDE") = IIf(AMSBase.Cmn.GfnCDec(JVRACE.id.RaceNum) = 0, "", AMSBase.Cmn.GfnCDec(JVRACE.id.RaceNum).ToString().PadLeft(2) & "R")
                    MdtData.Rows(intCnt)("RACE_MEI") = mdlUmaCmn.GsbSetRaceName(JVRACE.RaceInfo.Hondai, JVRACE.RaceInfo.Fukudai, JVRACE.RaceInfo.Kakko, JVRACE.RaceInfo.Kubun, JVRACE.RaceInfo.Nkai)
                    ' The distance is right-aligned to four places, so 1600 becomes "1600ｍ" and
                    ' 800 becomes " 800ｍ", which keeps the text column aligned.
                    MdtData.Rows(intCnt)("KYORI") = AMSBase.Cmn.GfnCDec(JVRACE.Kyori).ToString().PadLeft(4) & "ｍ"
                    MdtData.Rows(intCnt)("BABA_CD") = JVRACE.TrackCD
                    MdtData.Rows(intCnt)("BABA_MEI") = JV.JVData_CodeInf.GfnGetRyaku3Name_Track(JVRACE.TrackCD)
                    MdtData.Rows(intCnt)("DATA_KBN") = JVRACE.head.DataKubun
                    MdtData.Rows(intCnt)("JOKEN") = mdlUmaCmn.GfnGetKyosoJoken(JVRACE.head.DataKubun, JVRACE.JyokenInfo.SyubetuCD, JVRACE.JyokenInfo.JyokenCD, JVRACE.JyokenInfo.KigoCD, JVRACE.JyokenInfo.JyuryoCD, JVRACE.JyokenName, JVRACE.id.Year, JVRACE.id.MonthDay)

                End If

                ' Every read after the first uses flag 2.
                blnFlag = 2

                ' Cancellation is checked once per record, after any row for that record has been
                ' added.
                If bgw.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

            Loop
        Catch ex As Exception
            ' On an exception the result is set to 999, cancellation is requested and the error is
            ' reported. Rows added before the failure stay in MdtData.
            e.Result = 999
            bgw.CancelAsync()
            GsbError(ex.ToString())
            Exit Sub
        Finally
            dbJvd = Nothing

        End Try

    End Sub

    '------------------
    'worker完了時の処理
    '------------------
    Private Sub bgw_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgw.RunWorkerCompleted
        Try
            ' RetryFlag is set through GfnSetRetryFlag when a read fails. Each pass closes the
            ' dialog and reruns the search with a click on cmdHyoji.
            Do While RetryFlag
                'リトライ実行
                RetryFlag = False


                'ダイアログを閉じる
                If Not MobjFrmWait Is Nothing Then
                    MobjFrmWait.Close()
                    MobjFrmWait.Dispose()
                    MobjFrmWait = Nothing
                End If


                cmdHyoji.PerformClick()
                ' When the rerun leaves RetryFlag false, this handler returns without binding and
                ' leaves that to the rerun's own completion. Finally still runs.
                If RetryFlag = False Then 'リトライ実行せず
                    Exit Sub
                End If
            Loop
            ' Binds the filled table and restores the scroll bars that cmdHyoji_Click turned off.
            dgvList.DataSource = MdtData
            dgvList.ScrollBars = ScrollBars.None
            dgvList.ScrollBars = ScrollBars.Both


            ' Sorting also resets the cursor and applies the row colors, so it is skipped when
            ' nothing was found.
            If MdtData.Rows.Count <> 0 Then GridSort()

        Catch ex As Exception
            GsbError(ex.ToString())

        Finally
            ' Runs on every exit path, including the retry exit and errors, so the grid is never
            ' left disabled or the wait dialog left open.
            dgvList.Enabled = True
            If dgvList.Rows.Count > 0 Then
                dgvList.Select()
                dgvList.CurrentCell = dgvList(0, 0)
            End If


            'ダイアログを閉じる
            If Not MobjFrmWait Is Nothing Then
                ' Closing the dialog releases ShowDialog in cmdHyoji_Click, which then continues
                ' to its own row selection.
                MobjFrmWait.Close()
                MobjFrmWait.Dispose()
                MobjFrmWait = Nothing
            End If

            Me.Cursor = Cursors.Default
            ' Forces collection of all three generations after each search, and GsbOutputLogMemory
            ' then logs memory under this screen's label.
            GC.Collect(0)
            GC.Collect(1)
            GC.Collect(2)

            GsbOutputLogMemory("frmSBH0010:検索")


        End Try
    End Sub

    Private Sub dgvList_MouseEnter(sender As Object, e As EventArgs) Handles dgvList.MouseEnter
        Try

            ' The link-style cursor is shown only when there are rows to open.
            If dgvList.Rows.Count = 0 Then
                GsbSetLinkCursor(dgvList, False)
            Else
                GsbSetLinkCursor(dgvList, True)
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        End Try
    End Sub


    Private Sub btnSDL0010_Click(sender As Object, e As EventArgs) Handles btnSDL0010.Click
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If
            ' Opens the other screen through the owning form, and only when that owner's Name is
            ' frmUmaMain.
            If Me.Owner.Name = "frmUmaMain" Then
                CType(Me.Owner, frmUmaMain).GsbOpenfrmSDL0010(0)
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        End Try
    End Sub

    '================================================================================
    'sbInit
    '--------------------------------------------------------------------------------
    '機能:  初期化処理
    '引数:  なし 
    '戻値:  なし 
    '================================================================================
    Private Sub sbInit()
        Dim intCnt As Integer
        Try
            ' Only the designer-defined columns are shown, and the race-name and conditions
            ' headers are left-aligned.
            dgvList.AutoGenerateColumns = False

            For intCnt = 0 To dgvList.Columns.Count - 1

                Select Case dgvList.Columns(intCnt).Name

                    Case "colRACE_MEI", "colJOKEN"
                        dgvList.Columns(intCnt).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                End Select
            Next

            'データテーブル追加
            MdtData.Columns.Add("NICHIJI", GetType(String))
            MdtData.Columns.Add("GRADE_SORT", GetType(String))
            MdtData.Columns.Add("GRADE_CD", GetType(String))

            MdtData.Columns.Add("GRADE_MEI", GetType(String))
            MdtData.Columns.Add("KEIBAJO_CD", GetType(String))
            MdtData.Columns.Add("KEIBAJO_MEI", GetType(String))
            MdtData.Columns.Add("KAISU", GetType(String))
            MdtData.Columns.Add("NISSU", GetType(String))
            MdtData.Columns.Add("R", GetType(String))
            MdtData.Columns.Add("R_HIDE", GetType(String))

            MdtData.Columns.Add("RACE_MEI", GetType(String))
            MdtData.Columns.Add("KYORI", GetType(String))
            MdtData.Columns.Add("BABA_CD", GetType(String))
            MdtData.Columns.Add("BABA_MEI", GetType(String))
            MdtData.Columns.Add("JOKEN", GetType(String))
            MdtData.Columns.Add("DATA_KBN", GetType(String))


            'コンボボックス設定
            cmbKeibajo.DataSource = GfnMakeCombo_Kyogijo()
            cmbKeibajo.DisplayMember = "NAME"
            cmbKeibajo.ValueMember = "CODE"

            cmbRaceShubetsu.DataSource = GfnMakeCombo_Grade()
            cmbRaceShubetsu.DisplayMember = "NAME"
            cmbRaceShubetsu.ValueMember = "CODE"

            cmbSort.DataSource = GfnMakeCombo_Sort()
            cmbSort.DisplayMember = "NAME"
            cmbSort.ValueMember = "CODE"

            cmbSort.SelectedValue = SearchSort

            ' Sets the period and default filters. Any error is reported and rethrown, so
            ' frmSBH0010_Load reports it as well.
            sbInitForm()


        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex

        End Try
    End Sub
    '================================================================================
    'sbInitForm
    '--------------------------------------------------------------------------------
    '機能:  初期化処理
    '引数:  なし 
    '戻値:  なし 
    '================================================================================
    Private Sub sbInitForm()

        Dim intNext As Integer = 0
        Dim intBefor As Integer = 0

        Try

            'DayOfWeekで曜日を数値として取得でき、数値は日曜が0で始まり土曜が6
            Select Case Today.DayOfWeek
                ' Each case puts From on the latest Thursday, or today when today is Thursday, and
                ' To on the Wednesday six days later. For a Saturday, From is two days back and To
                ' four days ahead.
                Case 0
                    'Sunday
                    intBefor = -3
                    intNext = 3
                Case 1
                    'Monday
                    intBefor = -4
                    intNext = 2
                Case 2
                    'Tuesday
                    intBefor = -5
                    intNext = 1
                Case 3
                    'Wednesday
                    intBefor = -6
                    intNext = 0

                Case 4
                    'Thursday
                    intBefor = 0
                    intNext = 6
                Case 5
                    'Friday
                    intBefor = -1
                    intNext = 5
                Case 6
                    'Saturday
                    intBefor = -2
                    intNext = 4
            End Select

            ' The period always spans seven days, Thursday through Wednesday.
            txtKikanFrom.Value = System.DateTime.Today.AddDays(intBefor)
            txtKikanTo.Value = System.DateTime.Today.AddDays(intNext)

            ' Restores the default venue and grade-group choices from Keibajo and RaceShubetsu.
            cmbKeibajo.SelectedValue = Keibajo
            cmbRaceShubetsu.SelectedValue = RaceShubetsu

            txtRaceMei.Text = ""


            cmdHyoji.Select()

            ' The data-kind column is hidden but still read by cmdSentaku_Click and
            ' sbSetGridColor.
            dgvList.Columns("colDATA_KBN").Visible = False


        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex

        End Try
    End Sub


    Private Function fnJokenConv_JyoCD(ByVal pVal As Object) As String
        ' Result when the value is outside 2 to 11, which leaves the index key without a venue
        ' code.
        fnJokenConv_JyoCD = ""

        Try

            '開催場所CD 2 - 11 を JyoCDへ
            Select Case pVal
                ' Converts a combo value to a two-digit code one lower, so 5 becomes "04",
                ' matching the code that fnBlnJokenCheck_Keibajo expects for the same choice.
                Case 2 To 11
                    Return (CInt(pVal) - 1).ToString("00")
            End Select


        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex

        End Try
    End Function


    Private Function fnBlnJokenCheck_Keibajo(ByVal pstrKeibajoCd As Object) As Boolean
        Dim blnRet As Boolean = False

        Try

            ' Choice 1 accepts every venue. Choices 2 to 11 accept exactly the code one lower.
            ' Choice 12 accepts codes up to "10", and 13 accepts codes up to "61", both compared
            ' as strings. Any other choice rejects every record.
            Select Case MIntSelectKeibajoCd
                Case 1
                    blnRet = True
                Case 2 '北海道
                    If pstrKeibajoCd = "01" Then
                        blnRet = True
                    End If
                Case 3 '北海道
                    If pstrKeibajoCd = "02" Then
                        blnRet = True
                    End If
                Case 4
                    If pstrKeibajoCd = "03" Then
                        blnRet = True
                    End If
                Case 5
                    If pstrKeibajoCd = "04" Then
                        blnRet = True
                    End If
                Case 6
                    If pstrKeibajoCd = "05" Then
                        blnRet = True
                    End If
                Case 7
                    If pstrKeibajoCd = "06" Then
                        blnRet = True
                    End If
                Case 8
                    If pstrKeibajoCd = "07" Then
                        blnRet = True
                    End If
                Case 9
                    If pstrKeibajoCd = "08" Then
                        blnRet = True
                    End If
                Case 10
                    If pstrKeibajoCd = "09" Then
                        blnRet = True
                    End If
                Case 11
                    If pstrKeibajoCd = "10" Then
                        blnRet = True
                    End If
                Case 12 '地方
                    If pstrKeibajoCd <= "10" Then
                        blnRet = True
                    End If

                Case 13 '海外
                    ' String comparison of two-digit codes: "35" <= "61" passes, while "70" fails.
                    If pstrKeibajoCd <= "61" Then
                        blnRet = True
                    End If

                Case Else
                    blnRet = False
            End Select

            Return blnRet

        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex

        End Try

    End Function

    Private Sub GridSort()
        ' sbInit assigns the DataSource before the ValueMember, so a call arriving in between
        ' falls back to date descending.
        If cmbSort.ValueMember = "" Then
            dgvList.Sort(dgvList.Columns("colNICHIJI"), ListSortDirection.Descending)
            Exit Sub
        End If


        ' Sort codes: 0 and 2 sort by date descending, 1 by date ascending, 3 and 4 by grade key,
        ' 5 and 6 by venue code, and 7 and 8 by race name. Other values leave the order unchanged.
        Select Case cmbSort.SelectedValue

            Case 0 '降順
                dgvList.Sort(dgvList.Columns("colNICHIJI"), ListSortDirection.Descending)

            Case 1 '昇順
                dgvList.Sort(dgvList.Columns("colNICHIJI"), ListSortDirection.Ascending)

            Case 2
                dgvList.Sort(dgvList.Columns("colNICHIJI"), ListSortDirection.Descending)

            Case 3
                dgvList.Sort(dgvList.Columns("colGRADE_SORT"), ListSortDirection.Ascending)

            Case 4
                dgvList.Sort(dgvList.Columns("colGRADE_SORT"), ListSortDirection.Descending)

            Case 5
                dgvList.Sort(dgvList.Columns("colKEIBAJO_CD"), ListSortDirection.Ascending)

            Case 6
                dgvList.Sort(dgvList.Columns("colKEIBAJO_CD"), ListSortDirection.Descending)

            Case 7
                dgvList.Sort(dgvList.Columns("colRACE_MEI"), ListSortDirection.Ascending)

            Case 8
                dgvList.Sort(dgvList.Columns("colRACE_MEI"), ListSortDirection.Descending)

        End Select

        ' After sorting, the cursor returns to the first row, the view scrolls to the top and the
        ' row colors are reapplied.
        If dgvList.Rows.Count > 0 Then
            dgvList.CurrentCell = dgvList(0, 0)
            dgvList.FirstDisplayedScrollingRowIndex = 0

        End If
        sbSetGridColor()


    End Sub

    Private Function fnBlnJokenCheck_Grade(ByVal pstrGrade As Object) As Boolean
        Dim blnRet As Boolean = False
        Try

            ' Choice 1 accepts all grades. Choices 2, 3 and 4 accept widening fixed sets. Choices
            ' 5 and 6 use ranges. Any other choice rejects every record.
            Select Case MIntSelectRaceShubetsu
                Case 1
                    blnRet = True
                Case 2
                    Select Case pstrGrade
                        Case "A", "F"
                            blnRet = True
                    End Select
                Case 3
                    Select Case pstrGrade
                        Case "A", "B", "F", "G"
                            blnRet = True
                    End Select
                Case 4
                    Select Case pstrGrade
                        Case "A", "B", "C", "F", "G", "H"
                            blnRet = True
                    End Select
                Case 5
                    ' The empty branches fall through to blnRet = True, and only Else leaves
                    ' False. With choice 5, "C" passes and "E" fails. With choice 6, "E" also
                    ' passes. A single-space grade always fails.
                    If pstrGrade <= "D" AndAlso pstrGrade <> " " Then
                    ElseIf pstrGrade >= "F" AndAlso pstrGrade <= "H" Then
                    ElseIf pstrGrade = "L" Then
                    Else
                        Exit Select
                    End If
                    blnRet = True
                Case 6
                    If pstrGrade <= "E" AndAlso pstrGrade <> " " Then
                    ElseIf pstrGrade >= "F" AndAlso pstrGrade <= "H" Then
                    ElseIf pstrGrade = "L" Then
                    Else
                        Exit Select
                    End If
                    blnRet = True
                Case Else
                    blnRet = False
            End Select

            Return blnRet

        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex

        End Try

    End Function

    Private Function fnstrGetGradeSort(ByVal pstrGradeCd As String, ByVal pstrDataKbn As String) As String
        Dim strRet As String
        Try

            ' The first two digits give the grade rank: A 10, F 20, B 30, G 40, C 50, H 60, D 70,
            ' L 75, E 80 and any other grade 90.
            Select Case pstrGradeCd

                Case "A"
                    strRet = "10"

                Case "B"
                    strRet = "30"

                Case "C"
                    strRet = "50"

                Case "D"
                    strRet = "70"

                Case "E"
                    strRet = "80"

                Case "F"
                    strRet = "20"

                Case "G"
                    strRet = "40"

                Case "H"
                    strRet = "60"

                Case "L"
                    strRet = "75"

                Case Else
                    strRet = "90"
            End Select


            ' The third digit orders records of the same grade by data kind: "A" gives 1, "B"
            ' gives 2 and any other kind 0. For example, grade B with kind A gives "301".
            Select Case pstrDataKbn
                Case "A" '中間
                    strRet = strRet & "1"
                Case "B"
                    strRet = strRet & "2"
                Case Else
                    strRet = strRet & "0"
            End Select

            Return strRet

        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex
        End Try
    End Function

    Private Sub sbSetGridColor()
        Dim intCnt As Integer

        Try
            ' Rows with data kind "9" are grayed as a whole and skip grade coloring. Other rows
            ' get a default background and a grade-name color from GfnGetGradeColor.
            For intCnt = 0 To dgvList.Rows.Count - 1
                '変更レースか

                If dgvList.Rows(intCnt).Cells("colDATA_KBN").Value = "9" Then
                    dgvList.Rows(intCnt).DefaultCellStyle.ForeColor = Color.Gray
                    Continue For
                End If

                dgvList.Rows(intCnt).DefaultCellStyle.BackColor = System.Drawing.Color.Empty
                dgvList.Rows(intCnt).Cells("colGRADE_MEI").Style.ForeColor = GfnGetGradeColor(CStr(dgvList.Rows(intCnt).Cells("colGRADE_CD").Value), False)

            Next

        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex
        End Try
    End Sub

#Region "オーバーライドメソッド"
    '================================================================================
    'GfnReloadMain
    '--------------------------------------------------------------------------------
    '機能:  再表示処理
    '引数:  
    '戻値:  なし
    '================================================================================
    Public Overrides Function GfnReloadMain() As Boolean


        Try

            ' Reloads by rerunning the search with the current filter controls, then clears
            ' ReloadFlag. It returns True unless an error is rethrown.
            cmdHyoji.PerformClick()

            If ReloadFlag = True Then 'リロード中
                ReloadFlag = False

            End If
            Return True

        Catch ex As Exception
            GsbError(ex.ToString())
            Throw ex
        End Try
    End Function


#End Region

End Class
