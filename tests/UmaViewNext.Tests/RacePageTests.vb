Imports System.IO
Imports System.Reflection
Imports System.Text
Imports UmaViewNext

' The race page frmSBH0020 on the sample data: 12/12 中山 11R has results,
' 12/13 阪神 9R (PRE) is still a card whose changes and results come as real-time data, 12/13 中山 9R
' is a WIN5 leg.
<Collection("Program")>
Public Class RacePageTests
    Implements IDisposable

    ''' <summary>
    ''' The payout tests split race keys into 4+4+2+2+2+2 pieces, as Open does; this one gives 2026,
    ''' 1212, 06, 05, 03, 11, the 11R at 中山 on 12/12 that has results.
    ''' </summary>
    Private Const NAKAYAMA11 As String = "2026121206050311"
    Private Const PRE As String = "2026121309050409"
    ''' <summary>
    ''' Open splits this key into 2026, 1213, 06, 05, 04, 09, and the page shows it as "9R 第5回中山4日目"
    ''' on 2026/12/13, so the pieces after the day are course, meeting number, day of meeting and
    ''' race number.
    ''' </summary>
    Private Const WIN5LEG As String = "2026121306050409"
    ''' <summary>
    ''' The payout test stores PRE's payout record under this key and reads it back from a page
    ''' opened on it.
    ''' </summary>
    Private Const PAST As String = "2026112909040805"
    ''' <summary>
    ''' Maps the first two characters of a record to the table Store writes it to; a record of any
    ''' other kind throws KeyNotFoundException in the lookup.
    ''' </summary>
    Private Shared ReadOnly Tables As New Dictionary(Of String, String) From {
        {"RA", "JV_RA_RACE"}, {"SE", "JV_SE_RACE_UMA"}, {"HR", "JV_HR_PAY"}, {"AV", "JV_AV_INFO"}, {"JC", "JV_JC_INFO"},
        {"TC", "JV_TC_INFO"}, {"CC", "JV_CC_INFO"}, {"WE", "JV_WE_WEATHER"}, {"WH", "JV_WH_BATAIJYU"}}

    ''' <summary>
    ''' Shared through the "Program" collection, so every test here drives the same main window, one
    ''' test at a time.
    ''' </summary>
    Private ReadOnly P As ProgramFixture
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this count of pages open before the test lets
    ''' Dispose close only the pages that test added.
    ''' </summary>
    Private ReadOnly MintPages As Integer

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
        MintPages = P.Main.SpcMain.Panel2.Controls.Count
    End Sub

    ''' <summary>Closes the pages the test opened (閉じる closes the front page).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' When the test closed its own pages the difference is zero and the loop does nothing;
        ' each exit click removes the front page, so the window returns to the pages it had at
        ' construction.
        For i As Integer = 1 To P.Main.SpcMain.Panel2.Controls.Count - MintPages
            P.Main.TlStrpLblExitMenu.PerformClick()
        Next
    End Sub

    ''' <summary>Opens a race (16-character race key) as the race search does; the page once shown.</summary>
    Private Function Open(ByVal VstrKey As String) As frmSBH0020
        ' The current front page is passed as the page the race is opened from.
        Dim frmFront As Form = CType(P.Main.SpcMain.Panel2.Controls(0), Form)
        ' The key goes in as its six pieces plus an empty seventh argument; for NAKAYAMA11 they
        ' are "2026", "1212", "06", "05", "03", "11".
        P.Main.GsbOpenForm("SBH0020", {VstrKey.Substring(0, 4), VstrKey.Substring(4, 4), VstrKey.Substring(8, 2), VstrKey.Substring(10, 2),
                                       VstrKey.Substring(12, 2), VstrKey.Substring(14, 2), ""}, frmFront)
        ' Pumps pending window messages so the new page is shown and filled before the test reads
        ' it.
        ProgramFixture.DoEvents()
        ' TryCast gives Nothing when no race page came to the front, as for a key with no race,
        ' where only the not-found message is recorded.
        Return TryCast(P.Main.SpcMain.Panel2.Controls(0), frmSBH0020)
    End Function

    ''' <summary>The page in front of the main window, which must be a T.</summary>
    Private Function Front(Of T As Form)() As T
        ' Assert.IsType fails the test when the front page is of another type, and otherwise
        ' returns it typed.
        Return Assert.IsType(Of T)(P.Main.SpcMain.Panel2.Controls(0))
    End Function

    ''' <summary>A protected On... method of a control, as the user's mouse raises it.</summary>
    Private Shared Sub Raise(ByVal VobjCtl As Control, ByVal VstrOn As String, ByVal VobjArgs As EventArgs)
        ' The non-public instance lookup reaches the protected On... method for the argument's
        ' type, and invoking it runs the control's handlers as real input would.
        VobjCtl.GetType.GetMethod(VstrOn, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {VobjArgs.GetType}, Nothing).Invoke(VobjCtl, {VobjArgs})
    End Sub

    ''' <summary>A double-click on a grid cell.</summary>
    Private Shared Sub DoubleClick(ByVal VdgvGrid As DataGridView, ByVal VstrColumn As String, ByVal VintRow As Integer)
        ' Columns are addressed by name, so the index is looked up once and used both for the
        ' current cell and for the event arguments.
        Dim intCol As Integer = VdgvGrid.Columns(VstrColumn).Index
        ' The current cell is set first, as a real click would do, for handlers that read
        ' CurrentCell rather than the event's row and column.
        VdgvGrid.CurrentCell = VdgvGrid(intCol, VintRow)
        Raise(VdgvGrid, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(intCol, VintRow, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
    End Sub

    ''' <summary>
    ''' Runs VsubAct while a timer waits for a shown form of type T; VfncSeen looks at it and says when
    ''' it may be closed (as its user would close it). True when one was seen.
    ''' </summary>
    Private Shared Function WithDialog(Of T As Form)(ByVal VsubAct As Action, Optional ByVal VfncSeen As Func(Of T, Boolean) = Nothing) As Boolean
        ' Written only from the Tick handler, which runs on the UI thread while VsubAct pumps
        ' messages.
        Dim blnSeen As Boolean
        ' A Windows Forms timer ticks only while messages are pumped, so it fires inside a modal
        ' dialog that VsubAct opens; the Using block stops and disposes it once VsubAct returns.
        Using tmrWait As New Timer With {.Interval = 100}
            AddHandler tmrWait.Tick, Sub()
                                         ' Only a visible form of type T counts; a hidden one
                                         ' still listed in OpenForms is skipped.
                                         Dim frmDlg As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                                         ' When VfncSeen returns False the dialog stays open and
                                         ' is looked at again on the next tick, 100 ms later, for
                                         ' example until a download form reports its result.
                                         If frmDlg Is Nothing OrElse Not (VfncSeen Is Nothing OrElse VfncSeen(frmDlg)) Then Exit Sub
                                         blnSeen = True
                                         ' VfncSeen may already have closed the dialog, for
                                         ' example by clicking its 選択 button, so Close is called
                                         ' only when it is still visible.
                                         If frmDlg.Visible Then frmDlg.Close()
                                     End Sub
            tmrWait.Start()
            ' Returns only when the action finishes, which for a modal dialog is after the timer
            ' has closed it.
            VsubAct()
        End Using
        ' False when no visible T passed VfncSeen before VsubAct returned.
        Return blnSeen
    End Function

    ''' <summary>Writes JV-Data records (sample lines or made ones) into the JRA-VAN database.</summary>
    Private Shared Sub Store(ByVal ParamArray VstrRecords() As String)
        For Each strRec As String In VstrRecords
            ' A nonzero result from GfnDataWrite fails the test at the record that could not be
            ' written.
            Assert.Equal(0, mdlUmaCmn.clsJvnDb.GfnDataWrite(Tables(strRec.Substring(0, 2)), strRec, True))
        Next
    End Sub

    ''' <summary>
    ''' Every line of the file in the sample data folder is one record, ready for Store.
    ''' </summary>
    Private Shared Function Sample(ByVal VstrFile As String) As String()
        Return File.ReadAllLines(Path.Combine(ProgramFixture.SampleData(), VstrFile))
    End Function

    ''' <summary>The text of a grid cell in the column of a horse (1 = the first runner).</summary>
    Private Shared Function Cell(ByVal VdgvGrid As DataGridView, ByVal VintUma As Integer, ByVal VintRow As Integer) As String
        ' The column of runner VintUma is named Uma plus that number, so Uma3 is the third runner
        ' column whatever its horse number; a cell holding Nothing reads as an empty string.
        Return Convert.ToString(VdgvGrid("Uma" & VintUma, VintRow).Value)
    End Function

    <Fact>
    Public Sub Opening_a_race_gives_its_tab_header_and_WIN5_button()
        ' WIN5LEG is a WIN5 leg, so its page shows the WIN5 button; the tab header is the Panel1
        ' button whose Tag is the page's name.
        Dim frmRace As frmSBH0020 = Open(WIN5LEG)
        Assert.Equal("中山 09", P.Main.SpcMain.Panel1.Controls.OfType(Of AMSControl.AMSButton).Single(Function(b) CStr(b.Tag) = frmRace.Name).Text)
        Assert.StartsWith("2026/12/13(", frmRace.lblKikan.Text)
        Assert.Equal("9R 第5回中山4日目", frmRace.lblBasho.Text)
        Assert.True(frmRace.btnWIN5Joho.Visible)
        ' NAKAYAMA11 is not a leg, so there the button stays hidden.
        Assert.False(Open(NAKAYAMA11).btnWIN5Joho.Visible)
        ' No race exists under this key, so no page opens and the program records its not-found
        ' message instead.
        Open("2026010106010101")
        Assert.Equal("飛び先がみつかりません。", ProgramFixture.Messages.Last)
    End Sub

    <Fact>
    Public Sub Entry_table_shows_each_runner_with_jockey_and_silks()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnShutsubaHyo.PerformClick()
        Dim pnlUma1 As Control = frmRace.pnlTateShutsubahyoSub.Controls("pnlUmaban1")
        Assert.Equal("1", frmRace.pnlTateShutsubahyoSub.Controls("lblUmaban1").Text)
        Assert.Equal("コハルヒメ", pnlUma1.Controls("txtUmaMei1").Text)
        ' Row 2 of the entry grid holds the jockey, so the first runner's jockey reads ☆夕凪.
        Assert.Equal("☆夕凪", Cell(frmRace.dgvTateShutsubahyo, 1, 2))
        Assert.NotNull(CType(pnlUma1.Controls("picUniform1"), PictureBox).Image)
        ' a card with runners 1, 2 and 4 only: each runner gets the body weight of its own horse number
        Const GAP As String = "2026110105040109"
        ' The WH record lists body weights 471 to 474 for horse numbers 01 to 04, although horse 3
        ' has no runner record.
        Store(Rec(1272, 1, "RA2", 4, "20261101", 12, GAP, 611, "0000", 698, "1600", 706, "11", 874, "1500", 882, "0303"),
              Rec(847, 1, "WH1", 4, "20261101", 12, GAP, 36, "01", 74, "471", 81, "02", 119, "472", 126, "03", 164, "473", 171, "04", 209, "474"))
        ' Only horses 1, 2 and 4 get runner records, so horse 4 stands in the third column.
        For Each i As Integer In {1, 2, 4}
            Store(Rec(555, 1, "SE2", 4, "20261101", 12, GAP, 28, i.ToString, 29, i.ToString("00"), 31, "20258100" & i.ToString("00"), 41, "テストホース" & i))
        Next
        frmRace = Open(GAP)
        frmRace.btnShutsubaHyo.PerformClick()
        ' Column Uma3 is horse 4 and must show 474, its own weight, not 473, the third weight
        ' listed; row 1 is the body weight row.
        Assert.Equal("474(初出)", Cell(frmRace.dgvTateShutsubahyo, 3, 1))
    End Sub

    <Fact>
    Public Sub Double_click_on_the_jockey_row_opens_the_jockey()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnShutsubaHyo.PerformClick()
        ' Row 2 of the first runner's column is its jockey, so the double click opens the jockey
        ' page frmDBS0030.
        DoubleClick(frmRace.dgvTateShutsubahyo, "Uma1", 2)
        Assert.NotEqual("", Front(Of frmDBS0030)().Code)
    End Sub

    <Fact>
    Public Sub Horse_column_offers_horse_sire_dam_and_owner_and_opens_the_chosen_one()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        Dim lstNames As New List(Of String)
        Dim strDam As String = ""
        ' The double click goes to the name box of runner 1, which opens the jump list as a modal
        ' dialog.
        WithDialog(Of frmJumpList)(Sub() Raise(frmRace.pnlTateShutsubahyoSub.Controls("pnlUmaban1").Controls("txtUmaMei1"), "OnMouseDoubleClick",
                                               New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)),
                                   Function(f)
                                       ' Collects every offered name in list order before anything
                                       ' is chosen.
                                       lstNames.AddRange(f.dgvJumplist.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("DISP_NM").Value)))
                                       ' Row 2, the third entry, is the dam; choosing it and
                                       ' clicking 選択 closes the list and opens her page.
                                       f.dgvJumplist.CurrentCell = f.dgvJumplist("DISP_NM", 2)
                                       strDam = CStr(f.dgvJumplist("DISP_CD", 2).Value)
                                       f.cmdSentaku.PerformClick()
                                       Return True
                                   End Function)
        ' Horse, sire, dam and owner, in that order.
        Assert.Equal({"コハルヒメ", "サニーノヴァ", "ブルーヴァレー", "星野 健"}, lstNames)
        ' The page that comes to the front is frmDBS0070 for the code read from the dam's row.
        Assert.Equal(strDam, Front(Of frmDBS0070)().Code)
    End Sub

    <Fact>
    Public Sub Odds_1_shows_win_place_bracket_quinella_and_wide_odds()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnOdds1.PerformClick()
        ' NAKAYAMA11 has 8 runners: one win and place row each, and 8×7/2 = 28 pairs for quinella
        ' and wide; the bracket table also has 28 rows.
        Assert.Equal(8, frmRace.dgvTateOddsTanFuku.Rows.Count)
        Assert.Equal(28, frmRace.dgvTateOddsUmaren.Rows.Count)
        Assert.Equal(28, frmRace.dgvTateOddsWide.Rows.Count)
        Assert.Equal(28, frmRace.dgvTateOddsWakuren.Rows.Count)
        ' Row 0 is the favourite: popularity 1, horse 1.
        Assert.Equal({"1", "1"}, {CStr(frmRace.dgvTateOddsTanFuku("NINKI", 0).Value), CStr(frmRace.dgvTateOddsTanFuku("UMABAN", 0).Value)})
    End Sub

    <Fact>
    Public Sub Odds_2_shows_exacta_trio_and_trifecta_odds()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnOdds2.PerformClick()
        ' Ordered pairs of 8 runners give 8×7 = 56 exacta rows; unordered triples give 8×7×6/6 =
        ' 56 trio rows, and ordered triples 336 trifecta rows.
        Assert.Equal(56, frmRace.dgvTateOddsUmatan.Rows.Count)
        Assert.Equal(56, frmRace.dgvTateOdds3Renfuku.Rows.Count)
        Assert.Equal(336, frmRace.dgvTateOdds3rentan.Rows.Count)
    End Sub

    <Fact>
    Public Sub Header_clicks_sort_an_odds_table_and_turn_the_order()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnOdds1.PerformClick()
        Dim dgvUmaren As DataGridView = frmRace.dgvTateOddsUmaren
        ' Reads the odds column afresh on each call, so each assertion compares the grid's current
        ' order with a sorted copy of itself.
        Dim fncOdds As Func(Of Double()) = Function() dgvUmaren.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDbl(r.Cells("UMAREN_ODDS").Value)).ToArray
        ' The first header click sorts the odds ascending.
        Raise(dgvUmaren, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(dgvUmaren.Columns("UMAREN_ODDS").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal(fncOdds().OrderBy(Function(d) d), fncOdds())
        ' A second click on the same header turns the order to descending.
        Raise(dgvUmaren, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(dgvUmaren.Columns("UMAREN_ODDS").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal(fncOdds().OrderByDescending(Function(d) d), fncOdds())
        ' A click on the combination column sorts by combination, bringing pair 1-2 to the top,
        ' each number padded to two places.
        Raise(dgvUmaren, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(dgvUmaren.Columns("UMAREN_KUMIBAN").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal(" 1- 2", CStr(dgvUmaren("UMAREN_KUMIBAN", 0).Value))
    End Sub

    <Fact>
    Public Sub Odds_update_fetches_this_races_odds_and_marks_the_scratched_horse()
        Dim frmRace As frmSBH0020 = Open(PRE)
        frmRace.btnOdds1.PerformClick()
        ' The download form is closed only once it reports DownLoadExecuteResult, so the odds are
        ' refreshed before the grid is read.
        WithDialog(Of JvLinkConnect.frmJvLinkSokuhouDll)(Sub() frmRace.btnOddsUpd.PerformClick(), Function(f) f.DownLoadExecuteResult)
        ' Single fails unless exactly one row is horse 6, the horse scratched in PRE's real-time
        ' data.
        Dim rowScratched As DataGridViewRow = frmRace.dgvTateOddsTanFuku.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("UMABAN").Value) = "6")
        ' A scratched horse shows ---- in place of its win odds.
        Assert.Equal("----", CStr(rowScratched.Cells("TANSYO").Value))
        Assert.EndsWith("時点", frmRace.lblTanTime.Text)
    End Sub

    <Fact>
    Public Sub Placing_counts_by_distance_surface_and_running_style()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnChakudosu.PerformClick()
        ' Row 2 of the header grid names the bucket of 1600 m or less.
        Assert.Equal("1600以下", CStr(frmRace.dgvTateHedChakudosu(0, 2).Value))
        ' For the first runner, row 9 must hold the same counts as row 2, and they must not all be
        ' zero.
        Assert.Equal(Cell(frmRace.dgvTateChakudosu, 1, 9), Cell(frmRace.dgvTateChakudosu, 1, 2))
        Assert.NotEqual("0,0,0,0", Cell(frmRace.dgvTateChakudosu, 1, 9))
    End Sub

    <Fact>
    Public Sub Previous_runs_are_the_races_before_the_race_day_newest_first()
        ' runner 2 also ran on 11/8 in a race whose race record is missing
        Store(Sample("RACE_20261115180000.txt").Single(Function(l) l.StartsWith("SE") AndAlso l.Substring(30, 10) = "2024100074").Replace("2026111509040403", "2026110805040211"))
        Dim frmRace As frmSBH0020 = Open(PRE)
        frmRace.btnZensoJoho.PerformClick()
        ' For the first runner, row 0 is the newest previous run, 11.29 阪神, and row 1 the one
        ' before it, 11.15 阪神.
        Assert.StartsWith("11.29阪神", Cell(frmRace.dgvTateZensoJoho, 1, 0))
        Assert.StartsWith("11.15阪神", Cell(frmRace.dgvTateZensoJoho, 1, 1))
        ' The first runner has no third previous run, so that cell is empty.
        Assert.Equal("", Cell(frmRace.dgvTateZensoJoho, 1, 2))
        ' that run still shows its own date and course, not those of the run before it
        Assert.StartsWith("11.8東京", Cell(frmRace.dgvTateZensoJoho, 2, 2))
    End Sub

    <Fact>
    Public Sub Double_click_on_a_previous_run_opens_that_race()
        Dim frmRace As frmSBH0020 = Open(PRE)
        frmRace.btnZensoJoho.PerformClick()
        ' Row 1 of runner 1 is its 11/15 run.
        DoubleClick(frmRace.dgvTateZensoJoho, "Uma1", 1)
        Dim frmPast As frmSBH0020 = Front(Of frmSBH0020)()
        ' That run's race opens as a new race page in front, dated 2026/11/15(日).
        Assert.Equal("2026/11/15(日)", frmPast.lblKikan.Text)
    End Sub

    <Fact>
    Public Sub Predictions_show_marks_and_the_hill_training_buttons()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnYoso.PerformClick()
        ' Row 6 of the prediction header is the 馬見Ｎ row.
        Assert.Equal("馬見Ｎ", CStr(frmRace.dgvTateHedYoso(0, 6).Value))
        ' Row 0 of each of the 8 runners holds one mark from the allowed set, or nothing.
        Assert.All(Enumerable.Range(1, 8).Select(Function(i) Cell(frmRace.dgvTateYoso, i, 0)), Sub(m) Assert.Contains(m, {"", "◎", "○", "▲", "△", "×"}))
        ' Row 11 holds the hill-training button, whose text 坂 路 is read through FormattedValue.
        Assert.Equal("坂 路", frmRace.dgvTateYoso("Uma1", 11).FormattedValue.ToString)
    End Sub

    <Fact>
    Public Sub Hill_training_offers_the_download_once_then_shows_the_laps()
        ' PRE has no hill-training data yet, so the first click asks whether to fetch it.
        Dim frmRace As frmSBH0020 = Open(PRE)
        frmRace.btnYoso.PerformClick()
        Dim intRows As Integer = -1
        ' A click on the button cell in row 11 of the first runner.
        Dim subClick As Action = Sub() Raise(frmRace.dgvTateYoso, "OnCellContentClick", New DataGridViewCellEventArgs(frmRace.dgvTateYoso.Columns("Uma1").Index, 11))
        ' The prompt is answered Yes, which starts the download.
        ProgramFixture.Answer = DialogResult.Yes
        Dim intAsked As Integer = ProgramFixture.Messages.Count
        ' The inner wait closes the download form once it reports its result; the outer wait then
        ' finds the hill-training dialog and counts its rows.
        Assert.True(WithDialog(Of frmHNR0010)(Sub() WithDialog(Of JvLinkConnect.frmJvLinkHanroDll)(subClick, Function(f) f.DownLoadExecuteResult),
                                             Function(f)
                                                 intRows = f.dgvHanro.Rows.Count
                                                 Return True
                                             End Function))
        ' The question recorded last is the prompt to fetch the data.
        Assert.Equal("坂路調教データが存在しません。取得しますか？", ProgramFixture.Messages.Last)
        Assert.True(intRows > 0)
        ' Taken after the download, so any prompt on the second click would raise the count.
        intAsked = ProgramFixture.Messages.Count
        ' With the data now stored, the second click opens the dialog straight away and asks
        ' nothing.
        Assert.True(WithDialog(Of frmHNR0010)(subClick))
        Assert.Equal(intAsked, ProgramFixture.Messages.Count)
    End Sub

    <Fact>
    Public Sub Results_put_the_horses_in_finishing_order()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnKekka.PerformClick()
        ' Columns are ordered right to left by DisplayIndex, and the first 8 give the top-row text
        ' of each column from the right.
        Dim lstPlaces As List(Of String) = frmRace.dgvTateKekka.Columns.Cast(Of DataGridViewColumn).OrderByDescending(Function(c) c.DisplayIndex).
            Select(Function(c) CStr(frmRace.dgvTateKekka(c.Index, 0).Value)).Take(8).ToList
        ' Each top-row text carries the place after its third character, padded to two places, so
        ' reading from the right gives 1 to 8.
        Assert.Equal(Enumerable.Range(1, 8).Select(Function(i) i.ToString.PadLeft(2)), lstPlaces.Select(Function(t) t.Substring(3)))
        ' Row 4 of the first column holds the winning time.
        Assert.Equal("1:36.1", CStr(frmRace.dgvTateKekka("Uma1", 4).Value))
        ' five runners placed 1, -, 2, 3, 4: horse 2 has no place and abnormality code 6
        Const UNPLACED As String = "2026110105040110"
        Store(Rec(1272, 1, "RA7", 4, "20261101", 12, UNPLACED, 611, "0000", 698, "1600", 706, "11", 874, "1500", 882, "0505"))
        For i As Integer = 1 To 5
            ' Horse 2 alone gets 6 where the others get 0, and place 00; the others are placed 01
            ' to 04 in horse order.
            Store(Rec(555, 1, "SE7", 4, "20261101", 12, UNPLACED, 28, i.ToString, 29, i.ToString("00"), 31, "20258000" & i.ToString("00"), 41, "テストホース" & i,
                      289, "550", 332, If(i = 2, "6", "0"), 335, {"01", "00", "02", "03", "04"}(i - 1)))
        Next
        frmRace = Open(UNPLACED)
        ' right to left in finishing order with horse 2 last, each in its own column (Left strictly falls),
        ' also when the results are shown again after the entry table
        Dim fncLefts As Func(Of Integer()) = Function() {1, 3, 4, 5, 2}.Select(Function(u) frmRace.pnlTateShutsubahyoSub.Controls("pnlUmaban" & u).Left).ToArray
        frmRace.btnKekka.PerformClick()
        Assert.Equal(fncLefts().Distinct.OrderByDescending(Function(l) l), fncLefts())
        ' Switching to the entry table and back to the results must give the same order again.
        frmRace.btnShutsubaHyo.PerformClick()
        frmRace.btnKekka.PerformClick()
        Assert.Equal(fncLefts().Distinct.OrderByDescending(Function(l) l), fncLefts())
    End Sub

    <Fact>
    Public Sub Double_click_on_the_trainer_row_of_the_results_opens_the_trainer()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        frmRace.btnKekka.PerformClick()
        ' Row 2 of the results grid is the trainer, so the double click opens frmDBS0040.
        DoubleClick(frmRace.dgvTateKekka, "Uma1", 2)
        Assert.NotEqual("", Front(Of frmDBS0040)().Code)
    End Sub

    <Fact>
    Public Sub Payouts_show_each_bet_with_not_established_and_refund_marks()
        ' PRE's payouts (枠連 不成立, the scratched 6 refunded), stored for the 11/29 race
        Store(Sample("0B12_" & PRE & ".txt").Last.Replace(PRE, PAST))
        Dim frmRace As frmSBH0020 = Open(PAST)
        frmRace.btnHarai.PerformClick()
        Assert.Equal("380円", frmRace.lblTanPay1.Text)
        Assert.Equal("不成立", frmRace.lblWakurenTokusyu.Text)
        ' Trim drops the padding around the refunded horse and bracket.
        Assert.Equal("馬番 6 枠番 6", frmRace.lblHenkan.Text.Trim)
        ' the shown 縦 panel gets its 506 and holds the 返還 row, its last, in the designer's units (font 6×12):
        ' Mono scales the designer layout by its substitute font, not the 506 set in code
        Dim rctHenkan As Rectangle = frmRace.pnlTateShutsubahyoBase.RectangleToClient(frmRace.lblHenkan.RectangleToScreen(frmRace.lblHenkan.ClientRectangle))
        Assert.Equal(506, frmRace.pnlTateShutsubahyoBase.Height)
        ' Scaling the bottom by 12 over the form's current auto-scale height turns it back into
        ' designer units, which must lie between 1 and 506.
        Assert.InRange(rctHenkan.Bottom * 12 / frmRace.CurrentAutoScaleDimensions.Height, 1, 506)
        ' read again after a reload from the results view, the payouts are there and the notice stays hidden
        frmRace.btnKekka.PerformClick()
        ' The reload runs while the results view is showing, and 支払 must still find its payouts
        ' afterwards.
        frmRace.ReloadFlag = True
        frmRace.GfnReload()
        frmRace.btnHarai.PerformClick()
        Assert.False(frmRace.lblHaraiJohoNashi.Visible)
        ' a payout record of a cancelled race (data kind 9) shows the no-payout notice
        Const CANCELLED As String = "2026112209040611"
        ' The cancelled race gets a race record copied from the 11/29 sample, one runner, and
        ' PRE's payout record whose first three characters become HR9, data kind 9.
        Store(Sample("RACE_20261129180000.txt").First(Function(l) l.StartsWith("RA")).Replace(PAST, CANCELLED),
              Rec(555, 1, "SE7", 4, "20261122", 12, CANCELLED, 28, "1", 29, "01", 31, "2025820001", 41, "テストホース"),
              "HR9" & Sample("0B12_" & PRE & ".txt").Last.Replace(PRE, CANCELLED).Substring(3))
        frmRace = Open(CANCELLED)
        frmRace.btnHarai.PerformClick()
        ' With only a kind 9 payout record, the no-payout label is shown.
        Assert.True(frmRace.lblHaraiJohoNashi.Visible)
    End Sub

    <Fact>
    Public Sub Race_information_opens_and_jumps_to_the_chosen_jockey()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        Assert.True(WithDialog(Of frmRCE0010)(Sub() frmRace.btnRaceJoho.PerformClick(),
                                              Function(f)
                                                  ' Setting JumpKishuCode chooses jockey 01001; once
                                                  ' the dialog closes the program opens that jockey's
                                                  ' page in front.
                                                  f.JumpKishuCode = "01001"
                                                  Return True
                                              End Function))
        Assert.Equal("01001", Front(Of frmDBS0030)().Code)
    End Sub

    <Fact>
    Public Sub Course_information_opens()
        Dim frmRace As frmSBH0020 = Open(NAKAYAMA11)
        ' The course button is enabled for this race, and clicking it shows frmCRS0010.
        Assert.True(frmRace.btnCourseJoho.Enabled)
        Assert.True(WithDialog(Of frmCRS0010)(Sub() frmRace.btnCourseJoho.PerformClick()))
    End Sub

    <Fact>
    Public Sub WIN5_button_opens_the_days_WIN5()
        Dim frmRace As frmSBH0020 = Open(WIN5LEG)
        ' The WIN5 dialog only has to appear; the wait closes it.
        Assert.True(WithDialog(Of frmWNF0020)(Sub() frmRace.btnWIN5Joho.PerformClick()))
    End Sub

    <Fact>
    Public Sub A_race_with_more_than_18_runners_gets_the_arrows_and_shows_the_first_18()
        Const BIG As String = "2026110105040111"
        Store(Rec(1272, 1, "RA2", 4, "20261101", 12, BIG, 611, "0000", 698, "1600", 706, "11", 874, "1500", 882, "2020"))
        For i As Integer = 1 To 20
            ' Brackets are (i + 2) \ 3, so horses 1-3 get bracket 1, 4-6 bracket 2, and 19 and 20
            ' bracket 7; horse numbers run 01 to 20.
            Store(Rec(555, 1, "SE2", 4, "20261101", 12, BIG, 28, ((i + 2) \ 3).ToString, 29, i.ToString("00"), 31, "20231000" & i.ToString("00"), 41, "テストホース" & i))
        Next
        Dim frmRace As frmSBH0020 = Open(BIG)
        frmRace.btnShutsubaHyo.PerformClick()
        ' ◀ ▶ appear and the columns of runners 1-18 are in view (runners 19 and 20 to the left).
        ' Mono's DataGridView does not scroll by HorizontalScrollingOffset, so the steps are not
        ' tested here.
        Assert.True(frmRace.btnLeft.Visible AndAlso frmRace.btnRight.Visible)
        ' The runner panel is shifted left by two runner columns of 52 pixels, so the columns of
        ' runners 19 and 20 lie outside the view on the left.
        Assert.Equal(-2 * 52, frmRace.pnlTateShutsubahyoSub.Left)
    End Sub

    <Fact>
    Public Sub Real_time_changes_reach_an_open_card_scratch_jockey_post_time()
        Dim frmRace As frmSBH0020 = Open(PRE)
        ' Post time from the stored card, before any real-time data.
        Assert.Equal("14:15発走", frmRace.lblTime.Text)
        ' PRE's 0B16 and 0B11 sample lines are stored, then the 0B16 reload makes the open page
        ' read them again.
        Store(Sample("0B16_" & PRE & ".txt").Concat(Sample("0B11_" & PRE & ".txt")).ToArray)
        P.Main.GsbRealtimeFormReload("0B16")
        Assert.Equal("14:20発走", frmRace.lblTime.Text)
        Assert.Equal("曇", frmRace.lblTenki.Text)
        ' Row 2 of the third runner column is its jockey, now the changed one.
        Assert.Equal("☆桜庭", Cell(frmRace.dgvTateShutsubahyo, 3, 2))
        ' Row 1 of the sixth runner column shows 取消 once the horse is scratched.
        Assert.Equal("取消", Cell(frmRace.dgvTateShutsubahyo, 6, 1))
        ' a runner record without its horse (horse number 00) that arrives for an open page gets the
        ' first column, empty, in each view, not the horse that stood there
        Const BLANK As String = "2026110105040112"
        ' The BLANK race has three runners placed 01 to 03.
        Store(Rec(1272, 1, "RA7", 4, "20261101", 12, BLANK, 611, "0000", 698, "1600", 706, "11", 874, "1500", 882, "0303"))
        For i As Integer = 1 To 3
            Store(Rec(555, 1, "SE7", 4, "20261101", 12, BLANK, 28, i.ToString, 29, i.ToString("00"), 31, "20258200" & i.ToString("00"), 41, "テストホース" & i,
                      289, "550", 332, "0", 335, i.ToString("00")))
        Next
        ' Each view of the page is tried in turn: odds, entry table, results and payouts.
        For Each strView As String In {"btnOdds1", "btnShutsubaHyo", "btnKekka", "btnHarai"}
            ' A kind 0 runner record with horse number 00 is stored before the page opens.
            Store(Rec(555, 1, "SE0", 4, "20261101", 12, BLANK, 28, "0", 29, "00"))
            frmRace = Open(BLANK)
            CType(frmRace.Controls.Find(strView, True).Single, Button).PerformClick()
            ' A kind 7 record for horse 00 then arrives while the page is open.
            Store(Rec(555, 1, "SE7", 4, "20261101", 12, BLANK, 28, "0", 29, "00"))
            ' The 0B12 reload makes each open page take in the new runner record.
            P.Main.GsbRealtimeFormReload("0B12")
            ' Both the first column's horse number and its name must be empty.
            Assert.Equal({"", ""}, {frmRace.pnlTateShutsubahyoSub.Controls("lblUmaban1").Text, frmRace.pnlTateShutsubahyoSub.Controls("pnlUmaban1").Controls("txtUmaMei1").Text})
            ' Closes the page before the next view, so each round opens a fresh page.
            P.Main.TlStrpLblExitMenu.PerformClick()
        Next
    End Sub

End Class
