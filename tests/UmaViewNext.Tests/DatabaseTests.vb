Imports System.IO
Imports System.Reflection
Imports UmaViewNext

''' <summary>
''' The master search frmDBS0010 (menu データベース) and the profile pages, on the sample data.
''' </summary>
<Collection("Program")>
Public Class DatabaseTests
    Implements IDisposable

    Private ReadOnly P As ProgramFixture
    Private ReadOnly MlstBefore As List(Of String)
    ''' <summary>
    ''' Shared, so one timer serves every instance of the test class. It raises Tick, which makes it
    ''' a Windows Forms timer. Its ticks are handled inside a modal dialog's message loop while
    ''' ShowDialog blocks the test, and that is how the dialogs get answered.
    ''' </summary>
    Private Shared WithEvents MobjDialogs As Timer
    ''' <summary>The kind (clsMasterCom.eSyubetsu) a jump list is answered with.</summary>
    Private Shared MintPick As Integer
    ''' <summary>Name and description the last lineage dialog (frmDBS0080) showed.</summary>
    Private Shared MstrLineage As String
    ''' <summary>The last jump list answered.</summary>
    Private Shared MfrmJumped As frmJumpList

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
        ProgramFixture.Messages.Clear()
        ' The captured answers from the previous test are reset, so no assertion can pass on stale
        ' values.
        MstrLineage = Nothing
        MfrmJumped = Nothing
        MlstBefore = P.PageNames()
        ' Created once at 50 ms and started here, it answers dialogs only while a test of this
        ' class runs.
        If MobjDialogs Is Nothing Then MobjDialogs = New Timer With {.Interval = 50}
        MobjDialogs.Start()
    End Sub

    ''' <summary>Closes the pages the test opened (menu 閉じる on the front page).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The dialogs of other test classes are theirs to answer.
        MobjDialogs.Stop()
        P.ClosePages(MlstBefore)
    End Sub

    <Fact>
    Public Sub Search_lists_the_names_starting_with_the_text_in_the_ticked_kinds()
        ' the list's rows are added on the page's own thread, where the grid reads them, not on the
        ' search's worker
        Dim frmSearch As frmDBS0010 = SearchPage()
        ' The grid's source table is watched during the search. InvokeRequired is true for any row
        ' change raised off the page's thread, and OrElse keeps it true once it is set.
        Dim dtList As DataTable = CType(frmSearch.dgvList.DataSource, DataTable)
        Dim blnOffThread As Boolean
        Dim subChanged As DataRowChangeEventHandler = Sub() blnOffThread = blnOffThread OrElse frmSearch.InvokeRequired
        AddHandler dtList.RowChanged, subChanged
        Dim strFound() As String = Search("アオ", 1, 2, 3, 4, 5, 6, 7)
        RemoveHandler dtList.RowChanged, subChanged
        Assert.Equal({"競走馬 アオゾラハート", "競走馬 アオゾラブルーム", "競走馬 アオゾラボーイ", "競走馬 アオゾララン", "馬主 アオゾラ"}, strFound)
        Assert.False(blnOffThread)
        ' an owner whose company name is its name is listed once
        Assert.Equal({"騎手 星野　健", "馬主 星野　健"}, Search("星野", 1, 2, 3, 4, 5, 6, 7))
        ' With kind 4 alone, five owner names contain that text.
        Assert.Equal(5, Search("株式会社", 4).Length)
        Assert.Equal({"繁殖馬 ノーブルセイル", "系統情報 ノーブルセイル"}, Search("ノーブルセイル", 6, 7))
    End Sub

    <Fact>
    Public Sub Prefix_search_starts_inside_the_names_and_stops_at_the_first_other_name()
        Assert.Equal({"競走馬 アオゾラブルーム"}, Search("アオゾラブ", 1))
    End Sub

    <Fact>
    Public Sub A_blank_text_or_no_ticked_kind_clears_the_list()
        Assert.NotEmpty(Search("アオ", 1))
        ' Text that is only spaces counts as blank.
        Assert.Empty(Search("  ", 1, 2, 3, 4, 5, 6, 7))
        Assert.Empty(Search("アオ"))
    End Sub

    <Fact>
    Public Sub Ticked_kinds_are_remembered_and_ticked_or_cleared_all_at_once()
        ' The search ticks only kinds 2 and 4. A new page instance then starts with exactly those
        ' boxes ticked, so the ticks outlive the page.
        Search("星野", 2, 4)
        Using frm As New frmDBS0010
            frm.Show()
            Assert.Equal({False, True, False, True, False, False, False}, Boxes(frm).Select(Function(c) c.Checked))
            frm.cmdAllcheck.PerformClick()
            Assert.All(Boxes(frm), Sub(c) Assert.True(c.Checked))
            frm.cmdAllCancel.PerformClick()
            Assert.All(Boxes(frm), Sub(c) Assert.False(c.Checked))
        End Using
    End Sub

    <Fact>
    Public Sub Selecting_a_row_opens_its_record()
        Search("星野", 2, 4)
        Dim frm As frmDBS0010 = SearchPage()
        ' Row 1 is the owner of the two rows this search gives, and cmdSentaku opens it under code
        ' 301006.
        frm.dgvList.CurrentCell = frm.dgvList.Rows(1).Cells("CATEGORY_NM")
        frm.cmdSentaku.PerformClick()
        Assert.Equal("星野　健", Opened(Of frmDBS0050)("301006").lblName.Text)
        ' A code that does not exist for the kind gives the not-found message and no page.
        P.Main.GsbOpenFromJumpList(2, "99999", SearchPage())
        Assert.Contains("飛び先がみつかりません。", ProgramFixture.Messages)
    End Sub

    <Fact>
    Public Sub Racehorse_profile()
        Dim frm As frmDBS0020 = Open(Of frmDBS0020)(1, "2023100082")
        Assert.Equal({"アオゾラハート", "竹谷", "ゆきどけファーム", "アオゾラ", "青空＋心", "736,900円"},
                     {frm.lblName.Text.Trim, frm.lblChoukyoshi.Text, frm.lblBreeder.Text, frm.lblBanushi.Text, frm.lblOrigin.Text, frm.lblHonshouHeichi.Text})
    End Sub

    <Fact>
    Public Sub Pedigree_puts_the_14_ancestors_in_their_slots()
        Dim frm As frmDBS0013 = Child(Of frmDBS0013)(Open(Of frmDBS0020)(1, "2023100082").spcKetto)
        Assert.Equal("父：ゴールドメリディアン", frm.lblUmaF.Text)
        Assert.Equal("母：ノーブルノヴァ", frm.lblUmaFM.Text)
        Assert.StartsWith("父：ラッキーブリーズ" & vbCrLf & "　 〔ラッキーブリーズ系〕", frm.lblUmaFMF.Text)
        Assert.Equal("母：ノーブルリバー", frm.lblUmaMMM.Text)
    End Sub

    <Fact>
    Public Sub An_ancestor_opens_its_breeding_record_or_lineage()
        Dim frm As frmDBS0013 = Child(Of frmDBS0013)(Open(Of frmDBS0020)(1, "2023100082").spcKetto)
        ' The sire opens as a breeding record, page frmDBS0070 under its breeding code.
        DoubleClick(frm.lblUmaF)
        Assert.Equal("ゴールドメリディアン", Opened(Of frmDBS0070)("1000000038").lblName.Text)
        ' a founding sire has both: the jump list asks
        MintPick = clsMasterCom.eSyubetsu.KEITO
        ' The timer answers the jump list with the lineage row, and the lineage dialog's text is
        ' captured as the timer closes it.
        DoubleClick(frm.lblUmaFFF)
        Assert.StartsWith("ロイヤルフォレスト系 ロイヤルフォレストは", MstrLineage)
    End Sub

    <Fact>
    Public Sub Placing_counts_overall_by_track_and_by_going()
        Dim frm As frmDBS0020 = Open(Of frmDBS0020)(1, "2023100082")
        frm.btnChaku.PerformClick()
        Dim frm14 As frmDBS0014 = Child(Of frmDBS0014)(frm.spcChaku)
        ' The columns are 1st to 5th and outside the top five: 1 + 3 + 2 + 0 + 0 + 3 = 9 starts.
        Assert.Equal("総合着回数 1 3 2 0 0 3", Cells(frm14.dgvChakukai, 0))
        ' From those counts: 1/9 = 11.11 for wins, (1 + 3)/9 = 44.44 for the top two, and (1 + 3 +
        ' 2)/9 = 66.67 for the top three.
        Assert.Equal("11.11 44.44 66.67", Cells(frm14.dgvSyoritsu, 0))
        Assert.Equal("芝2200ｍ以下 1 3 2 0 0 3", Cells(frm14.dgvKyoriChakukai, 1))
        frm.btnChakuBaba.PerformClick()
        Assert.Equal("芝・右回りコース 1 3 2 0 0 3", Cells(Child(Of frmDBS0012)(frm.spcChakuBaba).dgvChakukai, 1))
        frm.btnChakuJotai.PerformClick()
        Assert.Equal("芝・良馬場 1 3 2 0 0 3", Cells(Child(Of frmDBS0012)(frm.spcChakuJotai).dgvChakukai, 0))
    End Sub

    <Fact>
    Public Sub Race_results_list_the_horses_runs()
        Dim frm As frmDBS0020 = Open(Of frmDBS0020)(1, "2023100082")
        frm.btnRace.PerformClick()
        Dim dgv As DataGridView = Child(Of frmDBS0015)(frm.spcRace).dgvRace
        Assert.Equal(1, dgv.Rows.Count)
        Assert.Equal({"阪神", "2着", "氷華特別"}, {"RACE_JYO", "RACE_CHAKUJUN", "RACE_NAME"}.Select(Function(c) CStr(dgv.Rows(0).Cells(c).Value).Trim))
    End Sub

    <Fact>
    Public Sub A_result_row_opens_the_race()
        Dim frm As frmDBS0020 = Open(Of frmDBS0020)(1, "2023100082")
        frm.btnRace.PerformClick()
        Dim dgv As DataGridView = Child(Of frmDBS0015)(frm.spcRace).dgvRace
        dgv.CurrentCell = dgv.Rows(0).Cells("RACE_JYO")
        ' The arguments give column 1 and row 0 with a left double click, raised through the
        ' grid's own protected method.
        Raise(dgv, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(1, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
        Assert.NotNull(Opened(Of frmSBH0020)("2026121309050410"))
    End Sub

    <Fact>
    Public Sub The_trainer_breeder_and_owner_open()
        Dim frm As frmDBS0020 = Open(Of frmDBS0020)(1, "2023100082")
        DoubleClick(frm.lblChoukyoshi)
        DoubleClick(frm.lblBreeder)
        DoubleClick(frm.lblBanushi)
        ' Each double click opens its own page, so all three are found afterwards by their codes.
        Assert.Equal({"竹谷　誠", "ゆきどけファーム", "アオゾラ"},
                     {Opened(Of frmDBS0040)("02004").lblName.Text, Opened(Of frmDBS0060)("00040005").lblName.Text, Opened(Of frmDBS0050)("301001").lblName.Text})
    End Sub

    <Fact>
    Public Sub Jockey_profile()
        Dim frm As frmDBS0030 = Open(Of frmDBS0030)(2, "01006")
        Assert.Equal({"星野　健　（☆）", "千草", "ハジマリノウマ", "ツキカゲベル"},
                     {frm.lblName.Text, frm.lblChoukyoshi.Text, frm.lblHKijoHeichiUma.Text, frm.lblJushoShoriUma1.Text})
        Assert.Contains("ジュニアスター杯", frm.lblJushoShoriRace1.Text)
    End Sub

    <Fact>
    Public Sub Jockey_statistics_per_period_and_kind()
        Dim frm As frmDBS0030 = Open(Of frmDBS0030)(2, "01006")
        Assert.Equal("4,370,000円", Child(Of frmDBS0011)(frm.spcHon).lblHonSyokinTotal.Text)
        frm.btnZen.PerformClick()
        frm.btnZenShogai.PerformClick()
        ' The period button shows pnlZen in place of pnlHon.
        Assert.True(frm.pnlZen.Visible AndAlso Not frm.pnlHon.Visible)
        Dim frm11 As frmDBS0011 = Child(Of frmDBS0011)(frm.spcZen)
        Assert.Equal("1,330,000円", frm11.lblHonSyokinTotal.Text)
        ' The sixth column counts starts outside the top five, not a total: 14 + 16 + 14 + 16 + 16
        ' = 76, not 96.
        Assert.Equal("着回数 14 16 14 16 16 96", Cells(frm11.dgvChakukai, 0))
        frm.btnRui.PerformClick()
        frm.btnRuiKyori.PerformClick()
        Assert.Equal("芝1600ｍ以下 184 185 185 186 186 1114", Cells(Child(Of frmDBS0012)(frm.spcRui).dgvChakukai, 0))
        ' after the clicks the page still lays out its panels
        AssertFollowsWiderWindow(frm, frm.pnlBody)
    End Sub

    <Fact>
    Public Sub A_graded_win_opens_its_horse_and_the_stable_trainer_opens()
        Dim frm As frmDBS0030 = Open(Of frmDBS0030)(2, "01006")
        MintPick = clsMasterCom.eSyubetsu.UMA
        DoubleClick(frm.lblJushoShoriUma1)
        Assert.Equal("ツキカゲベル", Opened(Of frmDBS0020)("2024100095").lblName.Text.Trim)
        ' the answered jump list is disposed
        Assert.True(MfrmJumped.IsDisposed)
        DoubleClick(frm.lblChoukyoshi)
        Assert.Equal("千草　涼", Opened(Of frmDBS0040)("02007").lblName.Text)
    End Sub

    <Fact>
    Public Sub Trainer_profile_statistics_and_graded_win()
        Dim frm As frmDBS0040 = Open(Of frmDBS0040)(3, "02007")
        Assert.Contains("星霜カップ", frm.lblJushoShoriRace1.Text)
        frm.btnRui.PerformClick()
        frm.btnRuiShogai.PerformClick()
        Assert.True(frm.pnlRui.Visible AndAlso Not frm.pnlHon.Visible)
        Assert.Equal("着回数 148 150 148 150 150 900", Cells(Child(Of frmDBS0011)(frm.spcRui).dgvChakukai, 0))
        MintPick = clsMasterCom.eSyubetsu.UMA
        DoubleClick(frm.lblJushoShoriUma1)
        Assert.Equal("ホシフルキッド", Opened(Of frmDBS0020)("2021100072").lblName.Text.Trim)
        Assert.True(MfrmJumped.IsDisposed)
    End Sub

    <Fact>
    Public Sub Owner_profile_with_silks()
        Dim frm As frmDBS0050 = Open(Of frmDBS0050)(4, "301006")
        Assert.Equal({"星野　健", "白，赤星散，白袖", "240,000円"}, {frm.lblName.Text, frm.lblFukusyoku.Text, frm.lblHonSyokinTotal.Text})
        ' Only the presence of the silks image is checked, not its content.
        Assert.NotNull(frm.PicShobuFuku.Image)
    End Sub

    <Fact>
    Public Sub Breeder_profile()
        Dim frm As frmDBS0060 = Open(Of frmDBS0060)(5, "00040004")
        Assert.Equal({"あおば牧場", "(有)あおば牧場", "新ひだか町"}, {frm.lblName.Text, frm.lblName_Co.Text, frm.lblAddress.Text})
        AssertFollowsWiderWindow(frm, frm.pnlBody)
    End Sub

    <Fact>
    Public Sub Breeding_horse_pedigree_from_the_breeding_records()
        ' a mare that never raced: slot i's parents are slots 2i+2 and 2i+3
        Dim frm As frmDBS0070 = Open(Of frmDBS0070)(6, "2000000041")
        Dim frm13 As frmDBS0013 = Child(Of frmDBS0013)(frm.spcKetto)
        Assert.Equal({"ブルーガーデン", "父：ワイルドリバー", "母：グランドノヴァ", "母：ノーブルリバー"},
                     {frm.lblName.Text, frm13.lblUmaF.Text, frm13.lblUmaFM.Text, frm13.lblUmaMM.Text})
        Assert.StartsWith("父：ミスティセイル", frm13.lblUmaMF.Text)
    End Sub

    <Fact>
    Public Sub A_breeding_horse_that_raced_opens_its_racing_record()
        Dim frm As frmDBS0070 = Open(Of frmDBS0070)(6, "1000000038")
        ' The racing-record button shows for this breeding horse that raced; the one opened at the
        ' end of the test, which never raced, hides it.
        Assert.True(frm.btnKyosoba.Visible)
        frm.btnKyosoba.PerformClick()
        Assert.Contains("2020/12/25", Opened(Of frmDBS0020)("2015109037").lblDelDate.Text)
        Assert.False(Open(Of frmDBS0070)(6, "1000000002").btnKyosoba.Visible)
    End Sub

    <Fact>
    Public Sub Lineage_dialog_and_a_missing_lineage()
        ' Kind 7 opens the lineage dialog, which the timer reads and closes. A code with no
        ' lineage gives the not-found message and no dialog.
        P.Main.GsbOpenFromJumpList(7, "1000000004", SearchPage())
        Assert.StartsWith("ミスティセイル系 ミスティセイルは", MstrLineage)
        MstrLineage = Nothing
        P.Main.GsbOpenFromJumpList(7, "1000000038", SearchPage())
        Assert.Null(MstrLineage)
        Assert.Contains("飛び先がみつかりません。", ProgramFixture.Messages)
    End Sub

    ' ---- helpers

    ''' <summary>
    ''' The search page. Its Load opens the settings database next to the exe (frmDBS0010.vb:30), so the
    ''' test host gets a copy of the fixture's there first.
    ''' </summary>
    Private Function SearchPage() As frmDBS0010
        ' While the fixture's settings folder is not the one beside the exe, every call deletes
        ' that folder and copies the fixture's files in again, so nothing left from an earlier
        ' call remains.
        If mdlUmaCmn.clsUmaDb.FolderPath <> Application.StartupPath & "\UmaNextDb" Then
            Dim strTo As String = Path.Combine(Application.StartupPath, "UmaNextDb")
            If Directory.Exists(strTo) Then Directory.Delete(strTo, True)
            Directory.CreateDirectory(strTo)
            For Each strFile As String In Directory.GetFiles(mdlUmaCmn.clsUmaDb.FolderPath)
                File.Copy(strFile, Path.Combine(strTo, Path.GetFileName(strFile)))
            Next
        End If
        ' The menu is clicked only when no search page is open, so repeated calls reuse one page.
        If P.Page(Of frmDBS0010)() Is Nothing Then P.Main.TlStrpLblDataBase.PerformClick()
        Return P.Page(Of frmDBS0010)()
    End Function

    ''' <summary>Searches the text in the ticked kinds (1 競走馬 … 7 系統情報); "種別 名前" per row.</summary>
    Private Function Search(ByVal VstrText As String, ParamArray VintKinds() As Integer) As String()
        Dim frm As frmDBS0010 = SearchPage()
        For i As Integer = 0 To 6
            ' Box i stands for kind i + 1; every kind not passed is unticked.
            Boxes(frm)(i).Checked = VintKinds.Contains(i + 1)
        Next
        frm.txtSearch.Text = VstrText
        frm.cmdHyoji.PerformClick()
        ' Each row reads as the kind name, a space, then the master name.
        Return frm.dgvList.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells("CATEGORY_NM").Value} {r.Cells("MASTER_NM").Value}").ToArray
    End Function

    Private Shared Function Boxes(ByVal VfrmSearch As frmDBS0010) As CheckBox()
        With VfrmSearch
            ' This order fixes the kind numbers 1 to 7 that Search uses.
            Return {.chkKyousouba, .chkKishu, .chkchoukyoushi, .chkBanushui, .chkSeisansha, .chkHanShokuba, .chkKeito}
        End With
    End Function

    ''' <summary>Opens a record as the jump list does (kind 1-6) and returns its page.</summary>
    Private Function Open(Of T As Form)(ByVal VintKind As Integer, ByVal VstrCode As String) As T
        P.Main.GsbOpenFromJumpList(VintKind, VstrCode, SearchPage())
        Return Opened(Of T)(VstrCode)
    End Function

    ''' <summary>The open page of type T for a code (pages are named after their form and key).</summary>
    Private Function Opened(Of T As Form)(ByVal VstrKey As String) As T
        ' A page is found by name: frmDBS0050 with key 301006 is named frmDBS0050301006.
        Return P.Main.SpcMain.Panel2.Controls.OfType(Of T).FirstOrDefault(Function(f) f.Name = GetType(T).Name & VstrKey)
    End Function

    ''' <summary>The sub-form in front in a page's split container.</summary>
    Private Shared Function Child(Of T As Form)(ByVal VspcArea As SplitContainer) As T
        ' Takes the first control in Panel2; the cast fails if that control is not a T.
        Return CType(VspcArea.Panel2.Controls(0), T)
    End Function

    Private Shared Function Cells(ByVal VdgvGrid As DataGridView, ByVal VintRow As Integer) As String
        ' Only visible cells count, by their formatted text, trimmed and joined with single
        ' spaces.
        Return String.Join(" ", VdgvGrid.Rows(VintRow).Cells.Cast(Of DataGridViewCell).Where(Function(c) c.Visible).Select(Function(c) CStr(c.FormattedValue).Trim))
    End Function

    ''' <summary>Widens the main window a little: the page's docked panel must follow it. The width is restored.</summary>
    Private Sub AssertFollowsWiderWindow(ByVal VfrmPage As Form, ByVal VpnlFill As Control)
        ' The width is restored in Finally. Messages are pumped after each change so the layout
        ' settles before the assert and before the next test.
        Dim intWidth As Integer = P.Main.Width
        Try
            P.Main.Width += 40
            ProgramFixture.DoEvents()
            Assert.Equal(VfrmPage.ClientSize.Width, VpnlFill.Width)
        Finally
            P.Main.Width = intWidth
            ProgramFixture.DoEvents()
        End Try
    End Sub

    ''' <summary>Raises a control's own On… event method, as the mouse would.</summary>
    Private Shared Sub Raise(ByVal VctlTarget As Control, ByVal VstrMethod As String, ByVal VobjArgs As EventArgs)
        ' GetMethod searches the control's runtime type; NonPublic with Instance finds the
        ' protected On… methods it inherits.
        VctlTarget.GetType.GetMethod(VstrMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(VctlTarget, {VobjArgs})
    End Sub

    Private Shared Sub DoubleClick(ByVal VctlTarget As Control)
        ' Left button, two clicks, at position 0,0.
        Raise(VctlTarget, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
    End Sub

    ''' <summary>Answers the modal jump list (row of kind MintPick) and closes the lineage dialog.</summary>
    Private Shared Sub MobjDialogs_Tick(sender As Object, e As EventArgs) Handles MobjDialogs.Tick
        ' ToArray takes a snapshot, because answering a dialog closes forms while the loop is
        ' running.
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToArray
            ' Only visible forms are answered; a dialog that is not yet shown is left for a later
            ' tick.
            If Not frmOpen.Visible Then Continue For
            If TypeOf frmOpen Is frmJumpList Then
                MfrmJumped = CType(frmOpen, frmJumpList)
                With MfrmJumped
                    ' The first row whose SYUBETSUCODE equals MintPick becomes current before
                    ' cmdSentaku, so that kind's record opens.
                    .dgvJumplist.CurrentCell = .dgvJumplist.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("SYUBETSUCODE").Value) = MintPick).Cells("SYUBETSU")
                    .cmdSentaku.PerformClick()
                End With
            ElseIf TypeOf frmOpen Is frmDBS0080 Then
                With CType(frmOpen, frmDBS0080)
                    ' The lineage name and its description are kept, joined by a space, before the
                    ' dialog is closed.
                    MstrLineage = .lblName.Text & " " & .txtSetsumei.Text
                    .cmdClose.PerformClick()
                End With
            End If
        Next
    End Sub

End Class
