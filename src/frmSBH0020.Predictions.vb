' Fills the prediction-mark grid for one race. fnSetYoso reads the race's DM and TM records from
' the JV database, ranks the runners by several measures, and writes one mark per rank into one
' row per measure of MdtYoso, with labels in MdtHedYoso. Each rank a runner earns is also added to
' a per-horse total, and the lowest totals produce the combined row. The race is chosen by MYear,
' MMonthDay, MJyoCD, MKaiji, MNichiji and MRaceNum, and MMainDtlData must already hold the
' runners. Both tables are then bound to their grids, which are sized and placed at 52 pixels per
' horse column.
Imports AMSBase.Cmn
Imports UmaJVData
Imports UmaJVData.JVLink_Stluct

Partial Public Class frmSBH0020
    Inherits frmUmaBase

    ''' <summary>
    ''' 予想印表示処理
    ''' </summary>
    Private Function fnSetYoso(Optional VBackGroundMode As Boolean = False) As Boolean

        ' Holds the four comma-separated finish counts split from a record string.
        Dim wstrYoso() As String
        Dim wstrWhere As String = ""
        Dim wstrData As String = ""

        ' Each table read uses its own database object, and both are disposed in Finally.
        Dim DBDM As New AMSDatabase.AMSDatabase(clsJvnDb)
        Dim dbRec As New JVData_IndexInf.JV_DM_INFO_INDEX_0()
        Dim rcDM As New JV_DM_INFO
        Dim dbRec11 As New JVData_IndexInf.JV_TM_INFO_INDEX_0()
        Dim rcSK As New JV_TM_INFO
        Dim DBSK As New AMSDatabase.AMSDatabase(clsJvnDb)
        Dim wstrYosoSKTIME As String = ""
        Dim wintRet As Integer

        Dim wintloop As Integer = 0
        Dim wintCnt As Integer = 1
        Dim wintTempCnt As Integer
        Dim wintMarkPosit As Integer = 0
        Dim wintChakudoPosit As Integer = 18
        Dim wintYoso As Integer = 0
        ' Reused for every ranking measure, mapping horse number to the value being sorted. It is
        ' cleared before each rebuild so no entries carry over between measures.
        Dim wdctYosoDMTIME As New Dictionary(Of Integer, Integer)
        Dim wdctYosoSKTIME As Dictionary(Of Integer, Integer)
        ' Maps horse number to the sum of its ranks across measures, where 1 is best. The value 99
        ' means the horse has not been ranked by any measure yet.
        Dim wdctMark As New Dictionary(Of Integer, Integer)
        ' This is a deferred query, so each Count or index access sorts the dictionary's current
        ' contents again.
        Dim wspDMTime As IOrderedEnumerable(Of KeyValuePair(Of Integer, Integer))
        Dim wintChakuJisseki As Integer = 0
        Dim wintChakuSum As Integer = 0


        Try
            'GridViewの編集を不許可にする
            MdgvEditFlg = True
            '予想印（HED部）用データテーブルを初期化する
            MdtHedYoso.Rows.Clear()
            ' The header table only ever holds the single YOSOHED column.
            If MdtHedYoso.Columns.Count > 0 Then
                MdtHedYoso.Columns.RemoveAt(0)
            End If
            '予想印用データテーブルを初期化する
            MdtYoso.Rows.Clear()
            If MdtYoso.Columns.Count > 0 Then
                ' The upper bound is fixed when the loop starts, so removing column 0 that many
                ' times empties the table even though Count shrinks.
                For wintloop = 0 To MdtYoso.Columns.Count - 1
                    MdtYoso.Columns.RemoveAt(0)
                Next
            End If

            'HEDをセットする
            MdtHedYoso.Columns.Add("YOSOHED")

            ' Twelve rows: rows 0 to 6 are the measure rows, and row 11 later holds the buttons.
            For wintloop = 0 To 11
                MdtHedYoso.Rows.Add()
                MdtYoso.Rows.Add()
            Next wintloop

            MdtHedYoso.Rows(0).Item("YOSOHED") = "Ｔ．Ｔ"
            MdtHedYoso.Rows(1).Item("YOSOHED") = "Ｔ．Ｐ"
            MdtHedYoso.Rows(2).Item("YOSOHED") = "Ｔ．Ｍ"
            MdtHedYoso.Rows(3).Item("YOSOHED") = "Ｐ．Ｔ"
            MdtHedYoso.Rows(4).Item("YOSOHED") = "Ａ．Ｒ"
            MdtHedYoso.Rows(5).Item("YOSOHED") = "Ｊ．Ｒ"
            MdtHedYoso.Rows(6).Item("YOSOHED") = "馬見Ｎ"
            MdtHedYoso.Rows(7).Item("YOSOHED") = ""
            MdtHedYoso.Rows(8).Item("YOSOHED") = ""
            MdtHedYoso.Rows(9).Item("YOSOHED") = ""
            MdtHedYoso.Rows(10).Item("YOSOHED") = ""
            MdtHedYoso.Rows(11).Item("YOSOHED") = ""

            '出走馬をセットする
            For wintTempCnt = 0 To MMainDtlData.Rows.Count - 1
                ' Each new column is moved to ordinal 0, so the columns end in descending order,
                ' UmaN down to Uma1. Later code relies on column index Count-1-i being horse i+1.
                MdtYoso.Columns.Add("Uma" & wintCnt.ToString)
                MdtYoso.Columns("Uma" & wintCnt.ToString).SetOrdinal(0)
                wintYoso += 1
                wintCnt += 1
            Next
            ' Pads the table to 18 columns with blank cells. With more than 18 runners, wintCnt
            ' already exceeds 18 and nothing is added, so wintYoso ends as the larger of the
            ' runner count and 18.
            For wintCnt = wintCnt To 18
                MdtYoso.Columns.Add("Uma" & wintCnt.ToString)
                MdtYoso.Columns("Uma" & wintCnt.ToString).SetOrdinal(0)
                For wintTempCnt = 0 To MdtYoso.Rows.Count - 1
                    MdtYoso.Rows(wintTempCnt).Item("Uma" & wintCnt.ToString) = ""
                Next wintTempCnt
                wintYoso += 1
            Next
            ' The keys run from Count down to 1, so every horse number from 1 to Count starts at
            ' 99.
            wintMarkPosit = MdtYoso.Columns.Count - 1
            For wintTempCnt = 0 To wintMarkPosit
                wdctMark.Add(MdtYoso.Columns.Count - wintTempCnt, 99)
            Next

            '予想データ読み込み
            With dbRec
                .Initialize()
                .Year = MYear
                .MonthDay = MMonthDay
                .JyoCD = MJyoCD
                .Kaiji = MKaiji.PadLeft(2, "0")
                .Nichiji = MNichiji.PadLeft(2, "0")
                .RaceNum = MRaceNum.PadLeft(2, "0")
                .SetIndex()
            End With
            ' A return of 0 means the record was found and its raw text was placed in wstrWhere
            ' for SetData to parse.
            wintRet = GfnDataSelect(DBDM, "JV_DM_INFO", 0, dbRec.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Equal, AmsDb.AmsDb.READMODE.FORWARD, wstrWhere, Nothing)
            If wintRet = 0 Then
                rcDM.SetData(wstrWhere)

                ' Blank umaban slots are skipped. A repeated horse number would make Add throw,
                ' and the Catch logs and rethrows that.
                For wintTempCnt = 0 To rcDM.DMInfo.Length - 1
                    If rcDM.DMInfo(wintTempCnt).Umaban.Trim <> "" Then
                        wdctYosoDMTIME.Add(GfnCInt(rcDM.DMInfo(wintTempCnt).Umaban), GfnCInt(rcDM.DMInfo(wintTempCnt).DMTime))
                    End If
                Next
                ' Sorted ascending because a smaller DM time ranks higher, so index 0 is the top
                ' pick.
                wspDMTime = From DMTime In wdctYosoDMTIME Order By DMTime.Value Ascending
                ' The horse at rank i gets fnCnvYosoMark(i) in row 0. Only a nonzero value adds
                ' i+1 to its total. For example, a horse first here and third on row 1 totals 1 +
                ' 3 = 4.
                For wintTempCnt = 0 To wintMarkPosit
                    If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                    MdtYoso.Rows(0).Item("Uma" & wspDMTime(wintTempCnt).Key) = fnCnvYosoMark(wintTempCnt)
                    If wspDMTime(wintTempCnt).Value <> 0 Then
                        If wdctMark(wspDMTime(wintTempCnt).Key) = 99 Then
                            wdctMark(wspDMTime(wintTempCnt).Key) = wintTempCnt + 1
                        Else
                            wdctMark(wspDMTime(wintTempCnt).Key) += wintTempCnt + 1
                        End If
                    End If
                Next wintTempCnt

                wdctYosoDMTIME.Clear()
                For wintTempCnt = 0 To rcDM.DMInfo.Length - 1
                    If rcDM.DMInfo(wintTempCnt).Umaban.Trim <> "" Then
                        ' Row 1 ranks DM time minus DMGosaP. Row 2, built next, ranks DM time plus
                        ' DMGosaM.
                        wdctYosoDMTIME.Add(GfnCInt(rcDM.DMInfo(wintTempCnt).Umaban), GfnCInt(rcDM.DMInfo(wintTempCnt).DMTime) - GfnCInt(rcDM.DMInfo(wintTempCnt).DMGosaP))
                    End If
                Next
                wspDMTime = From DMTime In wdctYosoDMTIME Order By DMTime.Value Ascending
                For wintTempCnt = 0 To wintMarkPosit
                    If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                    MdtYoso.Rows(1).Item("Uma" & wspDMTime(wintTempCnt).Key) = fnCnvYosoMark(wintTempCnt)
                    If wspDMTime(wintTempCnt).Value <> 0 Then
                        If wdctMark(wspDMTime(wintTempCnt).Key) = 99 Then
                            wdctMark(wspDMTime(wintTempCnt).Key) = wintTempCnt + 1
                        Else
                            wdctMark(wspDMTime(wintTempCnt).Key) += wintTempCnt + 1
                        End If
                    End If
                Next wintTempCnt

                wdctYosoDMTIME.Clear()
                For wintTempCnt = 0 To rcDM.DMInfo.Length - 1
                    If rcDM.DMInfo(wintTempCnt).Umaban.Trim <> "" Then
                        wdctYosoDMTIME.Add(GfnCInt(rcDM.DMInfo(wintTempCnt).Umaban), GfnCInt(rcDM.DMInfo(wintTempCnt).DMTime) + GfnCInt(rcDM.DMInfo(wintTempCnt).DMGosaM))
                    End If
                Next
                wspDMTime = From DMTime In wdctYosoDMTIME Order By DMTime.Value Ascending
                For wintTempCnt = 0 To wintMarkPosit
                    If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                    MdtYoso.Rows(2).Item("Uma" & wspDMTime(wintTempCnt).Key) = fnCnvYosoMark(wintTempCnt)
                    If wspDMTime(wintTempCnt).Value <> 0 Then
                        If wdctMark(wspDMTime(wintTempCnt).Key) = 99 Then
                            wdctMark(wspDMTime(wintTempCnt).Key) = wintTempCnt + 1
                        Else
                            wdctMark(wspDMTime(wintTempCnt).Key) += wintTempCnt + 1
                        End If
                    End If
                Next wintTempCnt

            Else
                ' On a failed read, GfnSetRetryFlag decides what happens. If RetryFlag is set, the
                ' method returns False. Otherwise it goes on and leaves the DM rows empty.
                GfnSetRetryFlag(Me, wintRet)
                If RetryFlag = True Then
                    Return False
                End If
            End If

            '前走データ取り込み
            With dbRec11
                .Initialize()
                .Year = MYear
                .MonthDay = MMonthDay
                .JyoCD = MJyoCD
                .Kaiji = MKaiji.PadLeft(2, "0")
                .Nichiji = MNichiji.PadLeft(2, "0")
                .RaceNum = MRaceNum.PadLeft(2, "0")
                .SetIndex()
            End With
            wintRet = GfnDataSelect(DBSK, "JV_TM_INFO", 0, dbRec11.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Equal, AmsDb.AmsDb.READMODE.FORWARD, wstrYosoSKTIME, Nothing)
            If wintRet = 0 Then
                rcSK.SetData(wstrYosoSKTIME)


                wdctYosoDMTIME.Clear()
                For wintTempCnt = 0 To rcSK.TMInfo.Length - 1
                    If rcSK.TMInfo(wintTempCnt).Umaban.Trim <> "" Then
                        wdctYosoDMTIME.Add(GfnCInt(rcSK.TMInfo(wintTempCnt).Umaban), GfnCInt(rcSK.TMInfo(wintTempCnt).TMScore))
                    End If
                Next
                ' TM scores are sorted descending, so the highest score ranks first.
                wspDMTime = From DMTime In wdctYosoDMTIME Order By DMTime.Value Descending

                For wintTempCnt = 0 To wintMarkPosit
                    If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                    MdtYoso.Rows(3).Item("Uma" & wspDMTime(wintTempCnt).Key) = fnCnvYosoMark(wintTempCnt)
                    If wspDMTime(wintTempCnt).Value <> 0 Then
                        If wdctMark(wspDMTime(wintTempCnt).Key) = 99 Then
                            wdctMark(wspDMTime(wintTempCnt).Key) = wintTempCnt + 1
                        Else
                            wdctMark(wspDMTime(wintTempCnt).Key) += wintTempCnt + 1
                        End If
                    End If
                Next wintTempCnt
            Else
                GfnSetRetryFlag(Me, wintRet)
                If RetryFlag = True Then
                    Return False
                End If
            End If


            ' The chakudo table is loaded only when it is empty, and a failed load aborts with
            ' False.
            If MdtChakudosu.Rows.Count = 0 Then
                If fnGetDataChakudo() = False Then
                    Return False
                End If
            End If

            wdctYosoDMTIME.Clear()
            For wintTempCnt = 0 To MdtChakudosu.Columns.Count - 1
                ' Row 9 of MdtChakudosu holds, per "UmaN" column, a string of four counts. Blank
                ' cells are skipped.
                If MdtChakudosu.Rows(9).Item(wintTempCnt).ToString.Trim <> "" Then
                    wstrData = MdtChakudosu.Rows(9).Item(wintTempCnt).ToString
                    wstrYoso = wstrData.Split(",")
                    wintChakuSum = GfnCInt(wstrYoso(0)) + GfnCInt(wstrYoso(1)) + GfnCInt(wstrYoso(2)) + GfnCInt(wstrYoso(3))
                    ' A weighted average of the counts. For example, "2,1,0,1" gives a sum of 4
                    ' and 200+50+0+1 = 251, so 62.75, which becomes 63 when stored as an Integer
                    ' value. All-zero counts give 0, which earns neither a mark nor a rank.
                    wintChakuJisseki = GfnCInt(wstrYoso(0)) * 100 _
                                        + GfnCInt(wstrYoso(1)) * 50 _
                                        + GfnCInt(wstrYoso(2)) * 20 _
                                        + GfnCInt(wstrYoso(3))
                    wdctYosoDMTIME.Add(GfnCInt(MdtChakudosu.Columns(wintTempCnt).ColumnName.Replace("Uma", "")), _
                                       IIf(wintChakuSum = 0, 0, (wintChakuJisseki / wintChakuSum)))
                End If
            Next wintTempCnt
            wspDMTime = From DMTime In wdctYosoDMTIME Order By DMTime.Value Descending
            ' Only the top five horses, or all of them when there are fewer, get a mark on row 4.
            For wintTempCnt = 0 To IIf(4 > wdctYosoDMTIME.Count - 1, wdctYosoDMTIME.Count - 1, 4)
                If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                If wspDMTime(wintTempCnt).Value <> 0 Then
                    MdtYoso.Rows(4).Item("Uma" & wspDMTime(wintTempCnt).Key) = fnCnvYosoMark(wintTempCnt)
                End If
            Next wintTempCnt

            ' Every horse with a nonzero value adds its rank to its total, not only the top five.
            For wintTempCnt = 0 To wspDMTime.Count - 1
                If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                If wspDMTime(wintTempCnt).Value <> 0 Then
                    If wdctMark(wspDMTime(wintTempCnt).Key) = 99 Then
                        wdctMark(wspDMTime(wintTempCnt).Key) = wintTempCnt + 1
                    Else
                        wdctMark(wspDMTime(wintTempCnt).Key) += wintTempCnt + 1
                    End If
                End If
            Next wintTempCnt

            '今回のジョッキー）実績
            wdctYosoDMTIME.Clear()
            For wintTempCnt = 0 To MMainDtlData.Rows.Count - 1
                ' Applies the same weighting to each runner's KisyuJisseki counts for row 5.
                If MMainDtlData.Rows(wintTempCnt).Item("KisyuJisseki").ToString.Trim <> "" Then
                    wstrData = MMainDtlData.Rows(wintTempCnt).Item("KisyuJisseki").ToString
                    wstrYoso = wstrData.Split(",")
                    wintChakuSum = GfnCInt(wstrYoso(0)) + GfnCInt(wstrYoso(1)) + GfnCInt(wstrYoso(2)) + GfnCInt(wstrYoso(3))
                    wintChakuJisseki = GfnCInt(wstrYoso(0)) * 100 _
                                        + GfnCInt(wstrYoso(1)) * 50 _
                                        + GfnCInt(wstrYoso(2)) * 20 _
                                        + GfnCInt(wstrYoso(3))
                    '累積(データがないものはのぞく）
                    If GfnCStr(MMainDtlData.Rows(wintTempCnt).Item("Umaban")) <> "" Then
                        ' The Umaban cell value is converted to the Integer key. A row without a
                        ' horse number is left out.
                        wdctYosoDMTIME.Add(MMainDtlData.Rows(wintTempCnt).Item("Umaban"), _
                                           IIf(wintChakuSum = 0, 0, (wintChakuJisseki / wintChakuSum)))
                    End If

                End If
            Next wintTempCnt
            wspDMTime = From DMTime In wdctYosoDMTIME Order By DMTime.Value Descending
            For wintTempCnt = 0 To IIf(4 > wdctYosoDMTIME.Count - 1, wdctYosoDMTIME.Count - 1, 4)
                If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                If wspDMTime(wintTempCnt).Value <> 0 Then
                    MdtYoso.Rows(5).Item("Uma" & wspDMTime(wintTempCnt).Key) = fnCnvYosoMark(wintTempCnt)
                End If
            Next wintTempCnt

            For wintTempCnt = 0 To wspDMTime.Count - 1
                If wspDMTime.Count - 1 < wintTempCnt Then Exit For
                If wspDMTime(wintTempCnt).Value <> 0 Then
                    If wdctMark(wspDMTime(wintTempCnt).Key) = 99 Then
                        wdctMark(wspDMTime(wintTempCnt).Key) = wintTempCnt + 1
                    Else
                        wdctMark(wspDMTime(wintTempCnt).Key) += wintTempCnt + 1
                    End If
                End If
            Next wintTempCnt

            ' Empties the working dictionary once every measure has added its ranks to wdctMark.
            wdctYosoDMTIME.Clear()

            ' Sorting the totals ascending puts the lowest rank sum first. Up to five marks go on
            ' row 6, and the loop stops at the first 99 because every horse after it is unranked.
            wspDMTime = From DMTime In wdctMark Order By DMTime.Value Ascending
            For wintTempCnt = 0 To IIf(4 > wdctMark.Count - 1, wdctMark.Count - 1, 4)
                If wspDMTime(wintTempCnt).Value = 99 Then
                    Exit For
                End If
                If wspDMTime(wintTempCnt).Value <> 0 Then
                    MdtYoso.Rows(6).Item("Uma" & wspDMTime(wintTempCnt).Key) = fnCnvYosoMark(wintTempCnt)
                End If
            Next wintTempCnt

            ' In background mode the tables are filled without switching the bottom panel.
            If VBackGroundMode = False Then
                ChangeBottomPanel(pnlTateYoso)
            End If


            'DataGridView表示位置設定
            '   ヘッダー部
            pnlTateShutsubahyoSub.Left = pnlTateShutsubahyoMain.Width - (52 * wintYoso)
            ' Moves the header panel left by 52 pixels per column so it lines up with the grid.
            pnlTateShutsubahyoMain.Refresh()

            '   必要馬数を表示 
            dgvTateYoso.DataSource = MdtYoso
            dgvTateHedYoso.DataSource = MdtHedYoso

            ' Shades the combined row to set it apart from the single-measure rows.
            dgvTateYoso.Rows(6).DefaultCellStyle.BackColor = Color.LightGray

            ' The column count used to map a horse to its column index: 18, or the runner count
            ' when there are more.
            If MMainDtlData.Rows.Count > 18 Then
                wintChakudoPosit = MMainDtlData.Rows.Count
            End If


            ' The year is compared as text, so only races after 2002 get the buttons.
            If MMainRaceData.Rows(0).Item("Year") > "2002" Then
                'データグリッド表示
                For wintloop = 0 To MMainDtlData.Rows.Count - 1
                    ' Column index wintChakudoPosit-1-i is horse i+1. For example, with 18 columns
                    ' horse 1 is index 17. Replacing the cell with a button cell makes the text
                    ' clickable.
                    MdtYoso.Rows(11).Item(wintChakudoPosit - 1 - wintloop) = "坂 路"
                    dgvTateYoso.Rows.Item(11).Cells(wintChakudoPosit - 1 - wintloop) = New DataGridViewButtonCell
                    With dgvTateYoso.Rows.Item(11).Cells(wintChakudoPosit - 1 - wintloop).Style
                        .Font = New Font(Font.Name, 9)
                    End With

                Next wintloop
            End If

            ' The visible width is capped at 18 columns, and any extra columns scroll.
            wintCnt = wintYoso
            If wintYoso > 18 Then
                wintCnt = 18
            End If
            dgvTateHedYoso.Columns.Item("YOSOHED").Width = 50
            dgvTateHedYoso.Columns.Item("YOSOHED").DefaultCellStyle.ForeColor = Color.Black
            dgvTateHedYoso.Columns.Item("YOSOHED").DefaultCellStyle.BackColor = Color.Silver
            dgvTateHedYoso.Columns.Item("YOSOHED").DefaultCellStyle.SelectionForeColor = dgvTateHedYoso.Columns.Item("YOSOHED").DefaultCellStyle.ForeColor
            dgvTateHedYoso.Columns.Item("YOSOHED").DefaultCellStyle.SelectionBackColor = dgvTateHedYoso.Columns.Item("YOSOHED").DefaultCellStyle.BackColor
            ' The grid is 52 pixels per column plus 3, with its right edge placed just left of
            ' pnlUmabanHeader.
            dgvTateYoso.Width = (52 * wintCnt) + 3
            dgvTateYoso.Left = pnlUmabanHeader.Left - (52 * wintCnt) - 2
            For wintTempCnt = 1 To wintYoso
                dgvTateYoso.Columns.Item("Uma" & wintTempCnt.ToString).Width = 52
                ' DisplayIndex wintYoso-n puts Uma1 rightmost. For example, with 18 columns Uma1
                ' shows at 17 and Uma18 at 0.
                dgvTateYoso.Columns.Item("Uma" & wintTempCnt.ToString).DisplayIndex = wintYoso - wintTempCnt
            Next
            ' Data column index wintYoso-1 is Uma1, so horse 1's cell in row 0 is selected.
            dgvTateYoso.Item(wintYoso - 1, 0).Selected = True
            'データグリッド表示
            dgvTateYoso.Select()
            'GridViewの編集を許可する
            MdgvEditFlg = False

            Return True
        Catch ex As Exception
            ' Logs the full exception text, then rethrows so the caller sees the failure.
            Call GsbError(ex.ToString)
            Throw ex
        Finally
            ' Runs on every exit path, including the early Return False, so the flag is always
            ' reset and both database objects are released.
            MdgvEditFlg = False
            DBDM.Dispose()
            DBSK.Dispose()
        End Try
    End Function

End Class
