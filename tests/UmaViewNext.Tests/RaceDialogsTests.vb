Imports System.Reflection
Imports UmaViewNext

''' <summary>
''' The dialogs of the race page: race information (frmRCE0010), course (frmCRS0010),
''' training (frmHNR0010), WIN5 (frmWNF0020) and the jump list (frmJumpList), made and shown as
''' their callers make and show them, on the sample weekend (WIN5 of 2026-12-13: 中山9R, 中山10R,
''' 阪神10R, 中山11R, 阪神11R). Records the tests write lie in 2034 or belong to a made-up horse.
''' </summary>
<Collection("Program")>
Public Class RaceDialogsTests

    Private ReadOnly P As ProgramFixture
    Private Shared ReadOnly DBL As New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)

    Public Sub New(ByVal VclsFixture As ProgramFixture)
        P = VclsFixture
    End Sub

    ''' <summary>A record of VintLen bytes with the values at their (1-based) byte positions, written to VstrTable.</summary>
    Private Shared Sub Write(ByVal VstrTable As String, ByVal VintLen As Integer, ByVal ParamArray VobjFields() As Object)
        Assert.Equal(0, mdlUmaCmn.clsJvnDb.GfnDataWrite(VstrTable, Rec(VintLen, VobjFields), True))
    End Sub

    ''' <summary>Calls a control's protected On... method, as the user's input would.</summary>
    Private Shared Sub Raise(ByVal VctlTarget As Control, ByVal VstrOn As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(VstrOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(VctlTarget, {e})
    End Sub

    ''' <summary>Shows the dialog modally, as its caller does; VsubAct runs once it is up, then it is closed if still open.</summary>
    Private Sub ShowModal(ByVal VfrmDialog As Form, Optional ByVal VsubAct As Action = Nothing)
        Dim tmrAct As New Timer With {.Interval = 50}
        AddHandler tmrAct.Tick, Sub()
                                    If Not VfrmDialog.Visible Then Return
                                    tmrAct.Stop()
                                    If VsubAct IsNot Nothing Then VsubAct()
                                    If VfrmDialog.Visible Then VfrmDialog.Close()
                                End Sub
        tmrAct.Start()
        VfrmDialog.ShowDialog(P.Main)
        tmrAct.Dispose()
    End Sub

    <Fact>
    Public Sub Race_information_shows_prizes_and_the_course_record_whose_race_can_be_chosen()
        Dim lstShown As New List(Of String)
        Using frm As New frmRCE0010
            ' As btnRaceJoho_Click: the race key of the page (中山11R 星霜カップ 2026-12-13).
            frm.Year = "2026" : frm.MonthDay = "1213" : frm.JyoCD = "06" : frm.Kaiji = "05" : frm.Nichiji = "04" : frm.RaceNum = "11"
            ShowModal(frm, Sub()
                               lstShown.AddRange({frm.lblHonshokin1.Text, frm.lblHonshokin5.Text, frm.lblShussoTosu.Text, frm.lblCourseTime.Text,
                                                  frm.lblCourseDay.Text, frm.lblCourseBamei.Text.Trim, frm.lblG1.Visible.ToString})
                               ' A label without a target (the hidden grade-one block) keeps the dialog open.
                               Raise(frm.lblG1Bamei, "OnMouseDoubleClick", DBL)
                               lstShown.Add(frm.Visible.ToString)
                               Raise(frm.lblCourseRaceNm, "OnMouseDoubleClick", DBL)
                           End Sub)
            ' The record was set the day before, by 中山10R 木立特別's winner.
            Assert.Equal({"4,300", "430", "8", "2:00.1", "2026/12/12", "ホシフルスター", "False", "True"}, lstShown)
            Assert.Equal({"2026", "1212", "06", "05", "03", "10", "7"}, frm.JumpRace)
            Assert.True(String.IsNullOrEmpty(frm.JumpUmaCode & frm.JumpKishuCode & frm.JumpChokyoshiCode))
        End Using
    End Sub

    <Fact>
    Public Sub Grade_one_record_lists_its_holders()
        ' A G1 (special race 9001) on 2034-12-24 and the record of its 2033 running, a dead heat of three.
        Write("JV_RA_RACE", 1272, 1, "RA7203401012034122406050811" & "2", 29, "9001テスト記念", 615, "A 13A004000999999999999", 698, "2500", 706, "18")
        Dim objHolders As New List(Of Object) From {1, "RC120340101", 12, "22033122506050811", 29, "9001テスト記念", 93, "A132500182" & "2315", 107, "111"}
        For i As Integer = 0 To 2
            objHolders.AddRange({110 + 130 * i, "209910000" & i & "レコード" & i, 159 + 130 * i, "02001", 198 + 130 * i, "570", 201 + 130 * i, "01001"})
        Next
        Write("JV_RC_RECORD", 501, objHolders.ToArray)
        Dim lstShown As New List(Of String)
        Using frm As New frmRCE0010
            frm.Year = "2034" : frm.MonthDay = "1224" : frm.JyoCD = "06" : frm.Kaiji = "05" : frm.Nichiji = "08" : frm.RaceNum = "11"
            ShowModal(frm, Sub() lstShown.AddRange({frm.lblG1Time.Text, frm.lblG1Day.Text, frm.lblG1Bamei.Text.Trim, frm.lblG1Bamei2.Text.Trim,
                                                    frm.lblG1Bamei3.Text.Trim, frm.lblG1Futan3.Text, frm.lblCrs.Visible.ToString}))
        End Using
        Assert.Equal({"2:31.5", "2033/12/25", "レコード0", "レコード1", "レコード2", "57.0kg", "False"}, lstShown)
    End Sub

    <Fact>
    Public Sub Course_information_shows_the_description_and_picture()
        Dim lstShown As New List(Of String)
        Using frm As New frmCRS0010
            ' As btnCourseJoho_Click (the page's MobjForm): 中山 芝2000m 内回り on the race day.
            frm.JyoCD = "06" : frm.KyoriCD = "2000" : frm.TrackCD = "17" : frm.Kaisaibi = "20261213"
            ShowModal(frm, Sub() lstShown.AddRange({frm.lblKeibajo.Text, frm.lblKaisyuDate.Text, frm.txtSetsumei.Lines(0), (frm.picImage.Image IsNot Nothing).ToString}))
        End Using
        Assert.Equal({"中山競馬場", "2014/09/06", "中山の2000メートル。", "True"}, lstShown)
    End Sub

    <Fact>
    Public Sub Training_lists_one_horses_laps_in_the_period_newest_first()
        For Each strRec As String In {"0202611250630", "1202612020715", "1202612090700"}
            Write("JV_HC_HANRO", 60, 1, "HC120261210" & strRec & "2099100001" & "0532138" & "0394132" & "0262130" & "132")
        Next
        Dim dtRows As DataTable = Nothing
        Using frm As New frmHNR0010
            ' As dgvTateYoso_CellContentClick: from the day after the last run to the race day.
            frm.HanroStartDate = "20261101" : frm.HanroEndDate = "20261205" : frm.KettoNum = "2099100001" : frm.Bamei = "テストホース"
            ShowModal(frm, Sub() dtRows = CType(frm.dgvHanro.DataSource, DataTable))
        End Using
        Assert.Equal({"2026/12/02|07:15|栗東|ラップ|13.8 |13.2 |13.0 |13.2 ", "|||合計|53.2 |39.4 |26.2 |",
                      "2026/11/25|06:30|美浦|ラップ|13.8 |13.2 |13.0 |13.2 ", "|||合計|53.2 |39.4 |26.2 |"},
                     dtRows.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", {"ChokyoDate", "ChokyoTime", "TresenKubun", "Kubun", "Haron4", "Haron3", "Haron2", "Haron1"}.Select(Function(c) CStr(r(c))))).ToArray)
    End Sub

    '----- WIN5 -----

    ''' <summary>
    ''' The WIN5 dialog of 2026-12-13 as btnWIN5Joho_Click opens it, with the day's WF record changed by
    ''' VsubEdit (byte positions of JV_WF_INFO) while it is shown; VsubAct runs on the shown dialog.
    ''' </summary>
    Private Function Win5(ByVal VsubEdit As Action(Of Byte()), Optional ByVal VsubAct As Action(Of frmWNF0020) = Nothing) As frmWNF0020
        Dim stcKey As New UmaJVData.JVData_IndexInf.JV_WF_INFO_INDEX_0 With {.Year = "2026", .MonthDay = "1213"}
        stcKey.SetIndex()
        Dim bytSample() As Byte = Nothing
        Assert.Equal(0, mdlUmaCmn.clsJvnDb.GfnDataSelect("JV_WF_INFO", 0, stcKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQUAL, AmsDb.AmsDb.READMODE.READ_KEY_EQUAL, bytSample))
        Dim bytEdit() As Byte = bytSample.Concat(Enumerable.Repeat(CByte(32), UmaJVData.JVLink_Stluct.JV_WF_INFO.LENGTH - bytSample.Length)).ToArray
        VsubEdit(bytEdit)
        Try
            mdlUmaCmn.clsJvnDb.GfnDataWrite("JV_WF_INFO", bytEdit, True)
            Dim frm As New frmWNF0020 With {.Year = "2026", .MonthDay = "1213", .YoubiCD = "2"}
            If frm.GfnShowForm Then ShowModal(frm, Sub() If VsubAct IsNot Nothing Then VsubAct(frm))
            Return frm
        Finally
            mdlUmaCmn.clsJvnDb.GfnDataWrite("JV_WF_INFO", bytSample, True)
        End Try
    End Function

    ''' <summary>The result labels: leg winners, popularity of leg 1, combination, payout, hits, carry-over, notices.</summary>
    Private Shared Function Shown(ByVal VfrmWin5 As frmWNF0020) As String
        Return String.Join("|", {VfrmWin5.lblUma1.Text, VfrmWin5.lblUma5.Text, VfrmWin5.lblNinki1.Text, VfrmWin5.lblKumiban.Text, VfrmWin5.lblPay.Text,
                                 VfrmWin5.lblTekichuHyo.Text, VfrmWin5.lblCOZanDaka.Text, VfrmWin5.lblHatsubaiKin.Text, VfrmWin5.lblHenkan.Text})
    End Function

    <Fact>
    Public Sub WIN5_shows_what_each_state_of_the_day_has()
        ' Final (the sample: a refund in a leg).
        Dim frmWin5 As frmWNF0020 = Win5(Sub(b) Return)
        Assert.Equal("2026/12/13(日)", frmWin5.lblKikan.Text)
        Assert.Equal("14:05|9R 第5回 中山 4日目|15:15", frmWin5.lblHassoTime1.Text & "|" & frmWin5.lblRaceNm1.Text.Substring(0, 13) & "|" & frmWin5.lblHassoTime5.Text)
        Assert.Equal("コハルラン|ツキカゲベル|1人気|07-05-01-08-07|2,876,540円|103票|0円|421,357,900円|対象レースに返還があります", Shown(frmWin5))
        ' Before the results: the legs only.
        Assert.Equal("|||||||421,357,900円|", Shown(Win5(Sub(b) Put(b, 3, "1", 134, "0"))))
        ' In progress: the winners of the legs run so far (here all), no payout yet.
        Assert.Equal("コハルラン|ツキカゲベル|1人気|||||421,357,900円|", Shown(Win5(Sub(b) Put(b, 3, "2", 134, "0"))))
        ' No winning ticket: the results' combination, nothing paid, the pool carried over (red).
        frmWin5 = Win5(Sub(b)
                           Put(b, 136, "1", 152, "000000345678900", 167, "0000000000" & "000000000" & "0000000000")
                       End Sub)
        Assert.Equal("コハルラン|ツキカゲベル|1人気|07-05-01-08-07|0円|0票|345,678,900円|421,357,900円|対象レースに返還があります", Shown(frmWin5))
        Assert.Equal(Color.Red, frmWin5.lblCOZanDaka.ForeColor)
        ' Called off: 中止, no sales, everything refunded.
        Dim blnStop As Boolean
        frmWin5 = Win5(Sub(b) Put(b, 3, "9", 167, "0000000000" & "000000100" & "0000000000"), Sub(f) blnStop = f.lblStop.Visible)
        Assert.True(blnStop)
        Assert.Equal("||||||||返還があります", Shown(frmWin5))
        ' No WIN5 that day.
        ProgramFixture.Messages.Clear()
        Assert.False(New frmWNF0020 With {.Year = "2026", .MonthDay = "1212"}.GfnShowForm)
        Assert.Contains("飛び先がみつかりません。", ProgramFixture.Messages)
    End Sub

    <Fact>
    Public Sub A_dead_heat_leg_offers_its_winners_and_the_choice_shows_that_combination()
        Dim lstShown As New List(Of String)
        ' Leg 2 (中山10R) a dead heat of 5 and 3: two combinations, each paying half.
        Win5(Sub(b)
                 Put(b, 177, "001438270" & "0000000206", 196, "0703010807" & "001438270" & "0000000206")
             End Sub,
             Sub(f)
                 lstShown.Add(f.cmbUma2.Visible & "|" & f.lblUma2.Visible & "|" & f.cmbUma2.Text & "|" & f.cmbUma2.Items.Count & "|" & f.lblKumiban.Text & "|" & f.lblNinki2.Text)
                 f.cmbUma2.SelectedIndex = 1
                 lstShown.Add(f.cmbUma2.Text & "|" & f.lblKumiban.Text & "|" & f.lblPay.Text & "|" & f.lblNinki2.Text & "|" & f.cmbUma1.Visible)
             End Sub)
        Assert.Equal({"True|False|ユメミラン|2|07-05-01-08-07|2人気", "ホシフルボーイ|07-03-01-08-07|1,438,270円|3人気|False"}, lstShown)
    End Sub

    <Fact>
    Public Sub A_double_click_on_a_legs_race_or_winner_returns_it()
        Dim frmWin5 As frmWNF0020 = Win5(Sub(b) Return, Sub(f) Raise(f.lblRaceNm3, "OnMouseDoubleClick", DBL))
        Assert.Equal("1|7|2026121309050410", frmWin5.SendForm & "|" & frmWin5.Datakbn & "|" & String.Concat(frmWin5.RACE_ID.Year, frmWin5.RACE_ID.MonthDay, frmWin5.RACE_ID.JyoCD, frmWin5.RACE_ID.Kaiji, frmWin5.RACE_ID.Nichiji, frmWin5.RACE_ID.RaceNum))
        frmWin5 = Win5(Sub(b) Return, Sub(f) Raise(f.lblUma5, "OnMouseDoubleClick", DBL))
        Assert.Equal("2|2024100095", frmWin5.SendForm & "|" & frmWin5.KettoNum)
        ' Before the results a leg has no winner: the dialog stays open and returns nothing.
        Dim blnOpen As Boolean
        frmWin5 = Win5(Sub(b) Put(b, 3, "1"), Sub(f)
                                                   Raise(f.lblUma1, "OnMouseDoubleClick", DBL)
                                                   blnOpen = f.Visible
                                               End Sub)
        Assert.True(blnOpen)
        Assert.Equal(0, frmWin5.SendForm)
    End Sub

    '----- jump list -----

    <Fact>
    Public Sub Jump_list_choice_opens_the_screen_of_its_kind()
        Dim frmFrom As frmSDL0010 = P.Page(Of frmSDL0010)()
        If frmFrom Is Nothing Then P.Main.TlStrpLblRaceInf.PerformClick() : frmFrom = P.Page(Of frmSDL0010)()
        Dim stcRace As New UmaJVData.JVLink_Stluct.RACE_ID With {.Year = "2026", .MonthDay = "1213", .JyoCD = "09", .Kaiji = "05", .Nichiji = "04", .RaceNum = "11"}
        Dim Choose = Function(enmKind As clsMasterCom.eSyubetsu, strCode As String) As String
                         ' A single candidate is taken without showing the list.
                         Using frm As New frmJumpList
                             frm.GsbListDataAdd(enmKind, "名前", strCode, "7", stcRace)
                             ShowModal(frm)
                             If enmKind = clsMasterCom.eSyubetsu.RACE Then
                                 ' (the race page it opens is tested with the race page)
                                 Return frm.MasterSyubetu & "|" & frm.RaceDataKbn & "|" & frm.RACE_ID.JyoCD & frm.RACE_ID.RaceNum
                             End If
                             P.Main.GsbOpenFromJumpList(frm.MasterSyubetu, frm.MasterCode, frmFrom, frm.RaceDataKbn, frm.RACE_ID)
                         End Using
                         Return P.Main.SpcMain.Panel2.Controls(0).Name
                     End Function
        Assert.Equal("0|7|0911", Choose(clsMasterCom.eSyubetsu.RACE, ""))
        Assert.Equal({"frmDBS00202024100001", "frmDBS003001001", "frmDBS004002001", "frmDBS0050301001", "frmDBS006000040001", "frmDBS00701000000001"},
                     {Choose(clsMasterCom.eSyubetsu.UMA, "2024100001"), Choose(clsMasterCom.eSyubetsu.KISYU, "01001"), Choose(clsMasterCom.eSyubetsu.CHOKYOSHI, "02001"),
                      Choose(clsMasterCom.eSyubetsu.BANUSHI, "301001"), Choose(clsMasterCom.eSyubetsu.SEISANSHA, "00040001"), Choose(clsMasterCom.eSyubetsu.HANSHOKUBA, "1000000001")})

        ' Two candidates, closed without a choice: kind -1, nothing opens.
        Dim intPages As Integer = P.Main.SpcMain.Panel2.Controls.Count
        Using frm As New frmJumpList
            frm.GsbListDataAdd(clsMasterCom.eSyubetsu.UMA, "名前", "2024100001")
            frm.GsbListDataAdd(clsMasterCom.eSyubetsu.BANUSHI, "名前", "301001")
            ShowModal(frm, Sub() frm.cmdClose.PerformClick())
            P.Main.GsbOpenFromJumpList(frm.MasterSyubetu, frm.MasterCode, frmFrom)
            Assert.Equal(-1, frm.MasterSyubetu)
        End Using
        Assert.Equal(intPages, P.Main.SpcMain.Panel2.Controls.Count)
    End Sub

End Class
