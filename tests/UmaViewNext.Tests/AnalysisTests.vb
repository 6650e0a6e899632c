Imports System.Reflection
Imports UmaViewNext

''' <summary>
''' The hidden menu 分析 (frmSRH0010, three-step choice) and the leading ranking frmSRH0020.
''' </summary>
<Collection("Program")>
Public Class AnalysisTests
    Implements IDisposable

    ''' <summary>
    ''' The fixture is shared by the whole collection, so its pages stay open across tests.
    ''' </summary>
    Private ReadOnly P As ProgramFixture
    ''' <summary>
    ''' The page names open before the test; Dispose closes only the pages added since.
    ''' </summary>
    Private ReadOnly MlstBefore As List(Of String)

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
        ' Messages lives in the shared fixture, so it is cleared here and each test sees only its
        ' own messages.
        ProgramFixture.Messages.Clear()
        MlstBefore = P.PageNames()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        P.ClosePages(MlstBefore)
    End Sub

    ''' <summary>Runs the 分析 handler (the item stays hidden: its Click is raised as the tool strip would) and
    ''' makes the three choices by index; returns the ranking page.</summary>
    Private Function Ranking(ByVal VintJoken2 As Integer, ByVal VintJoken3 As Integer) As frmSRH0020
        Assert.False(P.Main.TlStrpLblAnalyze.Visible)
        ' OnClick is protected, so it is invoked by reflection; the 分析 handler runs even though
        ' the item is hidden.
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(P.Main.TlStrpLblAnalyze, {EventArgs.Empty})
        Dim frmSel As frmSRH0010 = P.Page(Of frmSRH0010)()
        Assert.NotNull(frmSel)
        frmSel.lstJoken1.SelectedIndex = 0
        ' Each choice is confirmed with the same button before the next list is set. The second
        ' and third lists are read only after the click before them.
        frmSel.cmdSentaku.PerformClick()
        frmSel.lstJoken2.SelectedIndex = VintJoken2
        frmSel.cmdSentaku.PerformClick()
        frmSel.lstJoken3.SelectedIndex = VintJoken3
        frmSel.cmdSentaku.PerformClick()
        ' Pumps pending messages so the ranking page opened by the last click is in place before
        ' it is looked up.
        ProgramFixture.DoEvents()
        Return P.Page(Of frmSRH0020)()
    End Function

    Private Shared Function Rows(ByVal VfrmRank As frmSRH0020, ByVal ParamArray VstrCols() As String) As String()
        ' Joins the named cells of each row with single spaces. An empty cell adds nothing between
        ' its two spaces, which is why an empty Kubun shows as a double space in the expected
        ' rows.
        Return VfrmRank.dgvList.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", VstrCols.Select(Function(c) CStr(r.Cells(c).Value)))).ToArray
    End Function

    <Fact>
    Public Sub Three_choices_list_the_conditions_and_open_the_ranking()
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(P.Main.TlStrpLblAnalyze, {EventArgs.Empty})
        Dim frmSel As frmSRH0010 = P.Page(Of frmSRH0010)()
        frmSel.lstJoken1.SelectedIndex = 0
        frmSel.cmdSentaku.PerformClick()
        ' The index of this list is the second argument of Ranking: 0 gives jockeys, 2 breeders, 3
        ' owners.
        Assert.Equal({"騎手", "調教師", "生産者", "馬主", "種牡馬", "ブルードメアサイヤー"}, frmSel.lstJoken2.Items.Cast(Of String).ToArray)
        frmSel.lstJoken2.SelectedIndex = 1
        frmSel.cmdSentaku.PerformClick()
        Assert.Equal({"今年", "去年", "通算勝利数"}, frmSel.lstJoken3.Items.Cast(Of String).ToArray)
        frmSel.lstJoken3.SelectedIndex = 1
        frmSel.cmdSentaku.PerformClick()
        Dim frmRank As frmSRH0020 = P.Page(Of frmSRH0020)()
        Assert.NotNull(frmRank)
        ' GstrJoken2 carries the text of the second choice over to the ranking page.
        Assert.Equal("調教師", frmRank.GstrJoken2)
        Assert.Empty(ProgramFixture.Messages)
    End Sub

    ''' <summary>Replaces sample jockey records (KS, found by name) with patched copies (1-based byte position,
    ''' text, ...) while VsubRun runs, then writes the originals back.</summary>
    Private Sub WithJockeys(ByVal VdicPatch As Dictionary(Of String, Object()), ByVal VsubRun As Action)
        ' Reads the whole JV_KS_KISYU table and keeps the records whose name field has a patch. It
        ' writes patched copies, runs VsubRun, and writes the originals back in Finally. That way
        ' a failing assertion still restores the shared sample data for later tests.
        Dim clsDb As AMSDatabase.AMSDatabase = mdlUmaCmn.clsJvnDb
        Dim lstOld As New List(Of String)
        Dim strRec As String = ""
        Dim intMode As AmsDb.AmsDb.READMODE = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL
        ' An empty key with READ_KEY_EQUAL and then NEXT walks every record; any non-zero result
        ' ends the walk.
        Do While clsDb.GfnDataSelect("JV_KS_KISYU", 0, {}, AmsDb.AmsDb.COMPPARE.EQUAL, intMode, strRec) = 0
            ' The name is the 34 SJIS bytes from 0-based byte offset 41, with its padding trimmed.
            If VdicPatch.ContainsKey(SJIS.GetString(SJIS.GetBytes(strRec), 41, 34).Trim) Then lstOld.Add(strRec)
            intMode = AmsDb.AmsDb.READMODE.NEXT
        Loop
        ' Each patch name must match exactly one record. A missing or duplicated name fails here,
        ' before anything is written.
        Assert.Equal(VdicPatch.Count, lstOld.Count)
        Try
            For Each strOld As String In lstOld
                Dim bytRec() As Byte = SJIS.GetBytes(strOld)
                Dim objFields() As Object = VdicPatch(SJIS.GetString(bytRec, 41, 34).Trim)
                Put(bytRec, objFields)
                ' The copy keeps its primary key, so the write with True replaces the original
                ' record.
                Assert.Equal(0, clsDb.GfnDataWrite("JV_KS_KISYU", SJIS.GetString(bytRec), True))
            Next
            VsubRun()
        Finally
            For Each strOld As String In lstOld
                ' Return codes are not checked here, so one failed restore does not stop the
                ' others.
                clsDb.GfnDataWrite("JV_KS_KISYU", strOld, True)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub Ranking_of_this_year_jockeys_and_of_owners()
        Dim strRows() As String = Rows(Ranking(0, 0), "Rank", "Namae", "Kubun", "Shozoku", "Chaku1", "Kaisu", "Win", "CareerWins")
        ' Twelve jockeys qualify in the sample for this year.
        Assert.Equal(12, strRows.Length)
        Assert.Equal("1 桜庭　誠  美浦 81 953 8.50 660", strRows(0))
        ' equal 1st-5th counts share a rank and leave a gap
        Assert.Equal({"8 若葉　悠真  美浦 24 312 7.69 192", "8 雪村　隼人  栗東 24 312 7.69 192", "10 柳瀬　健  美浦 21 293 7.17 180"}, strRows.Skip(7).Take(3).ToArray)
        ' owners (BN): wins w, starts 10w+16, prize (w*1200 + w*80) x 100 yen in the sample
        Dim strOwners() As String = Rows(Ranking(3, 0), "Rank", "Namae", "Chaku1", "Kaisu", "SoSyokin")
        ' Using the owner formula: 14 wins give 10 x 14 + 16 = 156 starts and 14 x 1,280 x 100 =
        ' 1,792,000 yen. 11 wins give 126 starts and 1,408,000 yen, and the two owners on 11 share
        ' rank 2.
        Assert.Equal(10, strOwners.Length)
        Assert.Equal({"1 桜庭　健 14 156 1,792,000円", "2 アオゾラ 11 126 1,408,000円", "2 水沢　翔太 11 126 1,408,000円"}, strOwners.Take(3).ToArray)
        Assert.Empty(ProgramFixture.Messages)
    End Sub

    <Fact>
    Public Sub Affiliation_buttons_filter_the_rows()
        Dim frmRank As frmSRH0020 = Ranking(0, 0)
        frmRank.cmdMiho.PerformClick()
        ' The twelve rows split six and six between the two affiliations, and cmdZenkoku brings
        ' back all twelve.
        Assert.Equal(Enumerable.Repeat("美浦", 6), Rows(frmRank, "Shozoku"))
        frmRank.cmdRittou.PerformClick()
        Assert.Equal(Enumerable.Repeat("栗東", 6), Rows(frmRank, "Shozoku"))
        frmRank.cmdZenkoku.PerformClick()
        Assert.Equal(12, frmRank.dgvList.Rows.Count)
        ' With the breeder choice (index 2) the affiliation button is disabled.
        Assert.False(Ranking(2, 0).cmdMiho.Enabled)
    End Sub

    <Fact>
    Public Sub Status_boxes_filter_the_rows()
        Dim dicPatch As New Dictionary(Of String, Object()) From {
            {"霧島　光", {17, "1"}}, {"高嶺　航", {232, "香港"}}}
        WithJockeys(dicPatch,
            Sub()
                Dim frmRank As frmSRH0020 = Ranking(0, 0)
                ' With only the default box ticked, both patched jockeys drop out: 12 - 2 = 10.
                Assert.Equal(10, frmRank.dgvList.Rows.Count)
                frmRank.chkGenneki.Checked = False
                frmRank.chkInntai.Checked = True
                ' With only the retired box ticked, the only row left is the jockey whose byte 17
                ' was set to "1".
                Assert.Equal({"霧島　光 引退"}, Rows(frmRank, "Namae", "Kubun"))
                frmRank.chkSyoutai.Checked = True
                Assert.Equal({"霧島　光 引退", "高嶺　航 招待"}, Rows(frmRank, "Namae", "Kubun"))
                ' both are 栗東, so none of them under 美浦 whatever boxes are ticked
                frmRank.chkGenneki.Checked = True
                frmRank.cmdMiho.PerformClick()
                Assert.Equal(Enumerable.Repeat("美浦", 6), Rows(frmRank, "Shozoku"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Listed_for_this_or_last_year_with_two_starts_and_only_when_slot_0_is_this_year()
        ' 桜庭: one start this year; 千草: the record's slot 0 is last year's
        Dim dicPatch As New Dictionary(Of String, Object()) From {
            {"桜庭　誠", {1060, "000001" & New String("0"c, 66)}}, {"千草　蓮", {1016, "2025"}}}
        WithJockeys(dicPatch,
            Sub()
                Dim strNow() As String = Rows(Ranking(0, 0), "Namae")
                Dim strLast() As String = Rows(Ranking(0, 1), "Namae")
                Assert.Equal(10, strNow.Length)
                Assert.DoesNotContain("桜庭　誠", strNow)
                Assert.Contains("桜庭　誠", strLast)
                Assert.DoesNotContain("千草　蓮", strLast)
                Assert.Equal(11, strLast.Length)
            End Sub)
    End Sub

End Class
