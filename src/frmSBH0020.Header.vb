' Fills the header labels from the first row of MMainRaceData, so that table must hold at least
' one row. The row supplies the date, race position, track and distance, grade, lblTenki, lblBaba,
' start time and the combined race name. Along the way it passes venue, distance, track and date
' to MobjForm, whose fnInit result enables the course-info button. It then sets the paging and
' print buttons from the detail row count, MDataKbn and MMode. Any exception is logged through
' GsbError and rethrown.
Imports UmaJVData
Imports AMSBase

Partial Public Class frmSBH0020
    Inherits frmUmaBase

#Region "Windows フォーム デザイナーで生成されたコード "

#End Region

#Region "プロパティ"

#End Region

#Region "メソッド"
    Private Sub sbSetHeader()

        Dim Grade As String = ""

        Try
            '開催Jyo/開催Kai/開催Nichiを設定
            Me.lblKikan.Text = MMainRaceData.Rows(0)("Year") & "/" & MMainRaceData.Rows(0)("MonthDay").Insert(2, "/")
            If MMainRaceData.Rows(0)("YoubiCD") <> "" Then
                lblKikan.Text = lblKikan.Text & "(" & JVData_CodeInf.GfnGetRyaku1Name_Days(MMainRaceData.Rows(0)("YoubiCD")) & ")"
            End If
            ' The race-number part stays blank when RaceNum converts to 0; otherwise it is the
            ' converted number followed by "R" and a space.
            Me.lblBasho.Text = IIf(Cmn.GfnCDec(MMainRaceData.Rows(0)("RaceNum")) = 0, "", (Cmn.GfnCDec(mdlUmaCmn.GfnCnvRaceNum(MMainRaceData.Rows(0)("RaceNum"))) & "R").ToString & " ")
            ' Kaiji and Nichiji are each skipped when empty, while the venue name from JyoCD is
            ' always appended between them.
            Me.lblBasho.Text = Me.lblBasho.Text & IIf(MMainRaceData.Rows(0)("Kaiji") = "", "", "第" & (Cmn.GfnCDec(MMainRaceData.Rows(0)("Kaiji"))) & "回")
            Me.lblBasho.Text = Me.lblBasho.Text & JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(MMainRaceData.Rows(0)("JyoCD"))
            Me.lblBasho.Text = Me.lblBasho.Text & IIf(MMainRaceData.Rows(0)("Nichiji") = "", "", (Cmn.GfnCDec(MMainRaceData.Rows(0)("Nichiji")) & "日目").ToString)
            ' These fields are stored here because MobjForm receives them just below.
            MTrackCD = MMainRaceData.Rows(0)("TrackCD")
            MKyoriCD = MMainRaceData.Rows(0)("Kyori")
            lblKyori.Text = JVData_CodeInf.GfnGetRyaku6Name_Track(MMainRaceData.Rows(0)("TrackCD"))
            lblKyori.Text = lblKyori.Text & " " & (Cmn.GfnCDec(MMainRaceData.Rows(0)("Kyori"))) & "m"

            ' Venue and date come from the form's own fields rather than from this row.
            MobjForm.JyoCD = MJyoCD
            MobjForm.KyoriCD = MKyoriCD
            MobjForm.TrackCD = MTrackCD
            MobjForm.Kaisaibi = MYear & MMonthDay

            ' fnInit must run after the four assignments above, since its result alone decides
            ' whether btnCourseJoho is usable.
            Me.btnCourseJoho.Enabled = MobjForm.fnInit

            ' Only these eight grade codes produce grade text; any other leaves lblGrade blank,
            ' though its colour is still set from GradeCD.
            If {"A", "B", "C", "D", "F", "G", "H", "L"}.Contains(CStr(MMainRaceData.Rows(0)("GradeCD"))) Then
                Grade = mdlUmaCmn.GfnChkJapanGrade(MMainRaceData.Rows(0)("Year"), MMainRaceData.Rows(0)("TokuNum"), MMainRaceData.Rows(0)("GradeCD"), MMainRaceData.Rows(0)("Hondai"))
            Else
                Grade = ""
            End If

            Me.lblGrade.Text = Grade
            Me.lblGrade.ForeColor = mdlUmaCmn.GfnGetGradeColor(MMainRaceData.Rows(0)("GradeCD"), False)

            Me.lblTenki.Text = JVData_CodeInf.GfnGetName_Tenko(MMainRaceData.Rows(0)("TenkoCD"))
            ' When fnChkTrack returns "2", DirtBabaCD is shown; otherwise SibaBabaCD is.
            Me.lblBaba.Text = JVData_CodeInf.GfnGetName_Baba(IIf(fnChkTrack(MMainRaceData.Rows(0)("TrackCD")) = "2", MMainRaceData.Rows(0)("DirtBabaCD"), MMainRaceData.Rows(0)("SibaBabaCD")))
            ' "0000" hides the time; for example "1525" becomes "15:25発走".
            Me.lblTime.Text = IIf(MMainRaceData.Rows(0)("HassoTime") = "0000", "", (MMainRaceData.Rows(0)("HassoTime")).Insert(2, ":") & "発走")

            Me.lblJoken.Text = mdlUmaCmn.GfnGetKyosoJoken(MDataKbn, MMainRaceData.Rows(0)("SyubetuCD"), {MMainRaceData.Rows(0)("JyokenCD1"), MMainRaceData.Rows(0)("JyokenCD2"), MMainRaceData.Rows(0)("JyokenCD3"), MMainRaceData.Rows(0)("JyokenCD4"), MMainRaceData.Rows(0)("JyokenCD5")}, MMainRaceData.Rows(0)("KigoCD"), MMainRaceData.Rows(0)("JyuryoCD"), MMainRaceData.Rows(0)("JyokenName"), MMainRaceData.Rows(0)("Year"), MMainRaceData.Rows(0)("MonthDay"))

            Me.lblCourse.Text = mdlUmaCmn.GsbSetRaceName(MMainRaceData.Rows(0)("Hondai"), MMainRaceData.Rows(0)("Fukudai"), MMainRaceData.Rows(0)("Kakko"), MMainRaceData.Rows(0)("Kubun"), MMainRaceData.Rows(0)("Nkai"))

            ' In every branch lblJoken ends empty, and any conditions text is moved into
            ' lblCourse, alone or bracketed after the name.
            If Me.lblCourse.Text = "" Then
                If Me.lblJoken.Text = "" Then
                Else
                    Me.lblCourse.Text = Me.lblJoken.Text
                    Me.lblJoken.Text = ""
                End If
            Else
                If Me.lblJoken.Text = "" Then
                Else
                    Me.lblCourse.Text = Me.lblCourse.Text & "　[" & Me.lblJoken.Text & "]"
                    Me.lblJoken.Text = ""
                End If
            End If

            ' Length is counted in bytes by GfnLenB; past 112, the full text goes to the tooltip
            ' and the label keeps 110 bytes plus "...".
            If Cmn.GfnLenB(Me.lblCourse.Text) > 112 Then
                Me.ToolTip1.SetToolTip(Me.lblCourse, Me.lblCourse.Text)
                Me.lblCourse.Text = Cmn.GfnLeftB(Me.lblCourse.Text, 110) & "..."
            End If


            ' Paging buttons appear only beyond 18 detail rows, starting with btnRight disabled.
            If MMainDtlData.Rows.Count > 18 Then
                Me.btnRight.Enabled = False
                Me.btnRight.Visible = True
                Me.btnLeft.Visible = True
            Else
                Me.btnRight.Visible = False
                Me.btnLeft.Visible = False
            End If

            '出走馬表　中止がある場合
            If MDataKbn = "9" Then
                ' DataKbn "9" shows lblChushi and disables printing regardless of mode.
                Me.lblChushi.Visible = True
                Me.btnPrint.Enabled = False
            Else
                Me.lblChushi.Visible = False

                ' Otherwise printing is allowed only in Shutsubahyo mode.
                If MMode = eMode.Shutsubahyo Then
                    Me.btnPrint.Enabled = True
                Else
                    Me.btnPrint.Enabled = False
                End If

            End If

            ' Called last so it sees the button visibility set above.
            sbCheckScrollBtn()


        Catch ex As Exception
            mdlMain.GsbError(ex.ToString)
            Throw ex
        End Try

    End Sub
#End Region

End Class
