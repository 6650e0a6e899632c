''' <summary>
''' Drives a three-level cascading choice across lstJoken1, lstJoken2 and lstJoken3, then passes the
''' chosen texts to GsbOpenForm with "SRH0020". Each press of cmdSentaku, or a left double-click on
''' a list, moves one level down: it fills the next list from MstrJoken2 or MstrJoken3 by the
''' indexes selected above it. When a level has nothing to offer, or the last list is confirmed, the
''' current choices are handed on. Selecting in or focusing an upper list clears and disables the
''' lists below it, so the choice always restarts from that level. MflgSentaku carries the decision
''' to hand on between these steps.
''' </summary>
Public Class frmSRH0010

    ''' <summary>
    ''' Second-level choices, one row per lstJoken1 index and nine columns. Empty strings are
    ''' skipped when the list is filled. A row starting with "選択できる条件はありません" marks a category with
    ''' no further choice.
    ''' </summary>
    Dim MstrJoken2(,) As String = {{"騎手", "調教師", "生産者", "馬主", "種牡馬",
                              "ブルードメアサイヤー", "",
                              "", ""}, {"競馬場別", "その他", "",
                                      "",
                                      "",
                                        "", "", "", ""}, {"Win5", "3連単", "3連複",
                                                            "馬単", "馬連", "ワイド", "枠連", "複勝", "単勝"},
                                                             {"選択できる条件はありません", "", "",
                                                            "", "", "", "", "", ""},
                                                            {"選択できる条件はありません", "", "",
                                                            "", "", "", "", "", ""},
                                                            {"選択できる条件はありません", "", "",
                                                            "", "", "", "", "", ""},
                                                            {"選択できる条件はありません", "", "",
                                                            "", "", "", "", "", ""}}


    ''' <summary>
    ''' Third-level choices. Column 0 holds the lstJoken1 index and column 1 holds the lstJoken2
    ''' index, both as text. Columns 2 onward hold the entries to list. For example, row
    ''' {"0","1",...} gives three items for lstJoken1 index 0 and lstJoken2 index 1.
    ''' </summary>
    Dim MstrJoken3(,) As String = {{"0", "0", "今年",
                                    "去年", "通算勝利数", "", "", "", "", ""},
                                    {"0", "1", "今年", "去年", "通算勝利数",
                                    "", "", "", "", ""},
                                    {"0", "2", "今年",
                                    "通算勝利数", "", "", "", "", "", ""},
                                    {"0", "3", "今年",
                                    "通算勝利数", "", "", "", "", "", ""},
                                    {"0", "4", "馬名",
                                    "系統", "", "", "", "", "", ""},
                                  {"1", "0", "札幌競馬場",
                                   "函館競馬場",
                                  "福島競馬場",
                                  "中山競馬場",
                                  "東京競馬場",
                                  "京都競馬場",
                                  "阪神競馬場",
                                  "小倉競馬場"},
                                {"1", "1", "芝コース", "ダートコース",
                                "GⅠレース", "", "", "", "", ""},
                                 {"2", "-1", "選択できる条件はありません", "", "",
                                                            "", "", "", "", ""},
                                                            {"3", "-1", "選択できる条件はありません", "", "",
                                                            "", "", "", "", ""},
                                                              {"4", "-1", "選択できる条件はありません", "", "",
                                                             "", "", "", "", ""},
                                                             {"5", "-1", "選択できる条件はありません", "", "",
                                                            "", "", "", "", ""},
                                                              {"6", "-1", "選択できる条件はありません", "", "",
                                                            "", "", "", "", ""},
                                                              {"7", "-1", "選択できる条件はありません", "", "",
                                                             "", "", "", "", ""}}


    ''' <summary>
    ''' True when the current choice should be handed on to SRH0020, and False while a lower list
    ''' still needs filling.
    ''' </summary>
    Dim MflgSentaku As Boolean = False


    ''' <summary>
    ''' Starts on the first category, with both lower lists emptied and disabled, so the first press
    ''' of cmdSentaku fills lstJoken2.
    ''' </summary>
    Private Sub frmSRH0010_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstJoken1.SelectedIndex = 0
        lstJoken2.Items.Clear()
        lstJoken3.Items.Clear()
        lstJoken2.Enabled = False
        lstJoken3.Enabled = False
    End Sub

    ''' <summary>
    ''' Returning to the top list drops every lower choice. Because lstJoken2 is disabled again, the
    ''' next press restarts at the first level.
    ''' </summary>
    Private Sub lstjoken1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstJoken1.GotFocus
        lstJoken2.Items.Clear()
        lstJoken2.Enabled = False
        lstJoken3.Items.Clear()
        lstJoken3.Enabled = False
        MflgSentaku = False
    End Sub

    ''' <summary>
    ''' A left double-click acts exactly like pressing cmdSentaku, so it advances one level from the
    ''' current state.
    ''' </summary>
    Private Sub lstjoken1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstJoken1.MouseDoubleClick
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        cmdSentaku.PerformClick()
    End Sub

    Private Sub lstjoken1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstJoken1.SelectedIndexChanged
        lstJoken2.Items.Clear()
        lstJoken2.Enabled = False
        lstJoken3.Items.Clear()
        lstJoken3.Enabled = False
        MflgSentaku = False
    End Sub

    ''' <summary>
    ''' Returning to lstJoken2 drops the third-level choice. The Focus call in cmdSentaku_Click also
    ''' reaches this handler.
    ''' </summary>
    Private Sub lstjoken2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstJoken2.GotFocus
        lstJoken3.Items.Clear()
        lstJoken3.Enabled = False
        MflgSentaku = False
    End Sub

    Private Sub lstjoken2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstJoken2.MouseDoubleClick

        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        cmdSentaku.PerformClick()
    End Sub

    Private Sub lstjoken2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstJoken2.SelectedIndexChanged
        lstJoken3.Items.Clear()
        lstJoken3.Enabled = False
        MflgSentaku = False
    End Sub

    ''' <summary>
    ''' Sets the flag before the click, so the double-clicked item is handed on.
    ''' </summary>
    Private Sub lstjoken3_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstJoken3.MouseDoubleClick

        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        MflgSentaku = True
        cmdSentaku.PerformClick()
    End Sub

    ''' <summary>
    ''' Keys off which lists are enabled to know the current level: lstJoken2 disabled means first
    ''' level, lstJoken3 disabled means second, and both enabled means the final choice is being
    ''' confirmed.
    ''' </summary>
    Private Sub cmdSentaku_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSentaku.Click
        Try
            Dim i, x As Integer
            Dim y As Integer

            ' Does nothing at all while mdlMain.GfnIsCheckWatchEvent returns True.
            If mdlMain.GfnIsCheckWatchEvent = True Then
                Exit Sub
            End If


            If lstJoken2.Enabled = False Then
                x = lstJoken1.SelectedIndex
                lstJoken2.Items.Clear()
                lstJoken3.Items.Clear()
                For i = 0 To MstrJoken2.GetUpperBound(1)
                    ' The marker sits in column 0, so a marked row sets the flag at once and
                    ' leaves lstJoken2 empty.
                    If MstrJoken2(x, i) = "選択できる条件はありません" Then
                        MflgSentaku = True
                        Exit For
                    Else
                        If MstrJoken2(x, i) <> "" Then
                            lstJoken2.Items.Add(MstrJoken2(x, i))
                        End If
                    End If
                Next i

                ' Setting SelectedIndex to 0 also runs lstjoken2_SelectedIndexChanged, which
                ' empties lstJoken3 again.
                If MflgSentaku = False Then
                    lstJoken2.Enabled = True
                    lstJoken2.SelectedIndex = 0
                    lstJoken2.Focus()
                    lstJoken3.Enabled = False
                End If

            ElseIf lstJoken3.Enabled = False Then
                ' Finds the MstrJoken3 row whose first two columns equal the two selected indexes,
                ' compared after CDbl.
                x = lstJoken1.SelectedIndex
                y = lstJoken2.SelectedIndex
                lstJoken3.Items.Clear()

                For i = 0 To MstrJoken3.GetUpperBound(1)
                    If CDbl(MstrJoken3(i, 0)) = x Then
                        If CDbl(MstrJoken3(i, 1)) = y Then
                            For j As Integer = 2 To MstrJoken3.GetUpperBound(1)
                                If MstrJoken3(i, j) <> "" Then
                                    lstJoken3.Items.Add(MstrJoken3(i, j))
                                End If
                            Next j
                            MflgSentaku = False
                            Exit For
                        End If
                    End If
                Next i

                ' No matching row or no entries hands on the choice with lstJoken3 empty.
                If lstJoken3.Items.Count = 0 Then
                    MflgSentaku = True
                End If

                If MflgSentaku = False Then
                    lstJoken3.Enabled = True
                    lstJoken3.SelectedIndex = 0
                    lstJoken3.Focus()
                End If

            ElseIf lstJoken3.Enabled = True Then
                ' Both lists are already enabled, so this press confirms the third-level
                ' selection.
                MflgSentaku = True
            End If

            If MflgSentaku = True Then
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' The arguments are four strings: the three selected texts and lstJoken3's index.
                ' An empty or unselected list gives Nothing for its text and "-1" for the index.
                ' For example, a marked category gives {text, Nothing, Nothing, "-1"}.
                Dim args As String() = {CType(lstJoken1.SelectedItem, String), CType(lstJoken2.SelectedItem, String), CType(lstJoken3.SelectedItem, String), CType(lstJoken3.SelectedIndex, String).Trim}
                ' If ParentForm is not a frmUmaMain, the cast throws, and the exception goes to
                ' the Catch below.
                CType(Me.ParentForm, frmUmaMain).GsbOpenForm("SRH0020", args, Me)
                Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
        Catch ex As Exception
            ' Any exception from the steps above is passed as text to GsbError instead of leaving
            ' the handler.
            GsbError(ex.ToString)
        End Try
    End Sub

End Class
