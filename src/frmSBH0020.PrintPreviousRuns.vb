' Fills the print tables for the second page, the previous-run sheet, from the form's controls,
' the detail table MMainDtlData and the previous-run table MdtZenso. fnSetPrintDataPage2 appends
' name/value rows to four tables the caller supplies: field text, text colours, background colours
' and frame-line colours. Every row is keyed by a report field name, and per-horse fields carry a
' two-digit slot suffix. Horses are placed so slot 18 holds horse 1 and lower slots hold higher
' horse numbers, and any unused leading slots are painted white.
Imports AMSBase

Partial Public Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

#Region "DataTable"
#End Region

#Region "Function"
    ''' <summary>
    ''' 印刷データをセットする2ページ目(前走情報)
    ''' </summary>
    ''' <param name="RdtData">印刷データ</param>
    ''' <returns>セット処理成否</returns>
    Private Function fnSetPrintDataPage2(ByRef RdtData As DataTable, _
                                         ByRef RdtForeColor As DataTable, _
                                         ByRef RdtBackColor As DataTable, _
                                         ByRef RdtLineColor As DataTable) As Boolean

        '実行出走番号をセットする
        Dim iUmaIndex As Integer
        ' iTemp is the number of horses, taken from the row count of MMainDtlData; both loops
        ' below depend on it.
        Dim iTemp As Integer = 0

        iTemp = MMainDtlData.Rows.Count

        Const cMAX_UMA As Integer = 18

        ' Offset that right-aligns the horses in the 18 slots. For example, with 16 horses
        ' iUmaIndex is 2, so the first slot written is 03 and slots 01 and 02 stay empty.
        iUmaIndex = cMAX_UMA - iTemp

        Try
            'ヘッダ部固定テキスト
            'Detailデータ(txtKikan、txtBasho・・・)
            RdtData.Rows.Add("txtKikan", lblKikan.Text)
            RdtData.Rows.Add("txtGrade", lblGrade.Text)
            ' Colours go to the report as twelve digits: alpha, red, green and blue, each
            ' zero-padded to three digits. Opaque pure red, for example, becomes "255255000000".
            RdtForeColor.Rows.Add(New String() {"txtGrade", lblGrade.ForeColor.A.ToString("000") & lblGrade.ForeColor.R.ToString("000") & lblGrade.ForeColor.G.ToString("000") & lblGrade.ForeColor.B.ToString("000")})
            RdtData.Rows.Add("txtBasho", lblBasho.Text)
            RdtData.Rows.Add("txtKyori", lblKyori.Text)
            RdtData.Rows.Add("txtTenki", lblTenki.Text)
            RdtData.Rows.Add("txtBaba", lblBaba.Text)
            RdtData.Rows.Add("txtTime", lblTime.Text)
            ' The tooltip text of lblCourse takes priority, and the label's own text is used only
            ' when the tooltip is empty.
            RdtData.Rows.Add("txtCourse", _
                             IIf(ToolTip1.GetToolTip(lblCourse) = "", _
                                 lblCourse.Text, ToolTip1.GetToolTip(lblCourse)))

            'Detailデータ(txtUmaban_01,txtWakuban_01・・・)
            For iCnt As Integer = 0 To iTemp - 1
                '枠番設定
                Dim LblWakuban As Control = Me.pnlTateShutsubahyoSub.Controls("lblWakuban" & (iTemp - iCnt).ToString)
                ' Slot and source run in opposite directions. The slot is iCnt+iUmaIndex+1, while
                ' the control suffix is iTemp-iCnt and the data row is iTemp-iCnt-1. With 16
                ' horses, iCnt=0 writes horse 16 from row 15 into slot 03, and iCnt=15 writes
                ' horse 1 from row 0 into slot 18.
                RdtData.Rows.Add("txtWakuban_" & (iCnt + iUmaIndex + 1).ToString("00"), LblWakuban.Text)
                RdtForeColor.Rows.Add(New String() {"txtWakuban_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                    LblWakuban.ForeColor.A.ToString("000") & LblWakuban.ForeColor.R.ToString("000") & LblWakuban.ForeColor.G.ToString("000") & LblWakuban.ForeColor.B.ToString("000")})
                ' A background colour row is added only when the frame-number label shows text, so
                ' a blank label gets no background entry from this loop.
                If LblWakuban.Text <> "" Then
                    RdtBackColor.Rows.Add(New String() {"txtWakuban_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                        LblWakuban.BackColor.A.ToString("000") & LblWakuban.BackColor.R.ToString("000") & LblWakuban.BackColor.G.ToString("000") & LblWakuban.BackColor.B.ToString("000")})
                End If
                ' Every filled slot gets an opaque black frame line, "255000000000", whether or
                ' not its label has text.
                RdtLineColor.Rows.Add(New String() {"txtWakuban_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                    "255000000000"})
                LblWakuban = Nothing

                '馬番設定
                RdtData.Rows.Add("txtUmaban_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 Me.pnlTateShutsubahyoSub.Controls("lblUmaban" & (iTemp - iCnt).ToString).Text)

                '母馬名設定
                RdtData.Rows.Add("txtHahamei_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 fnCnvTategaki(MMainDtlData.Rows(iTemp - iCnt - 1)("Hahamei")))

                'ブリンカー設定
                If Me.pnlTateShutsubahyoSub.Controls("pnlUmaban" & (iTemp - iCnt).ToString).Controls("lblBlinker" & (iTemp - iCnt).ToString).Visible = True Then
                    ' A blinker row is written only while the horse's blinker label is visible, so
                    ' horses without one have no txtBlinker field at all.
                    RdtData.Rows.Add("txtBlinker_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                     Me.pnlTateShutsubahyoSub.Controls("pnlUmaban" & (iTemp - iCnt).ToString).Controls("lblBlinker" & (iTemp - iCnt).ToString).Text)
                End If

                '馬名設定
                RdtData.Rows.Add("txtBamei_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 fnCnvTategaki(MMainDtlData.Rows(iTemp - iCnt - 1)("Bamei")))
                '父馬名設定
                RdtData.Rows.Add("txtChichimei_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 fnCnvTategaki(MMainDtlData.Rows(iTemp - iCnt - 1)("Chichimei")))
                ' The value comes from a text box inside the horse's own panel, pnlUmaban plus the
                ' horse number, not from the sub panel directly.
                RdtData.Rows.Add("txtSeireishoku_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 Me.pnlTateShutsubahyoSub.Controls("pnlUmaban" & (iTemp - iCnt).ToString).Controls("txtSeireishoku" & (iTemp - iCnt).ToString).Text)
                ' Rows 0 to 4 of MdtZenso become txtZenso1 to txtZenso5, and column "Uma" plus the
                ' horse number selects the horse. Both MdtZenso and dgvTateZensoJoho must
                ' therefore have at least five rows.
                RdtData.Rows.Add("txtZenso1_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 Cmn.GfnCStr(MdtZenso.Rows(0).Item("Uma" & (iTemp - iCnt).ToString)))
                ' The text colour is read from the grid cell at the same row and column name as
                ' the value, so the print matches the colouring on screen.
                Dim clrZenso As Color = CType(Me.dgvTateZensoJoho.Rows.Item(0).Cells("Uma" & (iTemp - iCnt).ToString), DataGridViewCell).Style.ForeColor
                'セルの文字色を設定します。
                RdtForeColor.Rows.Add(New String() {"txtZenso1_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                    clrZenso.A.ToString("000") & clrZenso.R.ToString("000") & clrZenso.G.ToString("000") & clrZenso.B.ToString("000")})
                RdtData.Rows.Add("txtZenso2_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 Cmn.GfnCStr(MdtZenso.Rows(1).Item("Uma" & (iTemp - iCnt).ToString)))
                clrZenso = CType(Me.dgvTateZensoJoho.Rows.Item(1).Cells("Uma" & (iTemp - iCnt).ToString), DataGridViewCell).Style.ForeColor
                'セルの文字色を設定します。
                RdtForeColor.Rows.Add(New String() {"txtZenso2_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                    clrZenso.A.ToString("000") & clrZenso.R.ToString("000") & clrZenso.G.ToString("000") & clrZenso.B.ToString("000")})

                RdtData.Rows.Add("txtZenso3_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 Cmn.GfnCStr(MdtZenso.Rows(2).Item("Uma" & (iTemp - iCnt).ToString)))
                clrZenso = CType(Me.dgvTateZensoJoho.Rows.Item(2).Cells("Uma" & (iTemp - iCnt).ToString), DataGridViewCell).Style.ForeColor
                'セルの文字色を設定します。
                RdtForeColor.Rows.Add(New String() {"txtZenso3_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                    clrZenso.A.ToString("000") & clrZenso.R.ToString("000") & clrZenso.G.ToString("000") & clrZenso.B.ToString("000")})
                RdtData.Rows.Add("txtZenso4_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 Cmn.GfnCStr(MdtZenso.Rows(3).Item("Uma" & (iTemp - iCnt).ToString)))
                clrZenso = CType(Me.dgvTateZensoJoho.Rows.Item(3).Cells("Uma" & (iTemp - iCnt).ToString), DataGridViewCell).Style.ForeColor
                'セルの文字色を設定します。
                RdtForeColor.Rows.Add(New String() {"txtZenso4_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                    clrZenso.A.ToString("000") & clrZenso.R.ToString("000") & clrZenso.G.ToString("000") & clrZenso.B.ToString("000")})
                RdtData.Rows.Add("txtZenso5_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                 Cmn.GfnCStr(MdtZenso.Rows(4).Item("Uma" & (iTemp - iCnt).ToString)))
                clrZenso = CType(Me.dgvTateZensoJoho.Rows.Item(4).Cells("Uma" & (iTemp - iCnt).ToString), DataGridViewCell).Style.ForeColor
                'セルの文字色を設定します。
                RdtForeColor.Rows.Add(New String() {"txtZenso5_" & (iCnt + iUmaIndex + 1).ToString("00"), _
                                                    clrZenso.A.ToString("000") & clrZenso.R.ToString("000") & clrZenso.G.ToString("000") & clrZenso.B.ToString("000")})
            Next

            ' Fills the slots the loop above left empty. With 16 horses, iCnt takes 16 and 17,
            ' giving slots 02 and 01 a white background and a black frame. With no horses at all,
            ' all 18 slots are filled this way.
            For iCnt As Integer = iTemp To 17
                RdtBackColor.Rows.Add(New String() {"txtWakuban_" & (cMAX_UMA - iCnt).ToString("00"), "255255255255"})
                RdtLineColor.Rows.Add(New String() {"txtWakuban_" & (cMAX_UMA - iCnt).ToString("00"), "255000000000"})
            Next

            Return True
        Catch ex As Exception
            ' The error is logged and then rethrown, so the caller sees the exception. The
            ' function's only normal result is True.
            Call GsbError(ex.ToString)
            Throw ex
        End Try
    End Function

#End Region
End Class
