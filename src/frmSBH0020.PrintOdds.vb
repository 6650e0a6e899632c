' Flattens the race header and six odds tables into name/value rows of RdtData for one printed
' page. Each row pairs a control name with its value. Each bet type follows the same steps: filter
' and sort its table, add its row count to a running total, write its time label, write up to 25
' slots in sort order, and, except for win/place, write the last ten rows as reverse slots. If no
' odds rows pass the filters, all rows are cleared. RdtBackColor and RdtLineColor are received but
' receive no rows here.
Option Explicit On

Imports AMSControl

Partial Public Class frmSBH0020
    Inherits frmUmaBase

    ''' <summary>
    ''' 印刷対象データのセットを行う
    ''' </summary>
    ''' <param name="RdtData">[In]セット対象のデータテーブル</param>
    ''' <param name="RdtForeColor">[In]前景色のデータテーブル</param>
    ''' <param name="RdtBackColor">[In]背景色のデータテーブル</param>
    ''' <param name="RdtLineColor">[In]罫線色のデータテーブル</param>
    ''' <returns>True:正常終了/False:異常終了</returns>
    ''' <remarks></remarks>
    Private Function fnSetPrintDataPage3(ByRef RdtData As DataTable, ByRef RdtForeColor As DataTable, ByRef RdtBackColor As DataTable, ByRef RdtLineColor As DataTable) As Boolean

        ' dv and dt are reused for each of the six odds tables, so each block replaces the
        ' previous view and table before reading.
        Dim dv As DataView = Nothing
        Dim dt As DataTable = Nothing
        Dim ret As Boolean

        ' Running total of rows that passed the filter across all six odds tables, counted before
        ' the 25-slot cap; it alone decides whether the page data is cleared at the end.
        Dim lngOddsCount As Integer
        Dim intMainDataCnt As Integer
        Dim intOddsDataCnt As Integer
        Dim intInc As Integer
        Dim intMod As Integer

        intMainDataCnt = MMainDtlData.Rows.Count
        intInc = 18 - intMainDataCnt

        ' Header rows come first. The grade colour is written to RdtForeColor as A, R, G and B
        ' each padded to three digits, so opaque red (255,255,0,0) becomes "255255000000". The
        ' course row uses the tooltip text when one is set and the label text otherwise.
        Try

            '開催
            RdtData.Rows.Add({"txtKikan", lblKikan.Text})
            '重賞クラス
            RdtData.Rows.Add({"txtGrade", lblGrade.Text})
            '重賞クラスの色
            RdtForeColor.Rows.Add({"txtGrade", lblGrade.ForeColor.A.ToString("000") + lblGrade.ForeColor.R.ToString("000") + lblGrade.ForeColor.G.ToString("000") + lblGrade.ForeColor.B.ToString("000")})
            '場所
            RdtData.Rows.Add({"txtBasho", lblBasho.Text})
            '距離
            RdtData.Rows.Add({"txtKyori", lblKyori.Text})
            '天気
            RdtData.Rows.Add({"txtTenki", lblTenki.Text})
            '馬場状態
            RdtData.Rows.Add({"txtBaba", lblBaba.Text})
            '発走時間
            RdtData.Rows.Add({"txtTime", lblTime.Text})
            'コース説明
            RdtData.Rows.Add({"txtCourse", IIf(ToolTip1.GetToolTip(lblCourse) = "", lblCourse.Text, ToolTip1.GetToolTip(lblCourse))})

            ''単勝複勝オッズ
            dv = New DataView(MdtOddsTanFuku)
            ' Only rows whose sort key compares at or below '9999999' are kept; others never reach
            ' the page or the count.
            dv.RowFilter = "NINKI_SORT <= '9999999'"
            ' Ascending sort puts the first row of dt into slot 01 and the largest sort keys at
            ' the end, where the reverse blocks read from.
            dv.Sort = "NINKI_SORT"
            dt = dv.ToTable

            ' Adds the full filtered count, including rows beyond slot 25.
            lngOddsCount = lngOddsCount + dt.Rows.Count

            'オッズ時間
            RdtData.Rows.Add({"txtTanfuku_time", lblTanTime.Text.Replace("時点", "")})

            For i As Integer = 0 To dt.Rows.Count - 1

                ' Slots stop at 25; with fewer rows the higher-numbered slots get no row at all.
                If i >= 25 Then
                    Exit For
                End If

                ' Keys carry a two-digit 1-based suffix, so i = 0 gives "txtTanNinki_01" and i =
                ' 24 gives "txtTanNinki_25". Win and place share a slot, and both place bounds are
                ' written.
                RdtData.Rows.Add({"txtTanNinki_" + (i + 1).ToString("00"), dt.Rows(i).Item("NINKI")})
                RdtData.Rows.Add({"txtTanUma_" + (i + 1).ToString("00"), dt.Rows(i).Item("UMABAN")})
                RdtData.Rows.Add({"txtTanOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("TANSYO")})
                RdtData.Rows.Add({"txtFukuMinOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("FUKUSYO_MIN")})
                RdtData.Rows.Add({"txtFukuMaxOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("FUKUSYO_MAX")})

            Next

            ''枠連オッズ
            dv = New DataView(MdtOddsWakuren)
            ' Same filter and ascending sort as win/place, applied to the bracket-quinella key.
            dv.RowFilter = "WAKUREN_NINKI_SORT <= '9999999'"
            dv.Sort = "WAKUREN_NINKI_SORT"
            dt = dv.ToTable

            'オッズ件数カウント
            lngOddsCount = lngOddsCount + dt.Rows.Count

            'オッズ時間
            RdtData.Rows.Add({"txtWakuHed_time", lblWakurenTime.Text.Replace("時点", "")})

            ' Same 25-slot cap as the win/place block.
            For i As Integer = 0 To dt.Rows.Count - 1

                If i >= 25 Then
                    Exit For
                End If

                RdtData.Rows.Add({"txtWakuNinki_" + (i + 1).ToString("00"), dt.Rows(i).Item("WAKUREN_NINKI")})
                RdtData.Rows.Add({"txtWaku_" + (i + 1).ToString("00"), dt.Rows(i).Item("WAKUREN_KUMIBAN")})
                RdtData.Rows.Add({"txtWakuOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("WAKUREN_ODDS")})

            Next

            ' The reverse block runs only when at least one row passed the filter.
            If dt.Rows.Count > 0 Then
                ' Walks from the last sorted row backwards, so the first pass handles the largest
                ' sort key.
                For j As Integer = dt.Rows.Count To 1 Step -1

                    ' Stops after ten rows. With 36 rows, j runs 36 down to 27, and exits at 26
                    ' because 26 <= 36 - 10.
                    If j <= dt.Rows.Count - 10 Then
                        Exit For
                    End If

                    ' The suffix is 10 minus the distance from the end, so the last row lands in
                    ' slot 10 and the tenth from last in slot 01. With 36 rows, j = 27 gives slot
                    ' 01. With only 4 rows, slots 07 to 10 are filled and 01 to 06 get no row.
                    ' With fewer than 35 rows, some rows appear both in the top slots and in the
                    ' reverse slots.
                    RdtData.Rows.Add({"txtWakuNinkiReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("WAKUREN_NINKI")})
                    RdtData.Rows.Add({"txtWakuReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("WAKUREN_KUMIBAN")})
                    RdtData.Rows.Add({"txtWakuOddsReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("WAKUREN_ODDS")})

                Next
            End If

            ''馬連オッズ
            dv = New DataView(MdtOddsUmaren)
            ' Quinella follows the same pattern: filter, ascending sort, count, time label, top
            ' 25, last ten.
            dv.RowFilter = "UMAREN_NINKI_SORT <= '9999999'"
            dv.Sort = "UMAREN_NINKI_SORT"
            dt = dv.ToTable

            'オッズ件数カウント
            lngOddsCount = lngOddsCount + dt.Rows.Count

            'オッズ時間
            RdtData.Rows.Add({"txtUmarenHed_time", lblUmarenTime.Text.Replace("時点", "")})

            For i As Integer = 0 To dt.Rows.Count - 1

                If i >= 25 Then
                    Exit For
                End If

                RdtData.Rows.Add({"txtUmarenNinki_" + (i + 1).ToString("00"), dt.Rows(i).Item("UMAREN_NINKI")})
                RdtData.Rows.Add({"txtUmaren_" + (i + 1).ToString("00"), dt.Rows(i).Item("UMAREN_KUMIBAN")})
                RdtData.Rows.Add({"txtUmarenOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("UMAREN_ODDS")})

            Next

            ' Reverse slots for quinella use the same slot arithmetic as the bracket block above.
            If dt.Rows.Count > 0 Then
                For j As Integer = dt.Rows.Count To 1 Step -1

                    If j <= dt.Rows.Count - 10 Then
                        Exit For
                    End If

                    RdtData.Rows.Add({"txtUmarenNinkiReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("UMAREN_NINKI")})
                    RdtData.Rows.Add({"txtUmarenReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("UMAREN_KUMIBAN")})
                    RdtData.Rows.Add({"txtUmarenOddsReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("UMAREN_ODDS")})

                Next
            End If

            ''ワイドオッズ
            dv = New DataView(MdtOddsWide)
            ' Wide is read from its own sort key; its slots carry a minimum and a maximum odds
            ' value.
            dv.RowFilter = "WIDE_NINKI_SORT <= '9999999'"
            dv.Sort = "WIDE_NINKI_SORT"
            dt = dv.ToTable

            'オッズ件数カウント
            lngOddsCount = lngOddsCount + dt.Rows.Count

            'オッズ時間
            RdtData.Rows.Add({"txtWideHed_time", lblWideTime.Text.Replace("時点", "")})

            For i As Integer = 0 To dt.Rows.Count - 1

                If i >= 25 Then
                    Exit For
                End If

                RdtData.Rows.Add({"txtWideNinki_" + (i + 1).ToString("00"), dt.Rows(i).Item("WIDE_NINKI")})
                RdtData.Rows.Add({"txtWide_" + (i + 1).ToString("00"), dt.Rows(i).Item("WIDE_KUMIBAN")})
                RdtData.Rows.Add({"txtWideMinOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("WIDE_ODDS_MIN")})
                RdtData.Rows.Add({"txtWideMaxOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("WIDE_ODDS_MAX")})

            Next

            ' The reverse block also writes both odds bounds, giving four rows per slot.
            If dt.Rows.Count > 0 Then
                For J As Integer = dt.Rows.Count To 1 Step -1

                    ' Same ten-row stop as the other reverse blocks.
                    If J <= dt.Rows.Count - 10 Then
                        Exit For
                    End If

                    RdtData.Rows.Add({"txtWideNinkiReverse_" + (10 - (dt.Rows.Count - J)).ToString("00"), dt.Rows(J - 1).Item("WIDE_NINKI")})
                    RdtData.Rows.Add({"txtWideReverse_" + (10 - (dt.Rows.Count - J)).ToString("00"), dt.Rows(J - 1).Item("WIDE_KUMIBAN")})
                    RdtData.Rows.Add({"txtWideMinOddsReverse_" + (10 - (dt.Rows.Count - J)).ToString("00"), dt.Rows(J - 1).Item("WIDE_ODDS_MIN")})
                    RdtData.Rows.Add({"txtWideMaxOddsReverse_" + (10 - (dt.Rows.Count - J)).ToString("00"), dt.Rows(J - 1).Item("WIDE_ODDS_MAX")})

                Next
            End If

            ''馬単オッズ
            dv = New DataView(MdtOddsUmatan)
            ' Exacta uses the same steps, keyed on its own sort column.
            dv.RowFilter = "UMATAN_NINKI_SORT <= '9999999'"
            dv.Sort = "UMATAN_NINKI_SORT"
            dt = dv.ToTable

            'オッズ件数カウント
            lngOddsCount = lngOddsCount + dt.Rows.Count

            'オッズ時間
            RdtData.Rows.Add({"txtUmatanHed_time", lblUmatanTime.Text.Replace("時点", "")})

            For i As Integer = 0 To dt.Rows.Count - 1

                If i >= 25 Then
                    Exit For
                End If

                RdtData.Rows.Add({"txtUmatanNinki_" + (i + 1).ToString("00"), dt.Rows(i).Item("UMATAN_NINKI")})
                RdtData.Rows.Add({"txtUmatan_" + (i + 1).ToString("00"), dt.Rows(i).Item("UMATAN_KUMIBAN")})
                RdtData.Rows.Add({"txtUmatanOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("UMATAN_ODDS")})

            Next

            ' Reverse slots for exacta, with the last row in slot 10.
            If dt.Rows.Count > 0 Then
                For j As Integer = dt.Rows.Count To 1 Step -1

                    If j <= dt.Rows.Count - 10 Then
                        Exit For
                    End If

                    RdtData.Rows.Add({"txtUmatanNinkiReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("UMATAN_NINKI")})
                    RdtData.Rows.Add({"txtUmatanReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("UMATAN_KUMIBAN")})
                    RdtData.Rows.Add({"txtUmatanOddsReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("UMATAN_ODDS")})

                Next
            End If


            ''3連複オッズ
            dv = New DataView(MdtOdds3Renfuku)
            ' Trio uses the same steps; its key prefix is "txt3renpuku".
            dv.RowFilter = "RENFUKU_NINKI_SORT <= '9999999'"
            dv.Sort = "RENFUKU_NINKI_SORT"
            dt = dv.ToTable

            'オッズ件数カウント
            lngOddsCount = lngOddsCount + dt.Rows.Count

            'オッズ時間
            RdtData.Rows.Add({"txt3renpukuHed_time", lbl3RenFukuTime.Text.Replace("時点", "")})

            For i As Integer = 0 To dt.Rows.Count - 1

                If i >= 25 Then
                    Exit For
                End If

                RdtData.Rows.Add({"txt3renpukuNinki_" + (i + 1).ToString("00"), dt.Rows(i).Item("RENFUKU_NINKI")})
                RdtData.Rows.Add({"txt3renpuku_" + (i + 1).ToString("00"), dt.Rows(i).Item("RENFUKU_KUMIBAN")})
                RdtData.Rows.Add({"txt3renpukuOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("RENFUKU_ODDS")})
            Next

            ' Reverse slots for trio, ten at most.
            If dt.Rows.Count > 0 Then
                For j As Integer = dt.Rows.Count To 1 Step -1

                    If j <= dt.Rows.Count - 10 Then
                        Exit For
                    End If

                    RdtData.Rows.Add({"txt3renpukuNinkiReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("RENFUKU_NINKI")})
                    RdtData.Rows.Add({"txt3renpukuReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("RENFUKU_KUMIBAN")})
                    RdtData.Rows.Add({"txt3renpukuOddsReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("RENFUKU_ODDS")})

                Next
            End If

            ''3連単オッズ
            dv = New DataView(MdtOdds3Rentan)
            ' Trifecta is the last table processed, so lngOddsCount is complete after its rows are
            ' added.
            dv.RowFilter = "RENTAN_NINKI_SORT <= '9999999'"
            dv.Sort = "RENTAN_NINKI_SORT"
            dt = dv.ToTable

            'オッズ件数カウント
            lngOddsCount = lngOddsCount + dt.Rows.Count

            'オッズ時間
            RdtData.Rows.Add({"txt3rentanHed_time", lbl3RentanTime.Text.Replace("時点", "")})

            For i As Integer = 0 To dt.Rows.Count - 1

                If i >= 25 Then
                    Exit For
                End If

                RdtData.Rows.Add({"txt3rentanNinki_" + (i + 1).ToString("00"), dt.Rows(i).Item("RENTAN_NINKI")})
                RdtData.Rows.Add({"txt3rentan_" + (i + 1).ToString("00"), dt.Rows(i).Item("RENTAN_KUMIBAN")})
                RdtData.Rows.Add({"txt3rentanOdds_" + (i + 1).ToString("00"), dt.Rows(i).Item("RENTAN_ODDS")})
            Next

            ' Reverse slots for trifecta, with the same slot arithmetic as above.
            If dt.Rows.Count > 0 Then
                For j As Integer = dt.Rows.Count To 1 Step -1

                    If j <= dt.Rows.Count - 10 Then
                        Exit For
                    End If

                    RdtData.Rows.Add({"txt3rentanNinkiReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("RENTAN_NINKI")})
                    RdtData.Rows.Add({"txt3rentanReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("RENTAN_KUMIBAN")})
                    RdtData.Rows.Add({"txt3rentanOddsReverse_" + (10 - (dt.Rows.Count - j)).ToString("00"), dt.Rows(j - 1).Item("RENTAN_ODDS")})

                Next
            End If

            '出馬表もオッズもない場合
            If lngOddsCount <= 0 Then
                ' Clearing removes every row added so far, including the header rows. The grade
                ' colour row already added to RdtForeColor is not removed.
                RdtData.Rows.Clear()
            End If

            ' Reached only when every block ran without an exception.
            ret = True

        Catch ex As Exception

            'エラーログ出力
            GsbError(ex.ToString)
            ' The error is logged through GsbError and then rethrown. The caller sees the
            ' exception, and the method never returns False.
            Throw ex

        Finally

            ' Drops the references to the last view and table whether or not an exception
            ' occurred.
            dt = Nothing
            dv = Nothing

        End Try

        ' When control gets here, ret is always True, since every failure leaves through the
        ' rethrow above.
        Return ret

    End Function


End Class
