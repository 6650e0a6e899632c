' Fills four caller-supplied DataTables with name/value rows for the first page of a printed race
' card, taking values from the form's labels, panels and its detail, prediction, entry and finish
' tables. Each row pairs a report field name with either text or a 12-digit colour string made of
' the A, R, G and B components, three digits each. Horses are laid out across 18 numbered slots so
' that horse 1 lands in slot 18 and the lowest slots stay empty when fewer than 18 run. The method
' reads shared form state only; the caller must have loaded MMainDtlData, MdtYoso, MdtShutsubahyo,
' MdtChakudosu, MdtHedChakudosu and MMainRaceData and built the numbered controls in
' pnlTateShutsubahyoSub first.
Partial Public Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

    '2020/07/22 追加 START
    Private Function fnSetPrintDataPage1(ByRef RdtData As DataTable,
                                         ByRef RdtForeColor As DataTable,
                                         ByRef RdtBackColor As DataTable,
                                         ByRef RdtLineColor As DataTable) As Boolean

        '出馬数保持用
        Dim iUmaCnt As Integer = MMainDtlData.Rows.Count

        '出馬表の先頭が何番から始まるか算出(開始枠番)
        Dim iWakuban As Integer = 18 - iUmaCnt

        ' Rows are appended as they are built, so if anything below throws, the tables keep
        ' whatever rows were added before the failure; the exception is logged and rethrown rather
        ' than returning False.
        Try

            '平地・障害区分
            RdtData.Rows.Add("txtKikan", CType(lblKikan, Label).Text)

            'クラス
            RdtData.Rows.Add("txtGrade", CType(lblGrade, Label).Text)
            ' The colour is written as AAARRRGGGBBB with each byte padded to three digits, so for
            ' example opaque red becomes "255255000000"; the same encoding is used for every
            ' colour row in this method.
            RdtForeColor.Rows.Add("txtGrade", lblGrade.ForeColor.A.ToString("000") & lblGrade.ForeColor.R.ToString("000") & lblGrade.ForeColor.G.ToString("000") & lblGrade.ForeColor.B.ToString("000"))

            '場所
            RdtData.Rows.Add("txtBasho", CType(lblBasho, Label).Text)

            '距離
            RdtData.Rows.Add("txtKyori", CType(lblKyori, Label).Text)

            '天候
            RdtData.Rows.Add("txtTenki", CType(lblTenki, Label).Text)

            '馬場
            RdtData.Rows.Add("txtBaba", CType(lblBaba, Label).Text)

            '時刻
            RdtData.Rows.Add("txtTime", CType(lblTime, Label).Text)

            'コース
            RdtData.Rows.Add("txtCourse", IIf(Me.ToolTip1.GetToolTip(CType(Me.lblCourse, Control)) = "", CType(Me.lblCourse, Label).Text, Me.ToolTip1.GetToolTip(CType(Me.lblCourse, Control))))

            '本体部分の枠、着用馬印作成
            For i As Integer = 0 To iUmaCnt - 1
                '枠番コントロール取得
                Dim lblWakubanAns As Control = pnlTateShutsubahyoSub.Controls("lblWakuban" & (iUmaCnt - i).ToString)


                '枠番
                RdtData.Rows.Add("txtWakuban_" & (i + iWakuban + 1).ToString("00"), lblWakubanAns.Text)

                '色
                RdtForeColor.Rows.Add("txtWakuban_" & (i + iWakuban + 1).ToString("00"), lblWakubanAns.ForeColor.A.ToString("000") & lblWakubanAns.ForeColor.R.ToString("000") & lblWakubanAns.ForeColor.G.ToString("000") & lblWakubanAns.ForeColor.B.ToString("000"))

                ' A back colour row is added only for slots whose frame label has text, so a slot
                ' with an empty label gets no back colour entry from this loop.
                If lblWakubanAns.Text <> "" Then
                    '地の色
                    RdtBackColor.Rows.Add("txtWakuban_" & (i + iWakuban + 1).ToString("00"), lblWakubanAns.BackColor.A.ToString("000") & lblWakubanAns.BackColor.R.ToString("000") & lblWakubanAns.BackColor.G.ToString("000") & lblWakubanAns.BackColor.B.ToString("000"))
                End If

                '枠の線(罫線設定)
                RdtLineColor.Rows.Add("txtWakuban_" & (i + iWakuban + 1).ToString("00"), "255000000000")

                ' Only the local reference is cleared; the control itself stays on the panel.
                lblWakubanAns = Nothing

                '馬番
                RdtData.Rows.Add("txtUmaban_" & (i + iWakuban + 1).ToString("00"), CType(Me.pnlTateShutsubahyoSub.Controls("lblUmaban" & (iUmaCnt - i).ToString), Control).Text)

                '母馬名
                RdtData.Rows.Add("txtHahamei_" & (i + iWakuban + 1).ToString("00"), fnCnvTategaki(CType(MMainDtlData.Rows(iUmaCnt - i - 1)("Hahamei"), String)))

                'ブリンカー有りの場合
                If Me.pnlTateShutsubahyoSub.Controls("pnlUmaban" & (iUmaCnt - i).ToString).Controls("lblBlinker" & (iUmaCnt - i).ToString).Visible = True Then
                    ' The blinker row exists only for horses whose blinker label is visible, so
                    ' the report gets no txtBlinker row at all for other horses rather than an
                    ' empty one.
                    RdtData.Rows.Add("txtBlinker_" & (i + iWakuban + 1).ToString("00"), Me.pnlTateShutsubahyoSub.Controls("pnlUmaban" & (iUmaCnt - i).ToString).Controls("lblBlinker" & (iUmaCnt - i).ToString).Text)
                End If

                '馬名
                RdtData.Rows.Add("txtBamei_" & (i + iWakuban + 1).ToString("00"), fnCnvTategaki(CType(MMainDtlData.Rows(iUmaCnt - i - 1)("Bamei"), String)))

                '父馬名
                RdtData.Rows.Add("txtChichimei_" & (i + iWakuban + 1).ToString("00"), fnCnvTategaki(CType(MMainDtlData.Rows(iUmaCnt - i - 1)("Chichimei"), String)))

                '性齢色
                RdtData.Rows.Add("txtSeireishoku_" & (i + iWakuban + 1).ToString("00"), Me.pnlTateShutsubahyoSub.Controls("pnlUmaban" & (iUmaCnt - i).ToString).Controls("txtSeireishoku" & (iUmaCnt - i).ToString).Text)

                '予想印
                RdtData.Rows.Add("txtYosoA_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtYoso.Rows(0)("Uma" & (iUmaCnt - i).ToString)))
                ' Prediction rows 0, 3, 4, 5 and 6 feed marks A to E, and rows 1 and 2 are not
                ' printed here; as in the other tables, the column "Uma" plus the horse number
                ' holds that horse's value.
                RdtData.Rows.Add("txtYosoB_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtYoso.Rows(3)("Uma" & (iUmaCnt - i).ToString)))
                ' Row 4 of the prediction table becomes mark C.
                RdtData.Rows.Add("txtYosoC_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtYoso.Rows(4)("Uma" & (iUmaCnt - i).ToString)))
                ' Row 5 of the prediction table becomes mark D.
                RdtData.Rows.Add("txtYosoD_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtYoso.Rows(5)("Uma" & (iUmaCnt - i).ToString)))
                ' Row 6 of the prediction table becomes mark E.
                RdtData.Rows.Add("txtYosoE_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtYoso.Rows(6)("Uma" & (iUmaCnt - i).ToString)))

                '負担重量
                RdtData.Rows.Add("txtFutan_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(0)("Uma" & (iUmaCnt - i).ToString)))

                '馬体重
                RdtData.Rows.Add("txtBataijyu_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(1)("Uma" & (iUmaCnt - i).ToString)))

                '騎手名
                RdtData.Rows.Add("txtKisyu_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(2)("Uma" & (iUmaCnt - i).ToString)))

                '騎手騎乗回数
                RdtData.Rows.Add("txtKisyuJisseki_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(3)("Uma" & (iUmaCnt - i).ToString)))

                '調教師名
                RdtData.Rows.Add("txtChokyoshi_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(4)("Uma" & (iUmaCnt - i).ToString)))

                '所属
                RdtData.Rows.Add("txtShozoku_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(5)("Uma" & (iUmaCnt - i).ToString)))

                '馬主
                RdtData.Rows.Add("txtBanushi_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(6)("Uma" & (iUmaCnt - i).ToString)))

                '生産
                RdtData.Rows.Add("txtSeisansha_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(7)("Uma" & (iUmaCnt - i).ToString)))

                '獲得賞金
                RdtData.Rows.Add("txtShokin_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(8)("Uma" & (iUmaCnt - i).ToString)))

                '総獲得賞金
                RdtData.Rows.Add("txtSoShokin_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(9)("Uma" & (iUmaCnt - i).ToString)))

                '戦歴
                RdtData.Rows.Add("txtSenreki_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(10)("Uma" & (iUmaCnt - i).ToString)))

                '脚質
                RdtData.Rows.Add("txtKyakushitsu_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtShutsubahyo.Rows(11)("Uma" & (iUmaCnt - i).ToString)))


                ' The race distance picks a window of three consecutive finish-record rows that
                ' moves down one row for each 200 band, starting from rows 0 to 2 below 1600 and
                ' ending at rows 6 to 8 from 2600 up; for example 1800 is not below 1800 but is
                ' below 2000, so rows 2, 3 and 4 are used.
                Select Case AMSBase.Cmn.GfnCDec(MMainRaceData.Rows(0)("Kyori"))
                    Case Is < 1600
                        ' Column headers are added once, on the first horse only, so with zero
                        ' horses no lblKyori rows are written.
                        If i = 0 Then
                            RdtData.Rows.Add("lblKyori1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(0)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(1)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori3", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(2)("CHAKUHED")))
                        End If

                        ' Below 1600 the three columns come from finish rows 0, 1 and 2, matching
                        ' the headers above.
                        RdtData.Rows.Add("txtKyori1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(0)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(1)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori3_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(2)("Uma" & (iUmaCnt - i).ToString)))

                    ' The band 1600 to 1799 uses rows 1 to 3.
                    Case Is < 1800
                        If i = 0 Then
                            RdtData.Rows.Add("lblKyori1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(1)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(2)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori3", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(3)("CHAKUHED")))
                        End If

                        ' These values come from the same rows 1 to 3 as the headers, so each
                        ' column's header and values stay aligned.
                        RdtData.Rows.Add("txtKyori1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(1)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(2)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori3_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(3)("Uma" & (iUmaCnt - i).ToString)))

                    ' The band 1800 to 1999 uses rows 2 to 4.
                    Case Is < 2000
                        If i = 0 Then
                            RdtData.Rows.Add("lblKyori1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(2)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(3)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori3", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(4)("CHAKUHED")))
                        End If

                        ' Values for the 1800 to 1999 band come from rows 2, 3 and 4.
                        RdtData.Rows.Add("txtKyori1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(2)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(3)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori3_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(4)("Uma" & (iUmaCnt - i).ToString)))

                    ' The band 2000 to 2199 uses rows 3 to 5.
                    Case Is < 2200
                        If i = 0 Then
                            RdtData.Rows.Add("lblKyori1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(3)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(4)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori3", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(5)("CHAKUHED")))
                        End If

                        ' Values for the 2000 to 2199 band come from rows 3, 4 and 5.
                        RdtData.Rows.Add("txtKyori1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(3)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(4)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori3_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(5)("Uma" & (iUmaCnt - i).ToString)))

                    ' The band 2200 to 2399 uses rows 4 to 6.
                    Case Is < 2400
                        If i = 0 Then
                            RdtData.Rows.Add("lblKyori1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(4)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(5)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori3", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(6)("CHAKUHED")))
                        End If

                        ' Values for the 2200 to 2399 band come from rows 4, 5 and 6.
                        RdtData.Rows.Add("txtKyori1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(4)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(5)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori3_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(6)("Uma" & (iUmaCnt - i).ToString)))

                    ' The band 2400 to 2599 uses rows 5 to 7.
                    Case Is < 2600
                        If i = 0 Then
                            RdtData.Rows.Add("lblKyori1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(5)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(6)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori3", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(7)("CHAKUHED")))
                        End If

                        ' Values for the 2400 to 2599 band come from rows 5, 6 and 7.
                        RdtData.Rows.Add("txtKyori1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(5)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(6)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori3_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(7)("Uma" & (iUmaCnt - i).ToString)))

                    ' Any distance from 2600 up falls here, and so does anything that does not
                    ' compare as below 2600, and uses rows 6 to 8.
                    Case Else
                        If i = 0 Then
                            RdtData.Rows.Add("lblKyori1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(6)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(7)("CHAKUHED")))
                            RdtData.Rows.Add("lblKyori3", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(8)("CHAKUHED")))
                        End If

                        ' Values for this last band come from rows 6, 7 and 8, the last rows any
                        ' band reads.
                        RdtData.Rows.Add("txtKyori1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(6)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(7)("Uma" & (iUmaCnt - i).ToString)))
                        RdtData.Rows.Add("txtKyori3_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(8)("Uma" & (iUmaCnt - i).ToString)))

                End Select

                'SDS
                If i = 0 Then
                    ' Rows 9 and 10 are read regardless of distance, so the header and finish
                    ' tables must have at least 11 rows.
                    RdtData.Rows.Add("lblSDS1", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(9)("CHAKUHED")))
                    ' Second fixed header, taken from header row 10.
                    RdtData.Rows.Add("lblSDS2", AMSBase.Cmn.GfnCStr(MdtHedChakudosu.Rows(10)("CHAKUHED")))
                End If

                ' The first fixed column comes from row 9 for every horse.
                RdtData.Rows.Add("txtSDS1_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(9)("Uma" & (iUmaCnt - i).ToString)))

                ' The second fixed column comes from row 10 for every horse.
                RdtData.Rows.Add("txtSDS2_" & (i + iWakuban + 1).ToString("00"), AMSBase.Cmn.GfnCStr(MdtChakudosu.Rows(10)("Uma" & (iUmaCnt - i).ToString)))

            Next

            '出走馬のいない枠
            For i As Integer = iUmaCnt To 17
                ' Counting i up from the horse count maps to the slots below the first used one,
                ' so with 12 horses i runs 12 to 17 and fills slots 06 down to 01 with opaque
                ' white and a black border; slot names stay within 01 to 18 only while the horse
                ' count is between 0 and 18.
                RdtBackColor.Rows.Add("txtWakuban_" & (18 - i).ToString("00"), "255255255255")
                ' Empty slots get the same opaque black border as the occupied slots above, so
                ' every one of the 18 frames is outlined.
                RdtLineColor.Rows.Add("txtWakuban_" & (18 - i).ToString("00"), "255000000000")
            Next

            ' True is the only value this method returns; failure is reported by the exception
            ' below.
            fnSetPrintDataPage1 = True

        Catch ex As Exception
            ' The full exception text, including its stack trace, is handed to the form's error
            ' routine before it is rethrown.
            Call GsbError(ex.ToString)
            ' The exception is rethrown, so callers must handle it themselves; a logged error
            ' still stops the print.
            Throw ex
        End Try


    End Function

    '2020/07/22 追加 END

End Class
