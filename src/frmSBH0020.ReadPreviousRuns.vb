' Fills four form-level DataTables that back a previous-runs grid: a five-row header of vertical
' labels, display text for each past race, a pipe-delimited race key for each cell, and a
' grade/finish string for each cell. fnGetDataZenso walks MMainDtlData one horse at a time. For
' each horse it reads SE records starting from a key built from that horse's KettoNum and the
' MYear/MMonthDay date. For each accepted record it fetches the matching RA race row to complete
' the cell. Each horse gets a column named "Uma" plus a running number in all three data tables,
' and the tables are then padded up to Uma18.
Option Strict Off
Option Explicit On

Imports UmaJVData
Imports UmaJVData.JVData_CodeInf
Imports AMSBase

Partial Public Class frmSBH0020
    Inherits frmUmaBase

#Region "フィールド"

#End Region

#Region "関数"
    'データソース設定
    Private Function fnGetDataZenso() As Boolean

        ' Stays False unless the whole build finishes; it is also set False explicitly when a read
        ' error raises RetryFlag.
        Dim lbRet As Boolean
        Dim uADB As New AMSDatabase.AMSDatabase(clsJvnDb)    '競走馬マスタ取得用
        ' Holds the SE read cursor. The KeyRead at each horse's start positions it, and every
        ' later ReadNext continues from there, so no other table may be read through it inside the
        ' loop.
        Dim zADB As New AMSDatabase.AMSDatabase(clsJvnDb)    '競走馬マスタ取得用
        ' A separate object for RA lookups, so the exact-key race read does not move the SE cursor
        ' held by zADB.
        Dim rADB As New AMSDatabase.AMSDatabase(clsJvnDb)    'レースマスタ取得用
        Dim llCnt As Integer

        Dim llRowCnt As Integer
        Dim llColCnt As Integer
        Dim llSchRetCode As Integer
        ' One-based row of the next past race to fill for the current horse; a value of 1 also
        ' means the horse's column has not been created yet.
        Dim llRowzIndex As Integer

        Dim utSE As New JVLink_Stluct.JV_SE_RACE_UMA
        Dim utSEKey As New JVData_IndexInf.JV_SE_RACE_UMA_INDEX_1
        Dim utRA As New JVLink_Stluct.JV_RA_RACE
        Dim utRAKey As New JVData_IndexInf.JV_RA_RACE_INDEX_0
        ' Raw record buffer that GfnDataSelect fills and SetData parses.
        Dim dbSE As String       '馬毎レース情報ワーク
        dbSE = ""

        Dim dbRA As String        'レース詳細ワーク
        dbRA = ""

        Dim lsBamei As String
        Dim lsShubetsu As String
        Dim lsGradeCD As String
        Dim lsBaba As String

        Dim lsTosu As String
        Dim llDataRowCnt As Integer

        ' Number of the next horse column; it starts at 1 and rises once per MMainDtlData row, so
        ' the first horse writes to Uma1.
        llColCnt = 1
        llRowCnt = 0
        llRowzIndex = 1
        lsGradeCD = ""
        lsShubetsu = ""
        lsBaba = ""
        lsTosu = ""
        lsBamei = ""
        llDataRowCnt = 0

        Try

            'データのソース設定
            MdtHedZenso.Rows.Clear()

            ' Only the first header column is removed here, before ZENSOHED is added again below.
            If MdtHedZenso.Columns.Count > 0 Then
                MdtHedZenso.Columns.RemoveAt(0)
            End If

            MdtZenso.Rows.Clear()

            If MdtZenso.Columns.Count > 0 Then
                ' The For bound is evaluated once, and RemoveAt(0) on each pass takes the current
                ' first column, so every column is removed.
                For llCnt = 0 To MdtZenso.Columns.Count - 1
                    MdtZenso.Columns.RemoveAt(0)
                Next
            End If

            MdtZensoRaceKey.Rows.Clear()
            If MdtZensoRaceKey.Columns.Count > 0 Then
                For llCnt = 0 To MdtZensoRaceKey.Columns.Count - 1
                    MdtZensoRaceKey.Columns.RemoveAt(0)
                Next
            End If

            MdtGradeColor.Rows.Clear()
            If MdtGradeColor.Columns.Count > 0 Then
                For llCnt = 0 To MdtGradeColor.Columns.Count - 1
                    MdtGradeColor.Columns.RemoveAt(0)
                Next
            End If

            MdtHedZenso.Columns.Add("ZENSOHED")

            ' Five rows per table, one per past race; row 0 receives the first accepted record.
            For llCnt = 0 To 4
                MdtHedZenso.Rows.Add()
                MdtZenso.Rows.Add()
                MdtZensoRaceKey.Rows.Add()
                MdtGradeColor.Rows.Add()
            Next

            ' Each label is split with NewLine so its characters stack vertically in the narrow
            ' header cell.
            MdtHedZenso.Rows(0)("ZENSOHED") = "前" + System.Environment.NewLine + "走"
            MdtHedZenso.Rows(1)("ZENSOHED") = "前" + System.Environment.NewLine + "々" + System.Environment.NewLine + "走"
            MdtHedZenso.Rows(2)("ZENSOHED") = "３" + System.Environment.NewLine + "走" + System.Environment.NewLine + "前"
            MdtHedZenso.Rows(3)("ZENSOHED") = "４" + System.Environment.NewLine + "走" + System.Environment.NewLine + "前"
            MdtHedZenso.Rows(4)("ZENSOHED") = "５" + System.Environment.NewLine + "走" + System.Environment.NewLine + "前"

            'データ読込み
            Dim lsOldMonthDay As String
            Dim lsOldJyoCD As String
            Dim lsOldRaceNum As String

            ' Remembered key of the last accepted race, used to skip a repeated record for the
            ' same race.
            lsOldMonthDay = ""
            lsOldJyoCD = ""
            lsOldRaceNum = ""

            With MMainDtlData
                For llCnt = 0 To .Rows.Count - 1

                    ' The key starts at this horse's KettoNum and the target date, and the read
                    ' below positions against it with the Ge comparison.
                    With utSEKey
                        .Initialize()
                        .KettoNum = MMainDtlData.Rows(llCnt).Item("KettoNum")
                        .Year = MYear
                        .MonthDay = MMonthDay
                        .SetIndex()
                    End With

                    llSchRetCode = GfnDataSelect(zADB, "JV_SE_RACE_UMA", 1, utSEKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Ge, AmsDb.AmsDb.READMODE.KeyRead, dbSE)

                    ' Reset for each horse so that its column is created on its first accepted
                    ' record and duplicate detection starts fresh.
                    llRowzIndex = 1

                    lsOldMonthDay = ""
                    lsOldJyoCD = ""
                    lsOldRaceNum = ""

                    'レースデータ
                    Do
                        '読込み結果チェック
                        If llSchRetCode <> 0 Then
                            ' Running out of keys ends this horse's reads. If nothing was written
                            ' yet, the empty column is still created so the column numbering stays
                            ' in step with the horses.
                            If llSchRetCode = AmsDb.AmsDb.DB_KEY_NOTHING Then
                                If llRowzIndex = 1 Then
                                    MdtZenso.Columns.Add("Uma" + llColCnt.ToString)
                                    MdtZenso.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                                    MdtZensoRaceKey.Columns.Add("Uma" + llColCnt.ToString)
                                    MdtZensoRaceKey.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                                    MdtGradeColor.Columns.Add("Uma" + llColCnt.ToString)
                                    MdtGradeColor.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                                End If

                                Exit Do
                            End If

                            ' For any other error code, GfnSetRetryFlag decides whether RetryFlag
                            ' is raised. If it is, the whole build stops with False; otherwise
                            ' only this horse's reading stops.
                            GfnSetRetryFlag(Me, llSchRetCode)
                            If RetryFlag Then
                                lbRet = False
                                Return lbRet
                            End If

                            Exit Do
                        End If

                        'utSEに変換
                        With utSE
                            .Initialize()
                            'セット
                            .SetData(dbSE)
                        End With

                        '馬番、日付チェック
                        If utSE.KettoNum <> MMainDtlData.Rows(llCnt).Item("KettoNum") OrElse MMainDtlData.Rows(llCnt).Item("KettoNum") = "0000000000" Then
                            ' Reaching another horse's record means this horse's records are
                            ' exhausted, and a KettoNum of all zeros is treated as having no
                            ' history. In either case the column is created if it is still
                            ' missing.
                            If llRowzIndex = 1 Then
                                MdtZenso.Columns.Add("Uma" + llColCnt.ToString)
                                MdtZenso.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                                MdtZensoRaceKey.Columns.Add("Uma" + llColCnt.ToString)
                                MdtZensoRaceKey.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                                MdtGradeColor.Columns.Add("Uma" + llColCnt.ToString)
                                MdtGradeColor.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                            End If

                            Exit Do
                        End If

                        ' At most five past races are written per horse.
                        If llRowzIndex > 5 Then
                            Exit Do
                        End If

                        ' A record dated the target day itself (MYear/MMonthDay) is skipped with
                        ' ReadNext.
                        If utSE.id.Year = MYear AndAlso utSE.id.MonthDay = MMonthDay Then
                            llSchRetCode = GfnDataSelect(zADB, "JV_SE_RACE_UMA", 1, utSEKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Ge, AmsDb.AmsDb.READMODE.ReadNext, dbSE)
                            Continue Do
                        End If

                        ' A second record with the same month-day, venue and race number as the
                        ' last accepted one is skipped, so one race fills only one row.
                        If lsOldMonthDay = utSE.id.MonthDay AndAlso lsOldJyoCD = utSE.id.JyoCD AndAlso lsOldRaceNum = utSE.id.RaceNum Then
                            llSchRetCode = GfnDataSelect(zADB, "JV_SE_RACE_UMA", 1, utSEKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Ge, AmsDb.AmsDb.READMODE.ReadNext, dbSE)
                            Continue Do
                        End If

                        'レース情報読み込み
                        If {"7", "A", "B"}.Contains(utSE.head.DataKubun) = False Then
                            ' Only records whose DataKubun is 7, A or B are shown; others are
                            ' skipped without updating the remembered race key.
                            llSchRetCode = GfnDataSelect(zADB, "JV_SE_RACE_UMA", 1, utSEKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Ge, AmsDb.AmsDb.READMODE.ReadNext, dbSE)
                            Continue Do
                        End If

                        ' The remembered key is updated before the RA lookup, so a race whose RA
                        ' read fails still counts as accepted.
                        lsOldMonthDay = utSE.id.MonthDay
                        lsOldJyoCD = utSE.id.JyoCD
                        lsOldRaceNum = utSE.id.RaceNum

                        ' The RA key copies all six race-identifying fields from the SE record for
                        ' an exact-match read.
                        With utRAKey
                            .Initialize()
                            .Year = utSE.id.Year
                            .MonthDay = utSE.id.MonthDay
                            .JyoCD = utSE.id.JyoCD
                            .Kaiji = utSE.id.Kaiji
                            .Nichiji = utSE.id.Nichiji
                            .RaceNum = utSE.id.RaceNum
                            .SetIndex()
                        End With

                        'RA情報読み込み
                        llSchRetCode = GfnDataSelect(rADB, "JV_RA_RACE", 0, utRAKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Equal, AmsDb.AmsDb.READMODE.Read, dbRA)

                        'utRAに変換
                        If llSchRetCode = 0 Then

                            With utRA
                                .Initialize()
                                'セット
                                .SetData(dbRA)
                            End With

                            lsGradeCD = ""

                            ' Only these grade codes go through GfnChkJapanGrade; any other code
                            ' leaves the grade label blank.
                            If {"A", "B", "C", "D", "F", "G", "H", "L"}.Contains(utRA.GradeCD) = True Then
                                lsGradeCD = GfnChkJapanGrade(utRA.id.Year, utRA.RaceInfo.TokuNum, utRA.GradeCD, utRA.RaceInfo.Hondai)
                            End If

                            'gudコントロールにデータセット
                            lsShubetsu = GfnGetRyaku3Name_Track(utRA.TrackCD).Substring(0, 1)
                            ' Course text is the first character of the track's short name
                            ' followed by the distance; for example, a first character X and Kyori
                            ' "1600" give "X1600".
                            lsShubetsu = lsShubetsu + utRA.Kyori
                            ' When fnChkTrack returns "2", the dirt going code is used; any other
                            ' result uses the turf code.
                            lsBaba = GfnGetName_Baba(IIf(fnChkTrack(utRA.TrackCD.Trim) = "2", utRA.TenkoBaba.DirtBabaCD, utRA.TenkoBaba.SibaBabaCD))
                            lsTosu = utRA.SyussoTosu
                            lsBamei = utRA.RaceInfo.Ryakusyo3

                            ' When the short race name is blank, the race-condition name from
                            ' JyokenCD(4) is used instead, with "円以下" removed.
                            If lsBamei.Trim = "" Then
                                lsBamei = JVData_CodeInf.GfnGetName_KyosoJoken(utRA.JyokenInfo.JyokenCD(4), utRAKey.Year + utRAKey.MonthDay).Replace("円以下", "")
                            End If

                        Else

                            ' A failed RA read goes through the same retry check. Without a retry,
                            ' the cell is still written, but utRA is cleared and all race fields
                            ' are blank, so Hondai and the grade come out empty.
                            GfnSetRetryFlag(Me, llSchRetCode)
                            If RetryFlag Then
                                lbRet = False
                                Return lbRet
                            End If

                            utRA.Initialize()
                            lsGradeCD = ""
                            lsShubetsu = ""
                            lsBaba = ""
                            lsTosu = ""
                            lsBamei = ""

                        End If

                        ' The column is created on the first accepted record and moved to ordinal
                        ' 0. Later horses therefore sit to the left of earlier ones, and the
                        ' finished tables run from Uma18 down to Uma1.
                        If llRowzIndex = 1 Then
                            MdtZenso.Columns.Add("Uma" + llColCnt.ToString)
                            MdtZenso.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                            MdtZensoRaceKey.Columns.Add("Uma" + llColCnt.ToString)
                            MdtZensoRaceKey.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                            MdtGradeColor.Columns.Add("Uma" + llColCnt.ToString)
                            MdtGradeColor.Columns("Uma" + llColCnt.ToString()).SetOrdinal(0)
                        End If

                        ' The race key cell holds nine pipe-separated fields: year, month-day,
                        ' venue, Kaiji, Nichiji, race number, DataKubun, Hondai and the grade
                        ' label.
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) = utSE.id.Year
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + utSE.id.MonthDay
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + utSE.id.JyoCD
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + utSE.id.Kaiji
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + utSE.id.Nichiji
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + utSE.id.RaceNum
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + utSE.head.DataKubun
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + utRA.RaceInfo.Hondai
                        MdtZensoRaceKey.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += "|" + lsGradeCD

                        ' Grade code and finish position joined by a slash; for example, GradeCD
                        ' "A" and KakuteiJyuni "01" give "A/1".
                        MdtGradeColor.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) = utRA.GradeCD + "/" & Cmn.GfnCDec(utSE.KakuteiJyuni)

                        ' The date is shown without leading zeros, so MonthDay "0305" gives "3.5",
                        ' followed by the venue name.
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) = Cmn.GfnCInt(utSE.id.MonthDay.Substring(0, 2)).ToString + "." + Cmn.GfnCInt(utSE.id.MonthDay.Substring(2, 2)).ToString
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(utSE.id.JyoCD)
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += System.Environment.NewLine
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += lsBamei
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += " " + lsGradeCD
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += System.Environment.NewLine
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += lsShubetsu
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += System.Environment.NewLine
                        ' Going text, followed by the field size only when SyussoTosu converts to
                        ' a nonzero number; for example, "16" adds " 16頭".
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += lsBaba & IIf(Cmn.GfnCDec(lsTosu) = 0, "", " " + Cmn.GfnCDec(lsTosu).ToString + "頭")
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += System.Environment.NewLine
                        ' A zero finish position shows the short abnormality name instead.
                        ' Otherwise the position is padded to two characters and marked 降 when
                        ' IJyoCD is "7", and 着 in every other case.
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += IIf(Cmn.GfnCDec(utSE.KakuteiJyuni) = 0, JVData_CodeInf.GfnGetRyaku2Name_IJyo(utSE.IJyoCD), Cmn.GfnCDec(utSE.KakuteiJyuni).ToString.PadLeft(2) & IIf(utSE.IJyoCD = "7", "降", "着") & " ")
                        ' Popularity is padded to two characters and shown only when it is
                        ' nonzero.
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += IIf(Cmn.GfnCDec(utSE.Ninki) = 0, "", Cmn.GfnCDec(utSE.Ninki).ToString.PadLeft(2) + "人")
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += System.Environment.NewLine
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += utSE.KisyuRyakusyo.Trim
                        MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += System.Environment.NewLine

                        ' A Time of "0000" is treated as no recorded time and omitted.
                        If utSE.Time <> "0000" Then
                            MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += utSE.Time + " "
                        End If

                        ' The last-three-furlong time is formatted from three digits, so "345"
                        ' gives "34.5". It is skipped when the value is "000" or the finish
                        ' position is "00".
                        If utSE.HaronTimeL3 <> "000" AndAlso utSE.KakuteiJyuni <> "00" Then
                            '上り
                            MdtZenso.Rows(llRowzIndex - 1).Item("Uma" + llColCnt.ToString) += Cmn.GfnCInt(utSE.HaronTimeL3.Substring(0, 2)).ToString + "." + Cmn.GfnCInt(utSE.HaronTimeL3.Substring(2, 1)).ToString
                        End If

                        ' The row advances only after a record has been written; the next SE
                        ' record is then read on the same cursor.
                        llRowzIndex += 1

                        llSchRetCode = GfnDataSelect(zADB, "JV_SE_RACE_UMA", 1, utSEKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Ge, AmsDb.AmsDb.READMODE.ReadNext, dbSE)

                    Loop

                    ' Incremented for every horse, including horses with no races written.
                    llColCnt += 1
                    llRowCnt += 1

                Next
            End With

            ' Pads the tables up to Uma18, filling all five rows of each added column with empty
            ' strings. After 17 horses only Uma18 is added; with 18 or more horses nothing is
            ' added.
            For llCnt = llColCnt To 18
                MdtZenso.Columns.Add("Uma" + llCnt.ToString)
                MdtZenso.Columns("Uma" + llCnt.ToString()).SetOrdinal(0)
                MdtZensoRaceKey.Columns.Add("Uma" + llCnt.ToString)
                MdtZensoRaceKey.Columns("Uma" + llCnt.ToString()).SetOrdinal(0)
                MdtGradeColor.Columns.Add("Uma" + llCnt.ToString)
                MdtGradeColor.Columns("Uma" + llCnt.ToString()).SetOrdinal(0)

                'データソース設定
                MdtZensoRaceKey.Rows(0).Item("Uma" + llCnt.ToString) = ""
                MdtZensoRaceKey.Rows(1).Item("Uma" + llCnt.ToString) = ""
                MdtZensoRaceKey.Rows(2).Item("Uma" + llCnt.ToString) = ""
                MdtZensoRaceKey.Rows(3).Item("Uma" + llCnt.ToString) = ""
                MdtZensoRaceKey.Rows(4).Item("Uma" + llCnt.ToString) = ""

                MdtGradeColor.Rows(0).Item("Uma" + llCnt.ToString) = ""
                MdtGradeColor.Rows(1).Item("Uma" + llCnt.ToString) = ""
                MdtGradeColor.Rows(2).Item("Uma" + llCnt.ToString) = ""
                MdtGradeColor.Rows(3).Item("Uma" + llCnt.ToString) = ""
                MdtGradeColor.Rows(4).Item("Uma" + llCnt.ToString) = ""

                MdtZenso.Rows(0).Item("Uma" + llCnt.ToString) = ""
                MdtZenso.Rows(1).Item("Uma" + llCnt.ToString) = ""
                MdtZenso.Rows(2).Item("Uma" + llCnt.ToString) = ""
                MdtZenso.Rows(3).Item("Uma" + llCnt.ToString) = ""
                MdtZenso.Rows(4).Item("Uma" + llCnt.ToString) = ""
                llRowCnt += 1
            Next

            lbRet = True

        Catch ex As Exception
            ' Logs the full exception text and then rethrows it to the caller.
            GsbError(ex.ToString)
            Throw ex
        Finally
            ' The database objects are released on every exit path, including the early RetryFlag
            ' returns.
            rADB.Dispose()
            uADB.Dispose()
            zADB.Dispose()
        End Try

        Return lbRet

    End Function

#End Region

End Class
