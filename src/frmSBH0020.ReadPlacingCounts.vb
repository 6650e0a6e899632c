' Builds the two 12-row tables that the form shows as placing counts for each runner in a race.
' MdtHedChakudosu holds the row labels, and MdtChakudosu gets one column per runner, named "Uma1",
' "Uma2" and so on. For each detail row in MMainDtlData, the method builds a key from the form's
' race fields and that runner's KettoNum and reads one JV_CK_CHAKU record through GfnDataSelect.
' It then turns the record's count arrays into comma-separated cells. The surface code from
' fnChkTrack decides which arrays feed which rows. MMainRaceData, MMainDtlData and the race key
' fields must be filled before the call, and the result is False only when a read failure sets
' RetryFlag.
Option Strict Off
Option Explicit On

Imports UmaJVData
Imports AMSBase
Imports AmsDb

Partial Public Class frmSBH0020
    Inherits frmUmaBase

    '''	 <summary>
    '''	 着度数情報の取得処理
    '''	 </summary>
    '''	 <returns>実行結果（True:成功 , False:失敗）</returns>
    Private Function fnGetDataChakudo() As Boolean

        ' One record structure is reused for every runner, and SetData overwrites it only after a
        ' successful read.
        Dim udtChakudo As JVLink_Stluct.JV_CK_CHAKU
        Dim udtChakudoKey As JVData_IndexInf.JV_CK_CHAKU_INDEX_0
        Dim strWhere As String
        ' Text for the cell being built; each Select block below assigns it before it is written
        ' to a row.
        Dim sChakuDosu As String
        ' Receives the raw record text from GfnDataSelect and is handed to SetData.
        Dim strData As String
        ' Created here and disposed in Finally, so it is released on success, on the early False
        ' return and when an exception is rethrown.
        Dim dbJvn As AMSDatabase.AMSDatabase
        Dim i As Integer
        Dim intRowCnt As Integer
        Dim intDtlCnt As Integer
        Dim intChoCnt As Integer
        Dim intCnt As Integer

        ' Failure is the default; only the Return True after both loops reports success.
        fnGetDataChakudo = False
        sChakuDosu = ""
        ' Surface code of the race, taken from the first row of MMainRaceData. The code's own
        ' comments map "1" to turf, "2" to dirt and "3" to obstacle. An empty MMainRaceData throws
        ' here, and the exception is logged and rethrown by the Catch below.
        strWhere = fnChkTrack(CStr(Me.MMainRaceData.Rows(0)("TrackCD")))
        strData = ""
        udtChakudo = New JVLink_Stluct.JV_CK_CHAKU
        udtChakudoKey = New JVData_IndexInf.JV_CK_CHAKU_INDEX_0
        dbJvn = New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        ' Runner column counter starting at 1. It keeps counting into the padding loop after the
        ' detail loop, so the column names stay contiguous.
        intChoCnt = 1
        intCnt = 0

        Try

            '着度数テーブルのクリア
            Me.MdtHedChakudosu.Rows.Clear()
            ' The header table only ever gets the single "CHAKUHED" column, so removing index 0
            ' leaves it empty before the Add below. Rows are cleared first so no rows are left
            ' holding values for removed columns.
            If Me.MdtHedChakudosu.Columns.Count > 0 Then
                Me.MdtHedChakudosu.Columns.RemoveAt(0)
            End If
            Me.MdtChakudosu.Rows.Clear()
            If Me.MdtChakudosu.Columns.Count > 0 Then
                ' The For bound is evaluated once, so with 3 columns the loop runs 3 times and
                ' always removes whatever is now at index 0, leaving no columns. Removing at index
                ' i instead would skip columns as the indexes shift.
                For i = 0 To Me.MdtChakudosu.Columns.Count - 1
                    Me.MdtChakudosu.Columns.RemoveAt(0)
                Next
            End If
            ' The single label column is re-added on every call, because the clear above removed
            ' it.
            Me.MdtHedChakudosu.Columns.Add("CHAKUHED")
            '口数分テーブルを作成
            For intRowCnt = 0 To 11
                ' Both tables get exactly 12 rows so that row n means the same thing in each. Rows
                ' 0–8 are distance bands, 9 is the race's surface, 10 is the other surface and 11
                ' is running style.
                Me.MdtHedChakudosu.Rows.Add()
                Me.MdtChakudosu.Rows.Add()
            Next

            ' Labels for rows 0–8 line up with indexes 0–8 of the SibaKyori and DirtKyori arrays
            ' read below. The labels of rows 9 and 10 are only defaults; they are rewritten once
            ' any runner's record is read.
            Me.MdtHedChakudosu.Rows(0)("CHAKUHED") = "1200以下"
            Me.MdtHedChakudosu.Rows(1)("CHAKUHED") = "1400以下"
            Me.MdtHedChakudosu.Rows(2)("CHAKUHED") = "1600以下"
            Me.MdtHedChakudosu.Rows(3)("CHAKUHED") = "1800以下"
            Me.MdtHedChakudosu.Rows(4)("CHAKUHED") = "2000以下"
            Me.MdtHedChakudosu.Rows(5)("CHAKUHED") = "2200以下"
            Me.MdtHedChakudosu.Rows(6)("CHAKUHED") = "2400以下"
            Me.MdtHedChakudosu.Rows(7)("CHAKUHED") = "2800以下"
            Me.MdtHedChakudosu.Rows(8)("CHAKUHED") = "2801以上"
            Me.MdtHedChakudosu.Rows(9)("CHAKUHED") = "芝"
            Me.MdtHedChakudosu.Rows(10)("CHAKUHED") = "ダート"
            Me.MdtHedChakudosu.Rows(11)("CHAKUHED") = "脚質"

            ' One column per detail row. If MMainDtlData has no rows, nothing is added here and
            ' the padding loop creates all 18 columns empty.
            For intDtlCnt = 0 To MMainDtlData.Rows.Count - 1
                Me.MdtChakudosu.Columns.Add("Uma" & intChoCnt.ToString)
                ' SetOrdinal(0) moves each new column to the front, so the columns end up in
                ' descending order. After three runners the order is Uma3, Uma2, Uma1, and after
                ' padding Uma18 is leftmost and Uma1 rightmost.
                Me.MdtChakudosu.Columns("Uma" & intChoCnt.ToString).SetOrdinal(0)

                '着度数キー情報のセット
                udtChakudoKey.Initialize()
                'データの取得
                With udtChakudoKey
                    ' Initialize above clears the previous runner's key before these fields are
                    ' set. Kaiji, Nichiji and RaceNum are left-padded with "0" to two characters,
                    ' so "5" becomes "05" while "11" and longer values stay unchanged. SetIndex
                    ' runs last because its stcIndexInfo is what GfnDataSelect receives.
                    .Year = MYear
                    .MonthDay = MMonthDay
                    .JyoCD = MJyoCD
                    .Kaiji = MKaiji.PadLeft(2, CChar("0"))
                    .Nichiji = MNichiji.PadLeft(2, CChar("0"))
                    .RaceNum = MRaceNum.PadLeft(2, CChar("0"))
                    ' CStr throws on a DBNull KettoNum, and that exception goes to the Catch
                    ' below.
                    .KettoNum = CStr(MMainDtlData.Rows(intDtlCnt)("KettoNum"))
                    .SetIndex()
                End With

                '着度数テーブルからデータを取得
                Dim retDataSelect As Integer = GfnDataSelect(dbJvn, "JV_CK_CHAKU", 0, udtChakudoKey.stcIndexInfo, Nothing, Nothing, strData, Nothing)
                ' Only a result of 0 is treated as a successful read, and only then is strData
                ' parsed.
                If retDataSelect = 0 Then
                    ' Overwrites the reused record with this runner's data before any field is
                    ' read.
                    udtChakudo.SetData(strData)
                    '着度数を文字列に変換する
                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            ' A distance cell is "1st,2nd,3rd,other": indexes 0–2 are shown
                            ' separately and indexes 3–5 are summed. For example, counts
                            ' 2,1,0,3,1,4 give "2,1,0,8". The last operand in the sum is a String
                            ' from ToString, but with Option Strict Off the + converts it and adds
                            ' numerically, so the fourth field stays a number.
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(0).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(0).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(0).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(0).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(0).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(0).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            ' Dirt races take the same positions from the DirtKyori array at the
                            ' same band index.
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(0).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(0).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(0).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(0).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(0).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(0).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            ' Obstacle races leave every distance band row blank; rows 1–8 below
                            ' repeat this.
                            sChakuDosu = ""
                    End Select
                    ' Written to this runner's column; cells of rows a runner never reaches keep
                    ' no value.
                    Me.MdtChakudosu.Rows(0)("Uma" & intChoCnt.ToString) = sChakuDosu

                    ' Band index 1 of the surface array goes to row 1. Each block below moves the
                    ' index and the row together, up to 8.
                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(1).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(1).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(1).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(1).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(1).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(1).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(1).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(1).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(1).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(1).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(1).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(1).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 1 done; rows 2–8 follow the same pattern with matching indexes.
                    Me.MdtChakudosu.Rows(1)("Uma" & intChoCnt.ToString) = sChakuDosu

                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(2).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(2).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(2).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(2).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(2).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(2).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(2).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(2).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(2).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(2).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(2).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(2).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 2 holds band index 2.
                    Me.MdtChakudosu.Rows(2)("Uma" & intChoCnt.ToString) = sChakuDosu


                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(3).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(3).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(3).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(3).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(3).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(3).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(3).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(3).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(3).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(3).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(3).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(3).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 3 holds band index 3.
                    Me.MdtChakudosu.Rows(3)("Uma" & intChoCnt.ToString) = sChakuDosu


                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(4).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(4).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(4).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(4).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(4).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(4).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(4).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(4).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(4).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(4).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(4).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(4).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 4 holds band index 4.
                    Me.MdtChakudosu.Rows(4)("Uma" & intChoCnt.ToString) = sChakuDosu

                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(5).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(5).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(5).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(5).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(5).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(5).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(5).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(5).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(5).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(5).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(5).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(5).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 5 holds band index 5.
                    Me.MdtChakudosu.Rows(5)("Uma" & intChoCnt.ToString) = sChakuDosu

                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(6).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(6).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(6).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(6).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(6).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(6).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(6).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(6).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(6).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(6).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(6).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(6).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 6 holds band index 6.
                    Me.MdtChakudosu.Rows(6)("Uma" & intChoCnt.ToString) = sChakuDosu

                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(7).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(7).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(7).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(7).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(7).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(7).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(7).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(7).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(7).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(7).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(7).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(7).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 7 holds band index 7.
                    Me.MdtChakudosu.Rows(7)("Uma" & intChoCnt.ToString) = sChakuDosu

                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(8).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(8).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(8).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(8).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(8).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuSibaKyori(8).Chakukaisu(5)).ToString))
                            'ダートの場合
                        Case "2"
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(8).Chakukaisu(0)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(8).Chakukaisu(1))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(8).Chakukaisu(2))) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(8).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(8).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuDirtKyori(8).Chakukaisu(5)).ToString))
                            '障害の場合
                        Case "3"
                            sChakuDosu = ""
                    End Select
                    ' Row 8 holds band index 8, the last distance row, matching the last distance
                    ' label set above.
                    Me.MdtChakudosu.Rows(8)("Uma" & intChoCnt.ToString) = sChakuDosu

                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            ' The turf row sums ChakuKaisuBa(0), (1) and (2) position by position.
                            ' Each of the first three fields adds one position across the three
                            ' entries, and the fourth adds positions 3–5 across all three, nine
                            ' values in all. For example, first-place counts of 1, 0 and 2 give a
                            ' first field of 3.
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(0)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(1)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(2)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(5)).ToString)

                            ' The label is rewritten for every runner read, but strWhere is fixed
                            ' for the call, so each write sets the same text.
                            Me.MdtHedChakudosu.Rows(9)("CHAKUHED") = "芝"
                            'ダートの場合
                        Case "2"
                            ' Dirt races build row 9 from ChakuKaisuBa(3) to (5) in the same
                            ' layout.
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(0)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(1)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(2)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(5)).ToString)

                            Me.MdtHedChakudosu.Rows(9)("CHAKUHED") = "ダート"
                            '障害の場合
                        Case "3"
                            ' Obstacle races use only ChakuKaisuBa(6): three separate fields plus
                            ' the sum of positions 3–5.
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(6).Chakukaisu(0)).ToString) & "," & Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(6).Chakukaisu(1)).ToString & "," & Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(6).Chakukaisu(2)).ToString & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(6).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(6).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(6).Chakukaisu(5)).ToString)

                            Me.MdtHedChakudosu.Rows(9)("CHAKUHED") = "障害"
                    End Select

                    ' Row 9 holds the race's own surface totals.
                    Me.MdtChakudosu.Rows(9)("Uma" & intChoCnt.ToString) = sChakuDosu

                    Select Case strWhere
                        '芝の場合
                        Case "1"
                            ' Row 10 shows the opposite surface: a turf race gets the
                            ' ChakuKaisuBa(3)–(5) totals under a dirt label.
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(0)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(1)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(2)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(5)).ToString)

                            Me.MdtHedChakudosu.Rows(10)("CHAKUHED") = "ダート"
                            'ダートの場合
                        Case "2"
                            ' A dirt race gets the ChakuKaisuBa(0)–(2) totals under a turf label.
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(0)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(1)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(2)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(5)).ToString)
                            Me.MdtHedChakudosu.Rows(10)("CHAKUHED") = "芝"
                            '障害の場合
                        Case "3"
                            ' An obstacle race totals ChakuKaisuBa(0) to (5) for each position.
                            ' The last field therefore sums 18 values (six entries times positions
                            ' 3–5).
                            sChakuDosu = CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(0)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(0)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(1)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(1)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(2)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(2)).ToString) & "," & CStr(Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(3)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(4)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(0).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(1).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(2).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(3).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(4).Chakukaisu(5)) + Cmn.GfnCInt(udtChakudo.UmaChaku.ChakuKaisuBa(5).Chakukaisu(5)).ToString)

                            Me.MdtHedChakudosu.Rows(10)("CHAKUHED") = "障害以外"
                    End Select

                    ' The next statement fills row 11 with the four Kyakusitu values, joined by
                    ' commas and each passed through Cmn.GfnCInt.
                    Me.MdtChakudosu.Rows(10)("Uma" & intChoCnt.ToString) = sChakuDosu

                    '脚質
                    Me.MdtChakudosu.Rows(11)("Uma" & intChoCnt.ToString) = Cmn.GfnCInt(udtChakudo.UmaChaku.Kyakusitu(0)).ToString & "," & Cmn.GfnCInt(udtChakudo.UmaChaku.Kyakusitu(1)).ToString & "," & Cmn.GfnCInt(udtChakudo.UmaChaku.Kyakusitu(2)).ToString & "," & Cmn.GfnCInt(udtChakudo.UmaChaku.Kyakusitu(3)).ToString

                Else
                    ' On a non-zero result, GfnSetRetryFlag receives the code and the form, and
                    ' RetryFlag is checked right after. If it is set, the method stops with False,
                    ' and Finally still disposes the database object. Otherwise this runner's
                    ' column keeps no cell values and the loop moves on.
                    mdlUmaCmn.GfnSetRetryFlag(Me, retDataSelect)
                    If RetryFlag Then
                        Return False
                    End If
                End If
                ' Counts every column processed, in both loops.
                intCnt = intCnt + 1
                ' Advanced whether or not the read succeeded, so column "UmaN" always belongs to
                ' detail row N-1.
                intChoCnt = intChoCnt + 1
            Next
            ' Continues from where the runner loop stopped. With 12 runners intChoCnt is 13, so
            ' Uma13 to Uma18 are added. With 18 or more runners the start is past 18 and the loop
            ' does not run. Each padded column is also moved to the front, which keeps the
            ' descending order.
            For intChoCnt = intChoCnt To 18
                Me.MdtChakudosu.Columns.Add("Uma" & intChoCnt.ToString)
                Me.MdtChakudosu.Columns("Uma" & intChoCnt.ToString).SetOrdinal(0)
                ' Every one of the 12 rows gets an empty string, so padded columns hold "" rather
                ' than no value.
                Me.MdtChakudosu.Rows(0)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(1)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(2)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(3)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(4)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(5)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(6)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(7)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(8)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(9)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(10)("Uma" & intChoCnt.ToString) = ""
                Me.MdtChakudosu.Rows(11)("Uma" & intChoCnt.ToString) = ""
                intCnt = intCnt + 1
            Next


            ' Reached only after every runner column and every padding column has been built.
            Return True

        Catch exp As Exception
            ' The full exception text is passed to GsbError and then rethrown, so the caller still
            ' sees the failure; Finally runs either way.
            mdlMain.GsbError(exp.ToString)
            Throw exp
        Finally
            ' Runs on every exit path: normal return, the RetryFlag return and a rethrown
            ' exception.
            dbJvn.Dispose()
        End Try

    End Function

End Class
