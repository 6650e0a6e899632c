Imports UmaViewNext

''' <summary>
''' Special registrations: menu 特別登録馬 lists the races with nominations from today
''' on (frmTTB0010); a race opens its nominated horses (frmTTB0020), whose rows jump to a horse or
''' its trainer. The tests write their own races at 東京 (05), dated from the day they run.
''' </summary>
<Collection("Program")>
Public Class TokuumaTests

    Private ReadOnly P As ProgramFixture

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
        ' Yesterday (not listed); today 11R with two horses (trainer 02001 of the sample masters, and
        ' one that no master knows); tomorrow 10R with none.
        WriteTK(Today.AddDays(-1), "11", "A", "昨日ステークス", 0)
        WriteTK(Today, "11", "A", "今日ステークス", 2)
        WriteTK(Today.AddDays(1), "10", "E", "明日特別", 0)
    End Sub

    ''' <summary>A TK record (layout lib/UmaJVData JV_TK_TOKUUMA) for 東京 5回1日, with VintHorses nominees.</summary>
    Private Shared Sub WriteTK(ByVal VdteDay As Date, ByVal VstrRace As String, ByVal VstrGrade As String, ByVal VstrName As String, ByVal VintHorses As Integer)
        Dim bytRec() As Byte = Enumerable.Repeat(CByte(32), 21657).ToArray
        Put(bytRec, 1, "TK2" & Today.ToString("yyyyMMdd") & VdteDay.ToString("yyyyMMdd") & "050501" & VstrRace,
            28, "10000", 33, VstrName, 611, "0000", 615, VstrGrade & "13A001000000000000000", 637, "160017",
            653, VintHorses.ToString("000"))
        Dim strHorses() As String = {"0012024100001テストホース", "0022024100002チホウホース"}
        Dim strRest() As String = {"001102001アサクラ5700", "002209999架空    5501"}
        For i As Integer = 0 To VintHorses - 1
            Put(bytRec, 656 + 70 * i, strHorses(i), 656 + 70 * i + 49, strRest(i))
        Next
        Assert.Equal(0, mdlUmaCmn.clsJvnDb.GfnDataWrite("JV_TK_TOKUUMA", bytRec, True))
    End Sub

    ''' <summary>Menu 特別登録馬: the list page.</summary>
    Private Function OpenList() As frmTTB0010
        P.Main.TlStrpLblTokubetuUma.PerformClick()
        Dim frmList As frmTTB0010 = P.Page(Of frmTTB0010)()
        frmList.GfnReloadMain()
        Return frmList
    End Function

    ''' <summary>The list's rows of the tests' races (東京).</summary>
    Private Shared Function Rows(ByVal VfrmList As frmTTB0010) As List(Of DataGridViewRow)
        Return VfrmList.dgvList.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells("KEIBAJO_CD").Value) = "05").ToList
    End Function

    ''' <summary>Selects the list row of race VstrRace and presses 選択.</summary>
    Private Function OpenRace(ByVal VstrRace As String) As frmTTB0020
        Dim frmList As frmTTB0010 = OpenList()
        frmList.dgvList.CurrentCell = Rows(frmList).First(Function(r) CStr(r.Cells("R").Value).Trim = VstrRace & "R").Cells("NICHIJI")
        frmList.cmdSentaku.PerformClick()
        Return Application.OpenForms.OfType(Of frmTTB0020).FirstOrDefault(Function(f) f.Name = "frmTTB0020" & Today.ToString("yyyyMMdd") & "050501" & VstrRace)
    End Function

    <Fact>
    Public Sub List_shows_the_races_from_today_on()
        Dim lstRows As List(Of DataGridViewRow) = Rows(OpenList())

        Assert.Equal({Today.ToString("yyyy/MM/dd"), Today.AddDays(1).ToString("yyyy/MM/dd")}, lstRows.Select(Function(r) CStr(r.Cells("NICHIJI").Value)).OrderBy(Function(s) s).ToArray)
        Dim rowToday As DataGridViewRow = lstRows.First(Function(r) CStr(r.Cells("RACE_MEI").Value) = "今日ステークス")
        Assert.Equal({"G1", "東京", " 5回", " 1日", "11R", "1600ｍ", "芝"},
                     {"GRADE_MEI", "KEIBAJO_MEI", "KAISU", "NISSU", "R", "KYORI", "BABA_MEI"}.Select(Function(c) CStr(rowToday.Cells(c).Value)).ToArray)
    End Sub

    <Fact>
    Public Sub Sort_orders_the_list_by_the_chosen_key()
        Dim frmList As frmTTB0010 = OpenList()
        Dim Column = Function(strCol As String) frmList.dgvList.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(strCol).Value)).ToList

        frmList.cmbSort.SelectedValue = 3   ' 種別 (昇順)
        Assert.Equal(Column("GRADE_SORT").OrderBy(Function(s) s, StringComparer.Ordinal), Column("GRADE_SORT"))
        frmList.cmbSort.SelectedValue = 6   ' 競馬場 (降順)
        Assert.Equal(Column("KEIBAJO_CD").OrderByDescending(Function(s) s, StringComparer.Ordinal), Column("KEIBAJO_CD"))
    End Sub

    <Fact>
    Public Sub Select_opens_the_races_page_or_says_it_has_no_horses()
        Assert.NotNull(OpenRace("11"))

        ProgramFixture.Messages.Clear()
        Assert.Null(OpenRace("10"))
        Assert.Contains("飛び先がみつかりません。", ProgramFixture.Messages)
    End Sub

    <Fact>
    Public Sub Race_page_lists_the_nominated_horses()
        Dim frmRace As frmTTB0020 = OpenRace("11")

        Assert.StartsWith(Today.ToString("yyyy/MM/dd"), frmRace.lblKikan.Text)
        Assert.Equal("11R 第5回東京1日目", frmRace.lblBasho.Text)
        ' The trainer's name comes from the master, else from the nomination (short name).
        Assert.Equal({"1|テストホース|朝倉　陽菜|57.0kg|", "2|チホウホース|架空|55.0kg|地方馬"},
                     frmRace.dgvList.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", {"colNo", "colBAMEI", "colCHOKYOSHI", "colFUTAN", "colKORYU_KBN"}.Select(Function(c) CStr(r.Cells(c).Value).Trim))).ToArray)
    End Sub

    <Fact>
    Public Sub Select_on_a_horse_jumps_to_its_trainer()
        Dim frmRace As frmTTB0020 = OpenRace("11")
        frmRace.dgvList.CurrentCell = frmRace.dgvList.Rows(0).Cells("colBAMEI")
        Dim lstChoices As New List(Of String)
        ' The jump list is modal: choose its trainer row while it is shown.
        Dim tmrChoose As New Timer With {.Interval = 50}
        AddHandler tmrChoose.Tick, Sub()
                                       Dim frmJump As frmJumpList = Application.OpenForms.OfType(Of frmJumpList).FirstOrDefault
                                       If frmJump Is Nothing OrElse Not frmJump.Visible Then Return
                                       tmrChoose.Stop()
                                       lstChoices.AddRange(frmJump.dgvJumplist.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("SYUBETSU").Value)))
                                       frmJump.dgvJumplist.CurrentCell = frmJump.dgvJumplist.Rows(1).Cells("SYUBETSU")
                                       frmJump.cmdSentaku.PerformClick()
                                   End Sub
        tmrChoose.Start()
        frmRace.cmdSentaku.PerformClick()
        tmrChoose.Dispose()

        Assert.Equal({"競走馬", "調教師"}, lstChoices)
        Assert.Equal("02001", P.Page(Of frmDBS0040)().Code)
    End Sub

End Class
