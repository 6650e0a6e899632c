Imports System.Reflection
Imports AMSControl
Imports UmaViewNext

''' <summary>
''' The schedule (frmSDL0010), the race search (frmSBH0010) and the wait
''' dialog's cancel (frmWait), on the sample weekend 2026-12-12/13 (中山 06, 阪神 09, 9R-11R).
''' The races the tests write themselves lie in 2030 and 2031, away from the sample data.
''' </summary>
<Collection("Program")>
Public Class ScheduleTests

    ''' <summary>
    ''' Fixture shared through the Program collection with the race page tests.
    ''' </summary>
    Private ReadOnly P As ProgramFixture
    ''' <summary>
    ''' Shared by all instances, so the rows below are written once per run even though xUnit builds
    ''' a new instance for each test.
    ''' </summary>
    Private Shared MblnWritten As Boolean
    ''' <summary>
    ''' Saturday and Sunday of the sample weekend.
    ''' </summary>
    Private Shared ReadOnly SAT As New Date(2026, 12, 12), SUN As New Date(2026, 12, 13)

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
        ' Every instance after the first stops here.
        If MblnWritten Then Return
        MblnWritten = True
        ' 2030-06-01 東京: one race per grade code; 06-02: a race of data kind 9, 06-09 one of kind 0;
        ' 06-08: the courses 札幌 01, 小倉 10, 大井 44 (地方) and A4 (海外).
        Dim i As Integer = 0
        ' The last grade is a space; the Trim in Rows turns it into an empty text.
        For Each strGrade As String In {"A", "B", "C", "D", "E", "F", "G", "H", "L", " "}
            i += 1
            WriteRA("7", New Date(2030, 6, 1), "05", i, strGrade, "")
        Next
        WriteRA("9", New Date(2030, 6, 2), "05", 1, "E", "取消特別")
        WriteRA("0", New Date(2030, 6, 9), "05", 1, "E", "中止特別")
        For Each strJyo As String In {"01", "10", "44", "A4"}
            WriteRA("7", New Date(2030, 6, 8), strJyo, 1, " ", "")
        Next
        ' 2031-2033: enough races for a search that takes a while.
        For i = 0 To 8999
            ' Twelve races a day: i \ 12 picks the day and i Mod 12 + 1 the race number, so i =
            ' 8999 is race 12 on day 749, 2033-01-19.
            WriteRA("7", New Date(2031, 1, 1).AddDays(i \ 12), "05", i Mod 12 + 1, " ", "")
        Next
    End Sub

    ''' <summary>An RA record (layout lib/UmaJVData JV_RA_RACE) of 1回1日, 3歳以上 3勝クラス, 1600m turf.</summary>
    Private Shared Sub WriteRA(ByVal VstrKubun As String, ByVal VdteDay As Date, ByVal VstrJyo As String, ByVal VintRace As Integer, ByVal VstrGrade As String, ByVal VstrName As String)
        ' The key is RA, the data kind, fixed text, the day, the course, 0101 for 1回1日 and the
        ' two-digit race number; the race name is appended to fixed text, and the grade code leads
        ' the text at the next field.
        Assert.Equal(0, mdlUmaCmn.clsJvnDb.GfnDataWrite("JV_RA_RACE", Rec(1272,
            1, "RA" & VstrKubun & "20300101" & VdteDay.ToString("yyyyMMdd") & VstrJyo & "0101" & VintRace.ToString("00"),
            28, "10000" & VstrName, 611, "0000", 615, VstrGrade & " 13A001000016016016016", 698, "1600", 706, "17"), True))
    End Sub

    ''' <summary>Calls a control's protected On... method, as the input the user gives would.</summary>
    Private Shared Sub Raise(ByVal VctlTarget As Control, ByVal VstrOn As String, ByVal e As EventArgs)
        ' The method is looked up on Control by name only, and Invoke dispatches virtually, so an
        ' override in the target's own class runs.
        GetType(Control).GetMethod(VstrOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(VctlTarget, {e})
    End Sub

    ''' <summary>Mouse arguments of a point inside the cell of a day of a calendar.</summary>
    Private Shared Function AtDay(ByVal VucCal As ucMonthCalendar, ByVal VdteDay As Date, ByVal VintClicks As Integer) As MouseEventArgs
        ' The calendar's private MfnDayRect gives the cell of the day, and the point lies 3 pixels
        ' in from its top left corner.
        Dim rct As Rectangle = CType(GetType(ucMonthCalendar).GetMethod("MfnDayRect", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(VucCal, {VdteDay}), Rectangle)
        Return New MouseEventArgs(MouseButtons.Left, VintClicks, rct.X + 3, rct.Y + 3, 0)
    End Function

    ''' <summary>Menu 開催スケジュール, then the year's schedule (表示).</summary>
    Private Function Schedule(Optional ByVal VstrYear As String = "2026") As frmSDL0010
        P.Main.TlStrpLblRaceInf.PerformClick()
        Dim frmSdl As frmSDL0010 = P.Page(Of frmSDL0010)()
        ' The year is set as text, and 表示 then loads it.
        frmSdl.nudKaisaiYear.Text = VstrYear
        frmSdl.cmdHyoji.PerformClick()
        Return frmSdl
    End Function

    ''' <summary>Clicks a day of the schedule (on the calendar of its month).</summary>
    Private Shared Sub ClickDay(ByVal VfrmSdl As frmSDL0010, ByVal VdteDay As Date)
        ' Each month's calendar is named mclnMonth plus the two-digit month, so a December day
        ' uses mclnMonth12.
        Dim ucCal As ucMonthCalendar = CType(VfrmSdl.pnlCalendar.Controls("mclnMonth" & VdteDay.Month.ToString("00")), ucMonthCalendar)
        ' Down then up at the same point makes a click that selects the day.
        Raise(ucCal, "OnMouseDown", AtDay(ucCal, VdteDay, 1))
        Raise(ucCal, "OnMouseUp", AtDay(ucCal, VdteDay, 1))
    End Sub

    ''' <summary>An arrow key, which the form gets first (KeyPreview).</summary>
    Private Shared Sub Arrow(ByVal VfrmSdl As frmSDL0010, ByVal VenmKey As Keys)
        ' Sent to the form rather than to the calendar, since the form receives keys first.
        Raise(VfrmSdl, "OnKeyDown", New KeyEventArgs(VenmKey))
    End Sub

    ''' <summary>The grid's rows as "value|value|…" of the given columns.</summary>
    Private Shared Function Rows(ByVal VdgvList As DataGridView, ByVal ParamArray VstrCols() As String) As String()
        ' Each cell value is trimmed, so a value of spaces reads as empty.
        Return VdgvList.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", VstrCols.Select(Function(c) CStr(r.Cells(c).Value).Trim))).ToArray
    End Function

    ''' <summary>The race search page with the given conditions, searched (表示).</summary>
    Private Function Search(ByVal VdteFrom As Date, ByVal VdteTo As Date, Optional ByVal VintKeibajo As Integer = 1, Optional ByVal VintGrade As Integer = 1, Optional ByVal VstrName As String = "") As frmSBH0010
        P.Main.GsbOpenfrmSBH0010(0)
        Dim frmSbh As frmSBH0010 = P.Page(Of frmSBH0010)()
        frmSbh.txtKikanFrom.Value = VdteFrom
        frmSbh.txtKikanTo.Value = VdteTo
        frmSbh.cmbKeibajo.SelectedValue = VintKeibajo
        frmSbh.cmbRaceShubetsu.SelectedValue = VintGrade
        frmSbh.txtRaceMei.Text = VstrName
        ' Sort 1 is ascending by date, the order Sort_orders checks for it.
        frmSbh.cmbSort.SelectedValue = 1
        frmSbh.cmdHyoji.PerformClick()
        Return frmSbh
    End Function

    '----- frmSDL0010 -----

    <Fact>
    Public Sub Year_shows_its_meeting_days_and_a_wrong_year_loads_nothing()
        Dim frmSdl As frmSDL0010 = Schedule()
        ' The December calendar shows 2026-12, and both sample days are meeting days.
        Assert.Equal("202612", frmSdl.mclnMonth12.YearMonth)
        Assert.Contains(SAT, frmSdl.mclnMonth12.SetDays)
        Assert.Contains(SUN, frmSdl.mclnMonth12.SetDays)
        ' Another year opens on 1 January; kind 9 is listed grey, kind 0 (中止) is no meeting.
        frmSdl = Schedule("2030")
        ' For 2030 the selected day starts on 1 January.
        Assert.Equal(New Date(2030, 1, 1), frmSdl.mclnMonth01.NowDays)
        ' The kind 0 race on 6/9 makes no meeting day.
        Assert.DoesNotContain(New Date(2030, 6, 9), frmSdl.mclnMonth06.SetDays)
        ClickDay(frmSdl, New Date(2030, 6, 2))
        ' The kind 9 meeting on 6/2 is listed in grey.
        Assert.Equal(Color.Gray, frmSdl.dgvList.Rows(0).Cells("colKEIBAJO_MEI").Style.ForeColor)

        ' Not four digits: nothing loads, the year box gets the focus back.
        frmSdl.nudKaisaiYear.Controls.OfType(Of TextBox).First.Text = "203"   ' as typed
        frmSdl.cmdHyoji.PerformClick()
        ' The June calendar still shows 2030, so the three-digit year loaded nothing.
        Assert.Equal("203006", frmSdl.mclnMonth06.YearMonth)
        Assert.True(frmSdl.nudKaisaiYear.ContainsFocus)

        ' 初期条件: this year again (loaded on 表示).
        frmSdl.cmdClear.PerformClick()
        ' Clear resets the year to the current one.
        Assert.Equal(Today.Year.ToString, frmSdl.nudKaisaiYear.Text)
    End Sub

    <Fact>
    Public Sub A_day_lists_its_meetings_and_shows_WIN5_when_it_has_one()
        Dim frmSdl As frmSDL0010 = Schedule()
        ClickDay(frmSdl, SUN)
        ' Sunday lists both meetings, each with the day's graded race and its grade in brackets.
        Assert.Equal({"2026/12/13|中山|星霜カップ(G3)", "2026/12/13|阪神|ジュニアスター杯(G2)"}, Rows(frmSdl.dgvList, "colNICHIJI", "colKEIBAJO_MEI", "colRACE_MEI"))
        Assert.True(frmSdl.btnWIN5.Visible)

        ClickDay(frmSdl, SAT)
        ' Saturday's meetings have no graded race, so the name is empty, and there is no WIN5.
        Assert.Equal({"2026/12/12|中山|", "2026/12/12|阪神|"}, Rows(frmSdl.dgvList, "colNICHIJI", "colKEIBAJO_MEI", "colRACE_MEI"))
        Assert.False(frmSdl.btnWIN5.Visible)
    End Sub

    <Fact>
    Public Sub Arrow_keys_move_the_day_and_the_list_follows()
        Dim frmSdl As frmSDL0010 = Schedule()
        ClickDay(frmSdl, SAT)

        ' Up twice: 12/5, then 11/28 on the November calendar, with no meeting.
        Arrow(frmSdl, Keys.Up)
        ' Each Up moves one week back, 12/12 to 12/5 to 11/28; the selected day reads the same
        ' from the December calendar even though it lies in November.
        Arrow(frmSdl, Keys.Up)
        Assert.Equal(New Date(2026, 11, 28), frmSdl.mclnMonth12.NowDays)
        ' No meeting on 11/28, so the list is empty.
        Assert.Equal(0, frmSdl.dgvList.Rows.Count)

        Arrow(frmSdl, Keys.Down)
        ' Two Downs return to 12/12.
        Arrow(frmSdl, Keys.Down)
        Assert.Equal({"2026/12/12", "2026/12/12"}, Rows(frmSdl.dgvList, "colNICHIJI"))
        Assert.False(frmSdl.btnWIN5.Visible)
        ' Right moves one day on to Sunday 12/13, which the January calendar also reports as its
        ' selected day.
        Arrow(frmSdl, Keys.Right)
        Assert.Equal(SUN, frmSdl.mclnMonth01.NowDays)
        Assert.Equal({"2026/12/13", "2026/12/13"}, Rows(frmSdl.dgvList, "colNICHIJI"))
        Assert.True(frmSdl.btnWIN5.Visible)
    End Sub

    <Fact>
    Public Sub Date_choice_opens_the_meeting_day_or_the_week_around_another_day()
        Dim frmSdl As frmSDL0010 = Schedule()
        ClickDay(frmSdl, SUN)
        ' With a meeting day selected, 日付選択 opens the search for that single day.
        frmSdl.cmdDateSentaku.PerformClick()
        Dim frmSbh As frmSBH0010 = P.Page(Of frmSBH0010)()
        Assert.Equal({SUN, SUN}, {frmSbh.txtKikanFrom.Value.Date, frmSbh.txtKikanTo.Value.Date})
        ' Two courses with races 9R to 11R each give 6 rows.
        Assert.Equal(6, frmSbh.dgvList.Rows.Count)

        ' A double click on Wednesday 12/9: Thursday 12/3 to Wednesday 12/9.
        frmSdl = Schedule()
        ClickDay(frmSdl, New Date(2026, 12, 9))
        ' A double click on a day without a meeting opens the Thursday-to-Wednesday week around
        ' it; the assertion reads the search page found above, so that same page is filled again.
        Raise(frmSdl.mclnMonth12, "OnMouseDoubleClick", AtDay(frmSdl.mclnMonth12, New Date(2026, 12, 9), 2))
        Assert.Equal({New Date(2026, 12, 3), New Date(2026, 12, 9)}, {frmSbh.txtKikanFrom.Value.Date, frmSbh.txtKikanTo.Value.Date})
    End Sub

    <Fact>
    Public Sub Choice_of_a_meeting_opens_its_races()
        Dim frmSdl As frmSDL0010 = Schedule()
        ClickDay(frmSdl, SUN)
        ' Row 1 is the 阪神 meeting.
        frmSdl.dgvList.CurrentCell = frmSdl.dgvList.Rows(1).Cells("colNICHIJI")
        frmSdl.cmdSentaku.PerformClick()
        Dim frmSbh As frmSBH0010 = P.Page(Of frmSBH0010)()
        ' The course box is set to 10, the value that selects 阪神 here.
        Assert.Equal(10, frmSbh.cmbKeibajo.SelectedValue)
        Assert.Equal({"2026/12/13|阪神", "2026/12/13|阪神", "2026/12/13|阪神"}, Rows(frmSbh.dgvList, "colNICHIJI", "colKEIBAJO_MEI"))
    End Sub

    <Fact>
    Public Sub Race_list_and_schedule_open_each_other()
        ' Each page's button brings the other page to the front.
        Schedule().btnSBH0010.PerformClick()
        Assert.Equal("frmSBH0010", P.Main.SpcMain.Panel2.Controls(0).Name)
        P.Page(Of frmSBH0010)().btnSDL0010.PerformClick()
        Assert.Equal("frmSDL0010", P.Main.SpcMain.Panel2.Controls(0).Name)
    End Sub

    <Fact>
    Public Sub WIN5_shows_the_days_WIN5_and_a_race_choice_opens_the_race()
        Dim frmSdl As frmSDL0010 = Schedule()
        ClickDay(frmSdl, SUN)
        Dim strShown As String = ""
        ' A Windows Forms timer ticks while the modal WIN5 dialog pumps messages.
        Dim tmrChoose As New Timer With {.Interval = 50}
        AddHandler tmrChoose.Tick, Sub()
                                       Dim frmWin5 As frmWNF0020 = Application.OpenForms.OfType(Of frmWNF0020).FirstOrDefault
                                       If frmWin5 Is Nothing OrElse Not frmWin5.Visible Then Return
                                       ' Stopped at once, so the double click is sent only once.
                                       tmrChoose.Stop()
                                       ' Records year, month-day and the 4th leg's race label
                                       ' while the dialog is still open.
                                       strShown = frmWin5.Year & frmWin5.MonthDay & " " & frmWin5.lblRaceNm4.Text
                                       ' The double click on leg 4 opens that race's page.
                                       Raise(frmWin5.lblRaceNm4, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                                   End Sub
        tmrChoose.Start()
        frmSdl.btnWIN5.PerformClick()
        ' Disposed once the dialog has closed and PerformClick has returned.
        tmrChoose.Dispose()

        Assert.StartsWith("20261213 11R", strShown)
        Assert.Contains("星霜カップ", strShown)
        Assert.NotNull(P.Page(Of frmSBH0020)())
        ' The page name is frmSBH0020 plus the race key, here 中山 (06) 11R on 12/13.
        Assert.Equal("frmSBH00202026121306050411", P.Page(Of frmSBH0020)().Name)
    End Sub

    '----- frmSBH0010 -----

    <Fact>
    Public Sub Search_by_period_course_grade_and_name()
        ' Course 7 and grade 4 over the weekend leave only the G3 race.
        Dim frmSbh As frmSBH0010 = Search(SAT, SUN, 7, 4)
        Assert.Equal({"2026/12/13|G3|中山|5回|4日|11R|3歳以上 オープン〔(混合)〕 ハンデ|2000ｍ|芝|第16回 星霜カップ"},
                     Rows(frmSbh.dgvList, "colNICHIJI", "colGRADE_MEI", "colKEIBAJO_MEI", "colKAISU", "colNISSU", "colR", "colJOKEN", "colKYORI", "colBABA_MEI", "colRACE_MEI"))
        ' Part of a name matches two races of the weekend.
        frmSbh = Search(SAT, SUN, 1, 1, "ステークス")
        Assert.Equal({"ゆきあかりステークス", "ほしぞらステークス"}, Rows(frmSbh.dgvList, "colRACE_MEI"))
        ' Kind 0 is left out, kind 9 is grey.
        frmSbh = Search(New Date(2030, 6, 2), New Date(2030, 6, 9), 1, 1, "特別")
        Assert.Equal({"取消特別"}, Rows(frmSbh.dgvList, "colRACE_MEI"))
        Assert.Equal(Color.Gray, frmSbh.dgvList.Rows(0).DefaultCellStyle.ForeColor)
    End Sub

    <Fact>
    Public Sub From_after_To_is_corrected_on_leaving_either_box()
        Dim frmSbh As frmSBH0010 = Search(SAT, SUN)
        frmSbh.txtKikanFrom.Value = New Date(2026, 12, 24)
        ' Leaving the From box with a date after To moves To up to it.
        Raise(frmSbh.txtKikanFrom, "OnLeave", EventArgs.Empty)
        Assert.Equal(New Date(2026, 12, 24), frmSbh.txtKikanTo.Value.Date)
        frmSbh.txtKikanTo.Value = SAT
        ' Leaving To with a date before From moves From down to it.
        Raise(frmSbh.txtKikanTo, "OnLeave", EventArgs.Empty)
        Assert.Equal(SAT, frmSbh.txtKikanFrom.Value.Date)
    End Sub

    <Fact>
    Public Sub Rule_Course_and_grade_filters()
        ' Searches one day and lists grade codes on 6/1 or course codes on 6/8, sorted ordinally
        ' and joined by commas; the blank grade trims to an empty text, which sorts first and
        ' gives the leading comma.
        Dim Listed = Function(intKeibajo As Integer, intGrade As Integer, dteDay As Date) _
            String.Join(",", Rows(Search(dteDay, dteDay, intKeibajo, intGrade).dgvList, If(dteDay.Day = 1, "colGRADE_CD", "colKEIBAJO_CD")).OrderBy(Function(s) s, StringComparer.Ordinal))
        Dim dteGrades As New Date(2030, 6, 1), dteCourses As New Date(2030, 6, 8)
        Assert.Equal(",A,B,C,D,E,F,G,H,L", Listed(1, 1, dteGrades))
        ' Each higher grade choice adds grades: 2 gives A and F, 3 adds B and G, 4 adds C and H, 5
        ' adds D and L, and 6 adds E.
        Assert.Equal("A,F", Listed(1, 2, dteGrades))
        Assert.Equal("A,B,F,G", Listed(1, 3, dteGrades))
        Assert.Equal("A,B,C,F,G,H", Listed(1, 4, dteGrades))
        Assert.Equal("A,B,C,D,F,G,H,L", Listed(1, 5, dteGrades))
        Assert.Equal("A,B,C,D,E,F,G,H,L", Listed(1, 6, dteGrades))
        ' On 6/1 only course 05 races, so this course finds nothing.
        Assert.Equal("", Listed(5, 1, dteGrades))           ' 新潟 (04)
        Assert.Equal("01", Listed(2, 1, dteCourses))        ' 札幌
        Assert.Equal("10", Listed(11, 1, dteCourses))       ' 小倉
        Assert.Equal("01,10", Listed(12, 1, dteCourses))    ' 中央のみ
        ' The A4 race is not listed by any of these choices.
        Assert.Equal("01,10,44", Listed(13, 1, dteCourses)) ' 地方含む
    End Sub

    <Fact>
    Public Sub Reset_gives_the_Thursday_to_Wednesday_week_around_today_and_the_set_conditions()
        Dim frmSbh As frmSBH0010 = Search(SAT, SUN, 7, 4, "カップ")
        ' Clear replaces the conditions the search set.
        frmSbh.cmdClear.PerformClick()
        Dim dteFrom As Date = frmSbh.txtKikanFrom.Value.Date
        Assert.Equal(DayOfWeek.Thursday, dteFrom.DayOfWeek)
        ' Today lies within the six days after that Thursday.
        Assert.InRange(Today, dteFrom, dteFrom.AddDays(6))
        Assert.Equal(dteFrom.AddDays(6), frmSbh.txtKikanTo.Value.Date)
        ' The boxes return to the defaults held in mdlUmaCmn.
        Assert.Equal({mdlUmaCmn.Keibajo, mdlUmaCmn.RaceShubetsu}, {CInt(frmSbh.cmbKeibajo.SelectedValue), CInt(frmSbh.cmbRaceShubetsu.SelectedValue)})
        Assert.Equal("", frmSbh.txtRaceMei.Text)
    End Sub

    <Fact>
    Public Sub Rule_The_Thursday_to_Wednesday_week()
        Dim dteFrom As Date, dteTo As Date
        ' Thursday, Sunday and Wednesday of one week all give the same week.
        For Each dteDay As Date In {New Date(2026, 12, 10), New Date(2026, 12, 13), New Date(2026, 12, 16)}
            ' The dates come back through dteFrom and dteTo, and the call returns True.
            Assert.True(mdlMain.GfnGetKikansbInitForm(dteDay, dteFrom, dteTo))
            Assert.Equal({New Date(2026, 12, 10), New Date(2026, 12, 16)}, {dteFrom, dteTo})
        Next
    End Sub

    <Fact>
    Public Sub Sort_orders()
        Dim frmSbh As frmSBH0010 = Search(SAT, SUN)
        ' The grid sorts its table's view, which compares text as the table's culture does.
        Dim Compare = Function(a As String, b As String) Globalization.CultureInfo.CurrentCulture.CompareInfo.Compare(a, b,
                          Globalization.CompareOptions.IgnoreCase Or Globalization.CompareOptions.IgnoreKanaType Or Globalization.CompareOptions.IgnoreWidth)
        Dim strCols() As String = {"colNICHIJI", "colGRADE_SORT", "colKEIBAJO_CD", "colRACE_MEI"}
        For intSort As Integer = 1 To 8
            frmSbh.cmbSort.SelectedValue = intSort
            ' Sorts 1-2 are by date, 3-4 by grade, 5-6 by course and 7-8 by race name; (intSort -
            ' 1) \ 2 picks the column, so sort 6 reads colKEIBAJO_CD.
            Dim strCol() As String = Rows(frmSbh.dgvList, strCols((intSort - 1) \ 2))
            For i As Integer = 1 To strCol.Length - 1
                ' Odd sorts are ascending, so no neighbouring pair may compare greater; even sorts
                ' are descending, so none may compare smaller; the message lists the column when
                ' one does.
                Assert.True(Math.Sign(Compare(strCol(i - 1), strCol(i))) <> If(intSort Mod 2 = 1, 1, -1), intSort & ": " & String.Join(",", strCol))
            Next
        Next
        ' 種別 ascending: G2, G3, L, then the 特別 races, then the others; grade colours kept.
        frmSbh.cmbSort.SelectedValue = 3
        Assert.Equal({"G2", "G3", "L", "特別"}, Rows(frmSbh.dgvList, "colGRADE_MEI").Take(4))
        ' The first row, a G2, keeps its red grade text after the sort.
        Assert.Equal(Color.Red, frmSbh.dgvList.Rows(0).Cells("colGRADE_MEI").Style.ForeColor)
    End Sub

    <Fact>
    Public Sub Choice_opens_the_race_page()
        Dim frmSbh As frmSBH0010 = Search(SUN, SUN, 10, 4)
        ' The top row, 阪神 11R on 12/13, opens as a race page named with its key.
        frmSbh.cmdSentaku.PerformClick()
        Assert.Equal("frmSBH00202026121309050411", P.Page(Of frmSBH0020)().Name)

        ' Nothing found: 選択 does nothing.
        frmSbh = Search(New Date(2026, 12, 24), New Date(2026, 12, 24))
        Dim intPages As Integer = P.Main.SpcMain.Panel2.Controls.Count
        frmSbh.cmdSentaku.PerformClick()
        ' No page was added.
        Assert.Equal(intPages, P.Main.SpcMain.Panel2.Controls.Count)
    End Sub

    <Fact>
    Public Sub Cancel_stops_a_long_search_and_keeps_the_races_found()
        Dim intSeen As Integer = 0
        ' Ticks every 20 ms while the search's wait dialog is modal.
        Dim tmrCancel As New Timer With {.Interval = 20}
        AddHandler tmrCancel.Tick, Sub()
                                       Dim frmWaitDlg As frmWait = Application.OpenForms.OfType(Of frmWait).FirstOrDefault
                                       If frmWaitDlg Is Nothing OrElse Not frmWaitDlg.Visible Then Return
                                       ' Stopped before the click, so cancel is pressed only once.
                                       tmrCancel.Stop()
                                       intSeen += 1
                                       frmWaitDlg.btnCancel.PerformClick()
                                   End Sub
        tmrCancel.Start()
        ' 2031-2033 covers all 9000 written races, a search long enough for the wait dialog to
        ' appear.
        Dim frmSbh As frmSBH0010 = Search(New Date(2031, 1, 1), New Date(2033, 12, 31))
        tmrCancel.Dispose()

        Assert.Equal(1, intSeen)
        ' Some races are shown but fewer than all 9000, so the search stopped early and kept what
        ' it had found.
        Assert.InRange(frmSbh.dgvList.Rows.Count, 1, 8999)
    End Sub

End Class
