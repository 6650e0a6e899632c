Imports System.Reflection
Imports UmaViewNext

''' <summary>
''' Jobs J101-J104: the hidden menu 分析 (frmSRH0010, three-step choice) and the leading ranking frmSRH0020.
''' </summary>
<Collection("Program")>
Public Class AnalysisTests
    Implements IDisposable

    Private ReadOnly P As ProgramFixture
    Private ReadOnly MlstBefore As List(Of String)

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
        ProgramFixture.Messages.Clear()
        MlstBefore = P.Main.SpcMain.Panel2.Controls.Cast(Of Control).Select(Function(c) c.Name).ToList
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Do While P.Main.SpcMain.Panel2.Controls.Count > 0 AndAlso Not MlstBefore.Contains(P.Main.SpcMain.Panel2.Controls(0).Name)
            Dim ctlFront As Control = P.Main.SpcMain.Panel2.Controls(0)
            P.Main.TlStrpLblExitMenu.PerformClick()
            If P.Main.SpcMain.Panel2.Controls.Contains(ctlFront) Then Exit Do
        Loop
    End Sub

    ''' <summary>Runs the 分析 handler (the item stays hidden: its Click is raised as the tool strip would) and
    ''' makes the three choices by index; returns the ranking page.</summary>
    Private Function Ranking(ByVal VintJoken2 As Integer, ByVal VintJoken3 As Integer) As frmSRH0020
        Assert.False(P.Main.TlStrpLblAnalyze.Visible)
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(P.Main.TlStrpLblAnalyze, {EventArgs.Empty})
        Dim frmSel As frmSRH0010 = P.Page(Of frmSRH0010)()
        Assert.NotNull(frmSel)
        frmSel.lstJoken1.SelectedIndex = 0
        frmSel.cmdSentaku.PerformClick()
        frmSel.lstJoken2.SelectedIndex = VintJoken2
        frmSel.cmdSentaku.PerformClick()
        frmSel.lstJoken3.SelectedIndex = VintJoken3
        frmSel.cmdSentaku.PerformClick()
        ProgramFixture.DoEvents()
        Return P.Page(Of frmSRH0020)()
    End Function

    Private Shared Function Rows(ByVal VfrmRank As frmSRH0020, ByVal ParamArray VstrCols() As String) As String()
        Return VfrmRank.dgvList.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", VstrCols.Select(Function(c) CStr(r.Cells(c).Value)))).ToArray
    End Function

    <Fact>
    Public Sub J101_three_choices_list_the_conditions_and_open_the_ranking()
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(P.Main.TlStrpLblAnalyze, {EventArgs.Empty})
        Dim frmSel As frmSRH0010 = P.Page(Of frmSRH0010)()
        frmSel.lstJoken1.SelectedIndex = 0
        frmSel.cmdSentaku.PerformClick()
        Assert.Equal({"騎手", "調教師", "生産者", "馬主", "種牡馬", "ブルードメアサイヤー"}, frmSel.lstJoken2.Items.Cast(Of String).ToArray)
        frmSel.lstJoken2.SelectedIndex = 1
        frmSel.cmdSentaku.PerformClick()
        Assert.Equal({"今年", "去年", "通算勝利数"}, frmSel.lstJoken3.Items.Cast(Of String).ToArray)
        frmSel.lstJoken3.SelectedIndex = 1
        frmSel.cmdSentaku.PerformClick()
        Dim frmRank As frmSRH0020 = P.Page(Of frmSRH0020)()
        Assert.NotNull(frmRank)
        Assert.Equal("調教師", frmRank.GstrJoken2)
        Assert.Empty(ProgramFixture.Messages)
    End Sub

    <Fact>
    Public Sub J102_ranking_of_this_year_jockeys()
        Dim frmRank As frmSRH0020 = Ranking(0, 0)
        Dim strRows() As String = Rows(frmRank, "Rank", "Namae", "Kubun", "Shozoku", "Chaku1", "Kaisu", "Win")
        Assert.Equal(12, strRows.Length)
        Assert.Empty(ProgramFixture.Messages)
        Assert.Equal("", String.Join(vbLf, strRows))
    End Sub

End Class
