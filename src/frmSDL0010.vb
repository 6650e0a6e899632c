' Shows one year's race meetings as twelve month calendars, plus a grid of the meetings held on
' the selected day, and opens other screens from that selection. Loading runs on the background
' worker. GetSchdule validates the year and starts bgw, bgw_DoWork reads the year's race records
' into MdicSchedule and the meeting-day arrays, and bgw_RunWorkerCompleted pushes these onto the
' calendars and fills MdtData for the current day. All twelve calendars are kept on the same
' current day, so any one of them, usually mclnMonth01, is read as the selection. Calendar day
' events rebuild the grid from MdicSchedule without touching the database.
Imports AMSControl
Imports UmaJVData
Public Class frmSDL0010
    ''' <summary>
    ''' Cleared from 1 to 0 at the end of every GetSchdule call, whether or not the load succeeded,
    ''' and exposed through InitFlag.
    ''' </summary>
    Private MintInitFlag As Integer = 0
    ''' <summary>
    ''' The twelve month calendars in month order, index 0 for January to 11 for December. YearMonth
    ''' setup uses index+1 and the focus step uses Month-1, so the order set in Load must be kept.
    ''' </summary>
    Private ctrlMonthClandar() As ucMonthCalendar
    ''' <summary>
    ''' Maps a meeting day (a midnight DateTime) to course code to one list row. bgw_DoWork fills
    ''' it; the completion and day-change handlers read it on the UI thread and copy its rows into
    ''' MdtData rather than binding them directly.
    ''' </summary>
    Private MdicSchedule As Dictionary(Of DateTime, Dictionary(Of String, DataRow))
    ''' <summary>
    ''' Table bound to dgvList, holding only the selected day's rows. sbInit adds its seven columns;
    ''' the index-based copy loops and the clone made in bgw_DoWork rely on their order.
    ''' </summary>
    Private MdtData As New System.Data.DataTable
    Private MintKaisaiCnt As Integer
    ''' <summary>
    ''' Meeting days in the order they were first read, parallel to MstrYoubiCD. The same index
    ''' gives a day and its day code, because both lists grow together only when a new day appears.
    ''' </summary>
    Private MdtmKaisai() As DateTime
    Private MstrYoubiCD() As String
    ''' <summary>
    ''' Modal wait dialog shown by GetSchdule. The completion handler closes and disposes it, which
    ''' is what lets GetSchdule continue past ShowDialog.
    ''' </summary>
    Private MobjFrmWait As frmWait
    Private MintRetryCnt As Integer = 0

    Public Sub New()
        InitializeComponent()
        ' DoWork is hooked here rather than by Handles, so this is the only place the worker's
        ' read routine is attached; RunWorkerCompleted is attached by Handles.
        AddHandler bgw.DoWork, AddressOf bgw_DoWork
    End Sub

    Property InitFlag() As Integer
        Get
            Return MintInitFlag
        End Get
        Set(value As Integer)
            MintInitFlag = value
        End Set
    End Property
    ''' <summary>
    ''' Builds the calendar array and the table schema once. The first data load waits for Shown, so
    ''' the form is visible before the wait dialog appears.
    ''' </summary>
    Private Sub frmSDL0010_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            MdicSchedule = New Dictionary(Of DateTime, Dictionary(Of String, DataRow))

            ctrlMonthClandar = {mclnMonth01, _
                                mclnMonth02, _
                                mclnMonth03, _
                                mclnMonth04, _
                                mclnMonth05, _
                                mclnMonth06, _
                                mclnMonth07, _
                                mclnMonth08, _
                                mclnMonth09, _
                                mclnMonth10, _
                                mclnMonth11, _
                                mclnMonth12}
            'カレンダー
            sbInit()

        Catch ex As Exception
            GsbError(ex.ToString)

        End Try


    End Sub
    Private Timer1 As New Timer

    ''' <summary>
    ''' Steps the grid one row down on each tick and presses cmdSentaku for that row, stopping the
    ''' timer once the last row is current. With an empty grid it does nothing and keeps running.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
        '手動実行時のテスト用処理

        If dgvList.Rows.Count > 0 Then

            If dgvList.CurrentRow.Index < dgvList.Rows.Count - 1 Then
                dgvList.CurrentCell = dgvList(0, dgvList.CurrentRow.Index + 1)
                cmdSentaku.PerformClick()
            Else
                Timer1.Stop()
            End If

        End If

    End Sub


    Private Sub frmSDL0010_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try

            GetSchdule()

        Catch ex As Exception
            GsbError(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Arrow keys move the shared current day: Up and Down by a week, Left and Right by a day. The
    ''' start day is read from calendar 0 because every calendar holds the same NowDays.
    ''' </summary>
    Private Sub frmSDL0010_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Dim BlnKeyCheck As Boolean = False
            Dim dtmBuf As Date = ctrlMonthClandar(0).NowDays
            Select Case e.KeyCode
                Case Keys.Up
                    dtmBuf = DateAdd(DateInterval.Day, -7, dtmBuf)
                    BlnKeyCheck = True

                Case Keys.Down
                    dtmBuf = DateAdd(DateInterval.Day, 7, dtmBuf)
                    BlnKeyCheck = True

                Case Keys.Left
                    dtmBuf = DateAdd(DateInterval.Day, -1, dtmBuf)
                    BlnKeyCheck = True

                Case Keys.Right
                    dtmBuf = DateAdd(DateInterval.Day, 1, dtmBuf)
                    BlnKeyCheck = True


                Case Else

            End Select

            If BlnKeyCheck Then
                ' Moves that leave the shown year are dropped; for example, Left on January 1
                ' yields the previous year's last day and nothing changes. The key is still marked
                ' handled below. This handler itself does not rebuild the grid.
                If dtmBuf.Year = Convert.ToInt16(nudKaisaiYear.Text) Then
                    For i As Integer = 0 To ctrlMonthClandar.Count - 1
                        ctrlMonthClandar(i).NowDays = dtmBuf
                        ctrlMonthClandar(i).Refresh()
                    Next
                End If

                e.Handled = True
            End If

        Catch ex As Exception
            GsbError(ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Only resets the year box to the current year. The calendars and grid keep showing the last
    ''' loaded year until cmdHyoji is clicked.
    ''' </summary>
    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click
        Try
            sbInitForm()

        Catch ex As Exception
            GsbError(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads for the year in nudKaisaiYear. Errors are logged and then rethrown to the caller of
    ''' the handler.
    ''' </summary>
    Private Sub cmdHyoji_Click(sender As Object, e As EventArgs) Handles cmdHyoji.Click
        Try
            GetSchdule()

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex

        End Try
    End Sub
    ''' <summary>
    ''' A left double-click on a data row acts like cmdSentaku. Other buttons, header clicks
    ''' (RowIndex -1) and a grid with no current row are ignored.
    ''' </summary>
    Private Sub dgvList_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseDoubleClick
        Try

            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            If dgvList.CurrentRow Is Nothing Then
                Exit Sub
            End If

            If e.RowIndex = -1 Then
                'ヘッダクリック時は、なにもしない
                Exit Sub
            End If
            If dgvList.CurrentRow.Index < 0 Then Exit Sub

            cmdSentaku.PerformClick()
        Catch ex As Exception
            GsbError(ex.ToString)

        End Try
    End Sub

    '----------
    'worker処理
    '----------
    ''' <summary>
    ''' Reads the chosen year's races (JV_RA_RACE index 0, by year) and fills the meeting days with
    ''' their day codes, and one list row per day and course whose 重賞案内 names that meeting's
    ''' graded races. A meeting stays data kind 9 (grey) only when all its races are 9.
    ''' </summary>
    Private Sub bgw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim dbJvd As New AMSDatabase.AMSDatabase(clsJvnDb)
        Dim JVRACE As New JVLink_Stluct.JV_RA_RACE
        Dim JVRACEIDX As New JVData_IndexInf.JV_RA_RACE_INDEX_0
        ' Clone copies only the MdtData schema, so rows built here live outside MdtData and are
        ' later copied into it column by column; the column order must therefore match.
        Dim dtWork As DataTable = MdtData.Clone()
        Dim lstKaisai As New List(Of DateTime)
        Dim lstYoubiCD As New List(Of String)
        Dim drRow As DataRow = Nothing
        Dim intRet As Integer
        ' The first read looks up the year key exactly. After a hit, the mode switches to NEXT so
        ' the loop walks forward through the matching records.
        Dim intMode As Integer = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL
        Dim strData As String = ""
        Dim strGrade As String

        Try
            ' Clearing here means a failed or cancelled run leaves an empty or partial schedule
            ' rather than the previous year's.
            MdicSchedule.Clear()

            JVRACEIDX.Initialize()
            JVRACEIDX.Year = nudKaisaiYear.Text
            JVRACEIDX.SetIndex()

            Do
                intRet = mdlUmaCmn.GfnDataSelect(dbJvd, "JV_RA_RACE", 0, JVRACEIDX.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQUAL, intMode, strData, bgw)
                ' Running out of keys or data is the normal end of the loop, even on the first
                ' read, which leaves zero meeting days.
                If intRet = AmsDb.AmsDb.DB_KEY_NOTHING OrElse intRet = AmsDb.AmsDb.DB_DATA_NOTHING Then Exit Do '読込終了（データなし）
                If intRet <> 0 Then
                    ' Any other non-zero status is handed to GfnSetRetryFlag, and the run stops
                    ' before the day arrays are assigned. bgw_RunWorkerCompleted inspects
                    ' RetryFlag to decide whether to reload.
                    GfnSetRetryFlag(Me, intRet)
                    Return
                End If
                intMode = AmsDb.AmsDb.READMODE.NEXT

                JVRACE.Initialize()
                JVRACE.SetData(strData)

                '削除データは除く
                If JVRACE.head.DataKubun <> "0" Then
                    ' Built from the year plus the first and last two characters of MonthDay; for
                    ' example, MonthDay "0415" gives month 4, day 15. The result has no time part,
                    ' which the day lookups elsewhere rely on.
                    Dim dtmDay As New DateTime(CInt(JVRACE.id.Year), CInt(JVRACE.id.MonthDay.Substring(0, 2)), CInt(JVRACE.id.MonthDay.Substring(2, 2)))
                    ' Only a day's first record adds it, so each day appears once in the day
                    ' lists, and its day code comes from that first record.
                    If MdicSchedule.ContainsKey(dtmDay) = False Then
                        MdicSchedule.Add(dtmDay, New Dictionary(Of String, DataRow))
                        lstKaisai.Add(dtmDay)
                        lstYoubiCD.Add(JVRACE.RaceInfo.YoubiCD)
                    End If

                    '開催（日・競馬場）ごとに１行
                    If MdicSchedule(dtmDay).TryGetValue(JVRACE.id.JyoCD, drRow) = False Then
                        ' The first record for a day and course creates its row. Later records for
                        ' that pair reuse the same row through drRow.
                        drRow = dtWork.NewRow
                        drRow("NICHIJI") = dtmDay.ToString("yyyy/MM/dd")
                        drRow("KEIBAJO_CD") = JVRACE.id.JyoCD
                        drRow("KEIBAJO_MEI") = JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(JVRACE.id.JyoCD)
                        drRow("KAISU") = JVRACE.id.Kaiji
                        drRow("NISSU") = JVRACE.id.Nichiji
                        drRow("RACE_MEI") = ""
                        drRow("DATA_KBN") = JVRACE.head.DataKubun
                        MdicSchedule(dtmDay).Add(JVRACE.id.JyoCD, drRow)
                    End If
                    ' Worked example: records of kinds 9, 7, 9 for one meeting set the row to 9,
                    ' then 7, and the final 9 leaves 7.
                    If JVRACE.head.DataKubun <> "9" Then drRow("DATA_KBN") = JVRACE.head.DataKubun

                    '重賞案内（G1～G3、グレードなし重賞、J・G1～J・G3）
                    If {"A", "B", "C", "D", "F", "G", "H"}.Contains(JVRACE.GradeCD) Then
                        ' Each graded name is appended after a 、 separator, with the grade label
                        ' in parentheses when GfnChkJapanGrade returns one. Names A (label G1) and
                        ' B (no label) give A(G1)、B.
                        strGrade = GfnChkJapanGrade(JVRACE.id.Year, JVRACE.RaceInfo.TokuNum, JVRACE.GradeCD, JVRACE.RaceInfo.Hondai)
                        drRow("RACE_MEI") = drRow("RACE_MEI").ToString & IIf(drRow("RACE_MEI").ToString = "", "", "、") & _
                                            JVRACE.RaceInfo.Hondai.Trim & IIf(strGrade = "", "", "(" & strGrade & ")")
                    End If
                End If

                ' Cancellation is checked once per record, after that record has been merged, and
                ' returns without assigning the day arrays.
                If bgw.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If
            Loop

            ' The results reach the UI only through these fields, which are assigned only when the
            ' loop ends normally.
            MintKaisaiCnt = lstKaisai.Count
            MdtmKaisai = lstKaisai.ToArray
            MstrYoubiCD = lstYoubiCD.ToArray

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            dbJvd = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread while GetSchdule is inside ShowDialog. Its Finally closes the wait
    ''' dialog, which returns control to GetSchdule to colour the rows.
    ''' </summary>
    Private Sub bgw_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgw.RunWorkerCompleted

        Try

            ' A retry closes the wait dialog and calls GetSchdule again, repeating while the flag
            ' comes back set. Once it is clear, this call exits and leaves the display to the
            ' nested run's completion; Finally below still runs.
            Do While RetryFlag = True
                RetryFlag = False
                If MobjFrmWait IsNot Nothing Then
                    MobjFrmWait.Close()
                    MobjFrmWait.Dispose()
                    MobjFrmWait = Nothing
                End If
                GetSchdule()
                If RetryFlag = False Then
                    Exit Sub
                End If
            Loop

            Dim drDetail As DataRow
            Dim drBuf As DataRow

            Dim intcnt As Integer
            Dim dtmNowDays As Date

            ' The shown day is today when the chosen year is the current one, otherwise January 1
            ' of that year. Either way it is built without a time part, so it can match
            ' MdicSchedule keys.
            If System.Convert.ToInt16(nudKaisaiYear.Text) = Date.Today.Year Then 'セット年が当年なら、当年の本日
                dtmNowDays = New DateTime(System.Convert.ToInt16(nudKaisaiYear.Text), Date.Today.Month, Date.Today.Day)
            Else
                dtmNowDays = New DateTime(System.Convert.ToInt16(nudKaisaiYear.Text), 1, 1)
            End If

            'カレンダー
            For intcnt = 0 To ctrlMonthClandar.Count - 1

                ' Index 0 gets month "01" and index 11 gets "12", appended to the year text.
                ' Calendars not yet visible are shown with the link cursor on the first load.
                ctrlMonthClandar(intcnt).YearMonth = nudKaisaiYear.Text & (intcnt + 1).ToString("00")

                If ctrlMonthClandar(intcnt).Visible = False Then
                    ctrlMonthClandar(intcnt).Visible = True
                    GsbSetLinkCursor(ctrlMonthClandar(intcnt), True)
                    ctrlMonthClandar(intcnt).Refresh()
                End If
            Next

            ' Every calendar receives the same full-year day and day-code arrays and the same
            ' current day.
            For intcnt = 0 To ctrlMonthClandar.Count - 1
                ctrlMonthClandar(intcnt).SetYoubiCD = MstrYoubiCD
                ctrlMonthClandar(intcnt).SetDays = MdtmKaisai
                ctrlMonthClandar(intcnt).NowDays = dtmNowDays
                ctrlMonthClandar(intcnt).Refresh()
            Next
            '一時退避用のデータ

            MdtData.Rows.Clear()
            ' Copies the current day's rows into MdtData, value by value by column index. A day
            ' with no meetings leaves the grid empty.
            If MdicSchedule.ContainsKey(dtmNowDays) Then
                '検索した日付がある場合

                Dim dicDayData As Dictionary(Of String, DataRow) = MdicSchedule(dtmNowDays)
                Dim StrKey As String
                For Each StrKey In dicDayData.Keys
                    drDetail = MdtData.NewRow

                    drBuf = dicDayData(StrKey)
                    For idx As Integer = 0 To MdtData.Columns.Count - 1

                        drDetail.Item(idx) = drBuf.Item(idx)

                    Next
                    MdtData.Rows.Add(drDetail)

                Next

            End If

            dgvList.DataSource = MdtData
            ' Switching ScrollBars off and back to vertical after rebinding makes the grid set up
            ' its scroll bar again for the new rows.
            dgvList.ScrollBars = ScrollBars.None
            dgvList.ScrollBars = ScrollBars.Vertical


            Dim udtWF_INFO As New JVLink_Stluct.JV_WF_INFO
            ' The WIN5 button is shown only when GfnSelectJV_WF_INFO returns True for the current
            ' day, passed as year and MMdd strings.
            If clsMasterCom.GfnSelectJV_WF_INFO(dtmNowDays.Year.ToString, dtmNowDays.Month.ToString("00") & dtmNowDays.Day.ToString("00"), udtWF_INFO, Me) = True Then
                btnWIN5.Visible = True
            Else
                btnWIN5.Visible = False
            End If
            ' Month 1 to 12 maps to calendar index 0 to 11, so focus lands on the calendar holding
            ' the current day.
            ctrlMonthClandar(dtmNowDays.Month - 1).Select()

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            ' Runs on every path, including the early exit after a retry. The grid and cmdHyoji
            ' are therefore re-enabled and the wait dialog closed even when filling failed.
            dgvList.Enabled = True
            If dgvList.Rows.Count > 0 Then
                dgvList.CurrentCell = dgvList(0, 0)
            End If

            If MobjFrmWait IsNot Nothing Then
                MobjFrmWait.Close()
                MobjFrmWait.Dispose()
                MobjFrmWait = Nothing
            End If

            Me.Cursor = System.Windows.Forms.Cursors.Default
            cmdHyoji.Enabled = True

            '不要メモリ開放
            System.GC.Collect(0)
            System.GC.Collect(1)
            System.GC.Collect(2)

            GsbOutputLogMemory("frmSDL0010:検索")

        End Try


    End Sub

    ''' <summary>
    ''' Shows the link cursor over the grid only while it has rows.
    ''' </summary>
    Private Sub dgvList_MouseEnter(sender As Object, e As EventArgs) Handles dgvList.MouseEnter
        Try
            If dgvList.Rows.Count = 0 Then
                GsbSetLinkCursor(dgvList, False)
                Exit Sub
            Else
                GsbSetLinkCursor(dgvList, True)
            End If
        Catch ex As Exception
            GsbError(ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Shared by all twelve calendars. The sender's NextDays becomes every calendar's NowDays, and
    ''' the grid is rebuilt for that day from MdicSchedule without a database read. Rows of kind 9
    ''' are greyed as in GetSchdule.
    ''' </summary>
    Private Sub mclnMonth_ucMonthCalendar_DayChange(sender As Object, e As EventArgs) Handles _
mclnMonth12.ucMonthCalendar_DayChange, _
mclnMonth11.ucMonthCalendar_DayChange, _
mclnMonth10.ucMonthCalendar_DayChange, _
mclnMonth09.ucMonthCalendar_DayChange, _
mclnMonth08.ucMonthCalendar_DayChange, _
mclnMonth07.ucMonthCalendar_DayChange, _
mclnMonth06.ucMonthCalendar_DayChange, _
mclnMonth05.ucMonthCalendar_DayChange, _
mclnMonth04.ucMonthCalendar_DayChange, _
mclnMonth03.ucMonthCalendar_DayChange, _
mclnMonth02.ucMonthCalendar_DayChange, _
mclnMonth01.ucMonthCalendar_DayChange

        Try

            Dim drDetail As DataRow = MdtData.NewRow
            Dim drWork As DataRow = MdtData.NewRow

            Dim udtWF_INFO As New JVLink_Stluct.JV_WF_INFO

            If GfnIsCheckWatchEvent() = True Then Exit Sub
            Dim UC As ucMonthCalendar = sender
            Dim dtmNowDays As Date = UC.NextDays
            Dim intCount As Integer
            For intCount = 0 To ctrlMonthClandar.Count - 1
                ctrlMonthClandar(intCount).NowDays = dtmNowDays
            Next
            ' The table is cleared and unbound only when it holds rows; it is rebound after
            ' refilling below.
            If MdtData.Rows.Count > 0 Then
                MdtData.Rows.Clear()
                dgvList.DataSource = Nothing
            End If

            ' The key matches only when NextDays has no time part, like the midnight keys built in
            ' bgw_DoWork.
            If MdicSchedule.ContainsKey(dtmNowDays) Then
                '検索した日付がある場合
                Dim dicDayData As Dictionary(Of String, DataRow) = MdicSchedule(dtmNowDays)

                Dim StrKey As String
                For Each StrKey In dicDayData.Keys
                    drDetail = MdtData.NewRow

                    drWork = dicDayData(StrKey)
                    For idx As Integer = 0 To MdtData.Columns.Count - 1

                        drDetail.Item(idx) = drWork.Item(idx)

                    Next
                    MdtData.Rows.Add(drDetail)
                Next

            End If

            dgvList.DataSource = MdtData
            dgvList.ScrollBars = ScrollBars.None
            dgvList.ScrollBars = ScrollBars.Vertical

            For intIno As Integer = 0 To dgvList.Rows.Count - 1

                If dgvList.Rows.Item(intIno).Cells("colDATA_KBN").Value.ToString = "9" Then '削除データ

                    dgvList.Rows.Item(intIno).Cells("colNICHIJI").Style.ForeColor = Color.Gray
                    dgvList.Rows.Item(intIno).Cells("colKEIBAJO_MEI").Style.ForeColor = Color.Gray
                    dgvList.Rows.Item(intIno).Cells("colRACE_MEI").Style.ForeColor = Color.Gray

                Else

                    dgvList.Rows.Item(intIno).Cells("colNICHIJI").Style.ForeColor = Color.Black
                    dgvList.Rows.Item(intIno).Cells("colKEIBAJO_MEI").Style.ForeColor = Color.Black
                    dgvList.Rows.Item(intIno).Cells("colRACE_MEI").Style.ForeColor = Color.Black

                End If
            Next

            If clsMasterCom.GfnSelectJV_WF_INFO(dtmNowDays.Year.ToString, dtmNowDays.Month.ToString("00") & dtmNowDays.Day.ToString("00"), udtWF_INFO, Me) = True Then
                btnWIN5.Visible = True
            Else
                btnWIN5.Visible = False
            End If

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Entering a day refreshes the grid exactly as a day change does. DayChange repeats the
    ''' watch-event check itself.
    ''' </summary>
    Private Sub mclnMonth_ucMonthCalendar_DayEnter(sender As Object, e As EventArgs) Handles _
mclnMonth12.ucMonthCalendar_DayEnter, _
mclnMonth11.ucMonthCalendar_DayEnter, _
mclnMonth10.ucMonthCalendar_DayEnter, _
mclnMonth09.ucMonthCalendar_DayEnter, _
mclnMonth08.ucMonthCalendar_DayEnter, _
mclnMonth07.ucMonthCalendar_DayEnter, _
mclnMonth06.ucMonthCalendar_DayEnter, _
mclnMonth05.ucMonthCalendar_DayEnter, _
mclnMonth04.ucMonthCalendar_DayEnter, _
mclnMonth03.ucMonthCalendar_DayEnter, _
mclnMonth02.ucMonthCalendar_DayEnter, _
mclnMonth01.ucMonthCalendar_DayEnter

        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub

            mclnMonth_ucMonthCalendar_DayChange(sender, e)

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Leaving a day also runs the day-change refresh for the sender's NextDays.
    ''' </summary>
    Private Sub mclnMonth_ucMonthCalendar_DayLeave(sender As Object, e As EventArgs) Handles _
mclnMonth12.ucMonthCalendar_DayLeave, _
mclnMonth11.ucMonthCalendar_DayLeave, _
mclnMonth10.ucMonthCalendar_DayLeave, _
mclnMonth09.ucMonthCalendar_DayLeave, _
mclnMonth08.ucMonthCalendar_DayLeave, _
mclnMonth07.ucMonthCalendar_DayLeave, _
mclnMonth06.ucMonthCalendar_DayLeave, _
mclnMonth05.ucMonthCalendar_DayLeave, _
mclnMonth04.ucMonthCalendar_DayLeave, _
mclnMonth03.ucMonthCalendar_DayLeave, _
mclnMonth02.ucMonthCalendar_DayLeave, _
mclnMonth01.ucMonthCalendar_DayLeave

        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub
            mclnMonth_ucMonthCalendar_DayChange(sender, e)
        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub
    Private Sub mclnMonth_ucMonthCalendar_DayDoubleClick(sender As Object, e As EventArgs) Handles _
mclnMonth12.ucMonthCalendar_DayDoubleClick, _
mclnMonth11.ucMonthCalendar_DayDoubleClick, _
mclnMonth10.ucMonthCalendar_DayDoubleClick, _
mclnMonth09.ucMonthCalendar_DayDoubleClick, _
mclnMonth08.ucMonthCalendar_DayDoubleClick, _
mclnMonth07.ucMonthCalendar_DayDoubleClick, _
mclnMonth06.ucMonthCalendar_DayDoubleClick, _
mclnMonth05.ucMonthCalendar_DayDoubleClick, _
mclnMonth04.ucMonthCalendar_DayDoubleClick, _
mclnMonth03.ucMonthCalendar_DayDoubleClick, _
mclnMonth02.ucMonthCalendar_DayDoubleClick, _
mclnMonth01.ucMonthCalendar_DayDoubleClick

        '日付選択ボタンと同じ
        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub
            cmdDateSentaku.PerformClick()

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmWNF0020 for the shared current day. Depending on its SendForm result, it asks the
    ''' parent frmUmaMain to open a jump-list target: 1 passes the race id only, 2 also passes
    ''' KettoNum, and any other value does nothing.
    ''' </summary>
    Private Sub btnWIN5_Click(sender As Object, e As EventArgs) Handles btnWIN5.Click

        Try
            Using frmBuf As New frmWNF0020
                Dim DayBuf As DateTime = mclnMonth01.NowDays

                If GfnIsCheckWatchEvent() = True Then Exit Sub
                frmBuf.Year = DayBuf.ToString("yyyy")
                frmBuf.MonthDay = DayBuf.ToString("MMdd")
                ' The date is assigned to NowYoubiCD, and the property is read back on the next
                ' line as the day code handed to frmWNF0020.
                mclnMonth01.NowYoubiCD = DayBuf

                frmBuf.YoubiCD = mclnMonth01.NowYoubiCD
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor 'カーソルをビジー状態にする

                ' The dialog is shown only when GfnShowForm returns True. The early Exit Sub above
                ' still disposes frmBuf through Using, and Finally restores the cursor.
                If frmBuf.GfnShowForm = True Then
                    frmBuf.ShowDialog(Me)
                    If frmBuf.SendForm = 1 Then
                        CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(0, "", Me, frmBuf.Datakbn, frmBuf.RACE_ID)
                    ElseIf frmBuf.SendForm = 2 Then
                        CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(1, frmBuf.KettoNum, Me, frmBuf.Datakbn, frmBuf.RACE_ID)

                    Else
                    End If
                End If

            End Using

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub btnSBH0010_Click(sender As Object, e As EventArgs) Handles btnSBH0010.Click

        Try

            If GfnIsCheckWatchEvent() = True Then Exit Sub

            ' The request is forwarded only when the owner form is named frmUmaMain; any other
            ' owner makes the button do nothing.
            If Me.Owner.Name = "frmUmaMain" Then
                CType(Me.Owner, frmUmaMain).GsbOpenfrmSBH0010(0)
            Else
            End If
        Catch ex As Exception
            GsbError(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Asks the owner frmUmaMain to run GsbOpenSelectfrmSBH0010 for the selected grid row's day and
    ''' course. Also reached by double-click and by the test timer.
    ''' </summary>
    Private Sub cmdSentaku_Click(sender As Object, e As EventArgs) Handles cmdSentaku.Click
        Try


            If GfnIsCheckWatchEvent() = True Then Exit Sub

            If dgvList.CurrentRow Is Nothing Then Exit Sub
            If dgvList.CurrentRow.Index < 0 Then Exit Sub

            If Me.Owner.Name = "frmUmaMain" Then
                ' NICHIJI was written as yyyy/MM/dd in bgw_DoWork, so parsing it gives back the
                ' meeting day. The same day is passed as both start and end.
                Dim strNichiji As String = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colNICHIJI").Index).Value
                Dim dtmNichiji As DateTime = DateTime.Parse(strNichiji)

                Dim strKeibajo_CD As String = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("colKEIBAJO_CD").Index).Value
                Dim intKeibajo_CD As Integer

                ' The course code is passed plus one, with 1 as the fallback: "05" gives 6, while
                ' an empty, non-numeric or zero code gives 1.
                If Integer.TryParse(strKeibajo_CD, intKeibajo_CD) AndAlso intKeibajo_CD > 0 Then
                    intKeibajo_CD += 1
                Else
                    intKeibajo_CD = 1
                End If

                CType(Me.Owner, frmUmaMain).GsbOpenSelectfrmSBH0010(2, dtmNichiji, dtmNichiji, 1, intKeibajo_CD, "")

            Else
            End If

        Catch ex As Exception
            GsbError(ex.ToString)

        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A meeting day is opened on its own. Any other day goes through GfnGetKikansbInitForm for a
    ''' start and end day, and nothing opens if that returns False.
    ''' </summary>
    Private Sub cmdDateSentaku_Click(sender As Object, e As EventArgs) Handles cmdDateSentaku.Click

        Try

            If GfnIsCheckWatchEvent() = True Then Exit Sub
            Dim BufSTDay As Date
            Dim BufEDDay As Date

            ' mclnMonth01 stands for all calendars, since they share NowDays. MdicSchedule keys
            ' have no time part, so the lookup below needs NowDays without one too.
            Dim BufDay As Date = mclnMonth01.NowDays


            If Me.Owner.Name = "frmUmaMain" Then
                If MdicSchedule.ContainsKey(BufDay) Then
                    CType(Me.Owner, frmUmaMain).GsbOpenSelectfrmSBH0010(2, BufDay, BufDay, 1, 1, "")

                Else
                    If GfnGetKikansbInitForm(BufDay, BufSTDay, BufEDDay) Then
                        CType(Me.Owner, frmUmaMain).GsbOpenSelectfrmSBH0010(2, BufSTDay, BufEDDay, 1, 1, "")
                    End If

                End If
            End If
        Catch ex As Exception
            GsbError(ex.ToString)

        End Try

    End Sub
    Private Sub sbInit()
        Try


            ' With auto-generation off, binding MdtData adds no columns. The grid's predefined
            ' columns, such as colDATA_KBN and colKEIBAJO_CD, are what the other handlers read.
            dgvList.AutoGenerateColumns = False

            '左寄せする
            For intColcnt As Integer = 0 To dgvList.Columns.Count - 1

                ' Headers of colRACE_MEI and colJOKEN are left-aligned; names not present in the
                ' grid are never matched.
                Select Case dgvList.Columns(intColcnt).Name
                    Case "colRACE_MEI", "colJOKEN"
                        dgvList.Columns(intColcnt).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
            Next
            ' The column order here fixes the index used by every row copy between the cloned work
            ' table and MdtData.
            MdtData.Columns.Add("NICHIJI", GetType(String))
            MdtData.Columns.Add("KEIBAJO_CD", GetType(String))
            MdtData.Columns.Add("KEIBAJO_MEI", GetType(String))
            MdtData.Columns.Add("KAISU", GetType(String))
            MdtData.Columns.Add("NISSU", GetType(String))
            MdtData.Columns.Add("RACE_MEI", GetType(String))
            MdtData.Columns.Add("DATA_KBN", GetType(String))

            sbInitForm()

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try

    End Sub
    Private Sub sbInitForm()
        Try


            nudKaisaiYear.Text = DateTime.Today.Year
        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Validates the year, then loads it on bgw behind a modal wait dialog and, once the dialog
    ''' closes, colours the rows. Exits at once if GfnIsCheckWatchEvent returns True.
    ''' </summary>
    Private Sub GetSchdule()
        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub

            ' The watch-event switch is turned off for the whole load and back on in Finally.
            ' Finally also runs after the validation exit and the Exit Sub below.
            GsbSwitchWatchEvent(False)

            ' The year must be four characters, at least 2000, and form a valid date with /01/01.
            ' Otherwise focus returns to the year box and nothing is loaded.
            If nudKaisaiYear.Text.Length <> 4 OrElse _
                CInt(nudKaisaiYear.Text) < 2000 OrElse _
                IsDate(nudKaisaiYear.Text & "/01/01") = False Then
                nudKaisaiYear.Select()
                Exit Sub
            End If


            ' Previous results are reset only when the table held rows. Otherwise the day arrays
            ' keep their old values until the worker replaces them.
            If MdtData.Rows.Count > 0 Then
                MintKaisaiCnt = 0
                MdtmKaisai = Nothing
                MstrYoubiCD = Nothing
                MdtData.Rows.Clear()
                dgvList.DataSource = Nothing
            End If

            dgvList.ScrollBars = ScrollBars.None
            dgvList.Enabled = False
            dgvList.DataSource = Nothing

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor 'カーソルをビジー状態にする
            ' The worker starts before the wait dialog exists. Its completion is delivered through
            ' the UI message loop, which only runs once ShowDialog starts, so MobjFrmWait is set
            ' by then.
            bgw.RunWorkerAsync()
            MobjFrmWait = New frmWait()
            MobjFrmWait.Size = New Size(MobjFrmWait.Size.Width, 90)
            MobjFrmWait.Cancel = False 'キャンセルの可不可
            MobjFrmWait.CancelBtn = False 'キャンセルボタン有（True)無し(False)
            MobjFrmWait.BackWorker = bgw
            ' Blocks until the completion handler closes the dialog, so the rows below are the
            ' freshly bound ones.
            MobjFrmWait.ShowDialog(Me)

            ' Kind 9 marks a meeting whose races are all of kind 9. Its date, course and race-name
            ' cells turn grey; all other rows are set back to black.
            For intPos As Integer = 0 To dgvList.Rows.Count - 1

                If dgvList.Rows.Item(intPos).Cells("colDATA_KBN").Value.ToString = "9" Then '削除データ

                    dgvList.Rows.Item(intPos).Cells("colNICHIJI").Style.ForeColor = Color.Gray
                    dgvList.Rows.Item(intPos).Cells("colKEIBAJO_MEI").Style.ForeColor = Color.Gray
                    dgvList.Rows.Item(intPos).Cells("colRACE_MEI").Style.ForeColor = Color.Gray

                Else

                    dgvList.Rows.Item(intPos).Cells("colNICHIJI").Style.ForeColor = Color.Black
                    dgvList.Rows.Item(intPos).Cells("colKEIBAJO_MEI").Style.ForeColor = Color.Black
                    dgvList.Rows.Item(intPos).Cells("colRACE_MEI").Style.ForeColor = Color.Black

                End If
            Next

            If dgvList.Rows.Count > 0 Then
                dgvList.CurrentCell = dgvList(0, 0)
            End If

            Exit Sub

        Catch ex As Exception
            GsbError(ex.ToString)

        Finally
            ' A value of 1 in InitFlag is cleared after every call, whatever the outcome.
            If MintInitFlag = 1 Then
                MintInitFlag = 0
            End If
            GsbSwitchWatchEvent(True)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current year and clears ReloadFlag. Returns True on success, and logs then
    ''' rethrows any error.
    ''' </summary>
    Public Overrides Function GfnReloadMain() As Boolean

        Try
            GetSchdule()
            If ReloadFlag Then
                ReloadFlag = False
            End If

            Return True

        Catch ex As Exception
            GsbError(ex.ToString)
            Throw ex

        End Try

    End Function

End Class
