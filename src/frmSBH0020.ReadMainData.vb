' Loads everything the race detail screen shows for one race into two tables: MMainRaceData, which
' holds a single race row, and MMainDtlData, which holds the runner rows. The race key fields
' MYear, MMonthDay, MJyoCD, MKaiji, MNichiji and MRaceNum drive every lookup through
' mdlUmaCmn.GfnDataSelect. The race record is read first, then course, post-time and weather
' notices patch it. Each runner record is then enriched with pedigree, career, jockey-change,
' jockey, trainer and AV data, after which the rows are sorted, filtered to the newest data
' version, de-duplicated by pedigree number and given body weights. A failed lookup goes through
' GfnSetRetryFlag, a set RetryFlag ends the load with False, and fnChkData decides the final
' result.
Imports UmaJVData
Imports AMSBase

Partial Public Class frmSBH0020
    Inherits frmUmaBase

#Region "メソッド"

    ''' <summary>データグリッド表示データ部分取得処理</summary>
    ''' <returns>処理結果 True:正常、False:失敗</returns>
    Private Function fnGetMainData() As Boolean


        ' Each table gets its own handle, and the runner loop keeps issuing follow-on reads of
        ' JV_SE_RACE_UMA on AMSDb_RACEDtl while other tables are queried in between. Every handle
        ' is released in the Finally block, so each early Return below still closes them all.
        Dim AMSDb_UMA As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_RACEDtl As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_RACE As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_KISYU As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_CHOKYO As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_CHAKU As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_JCINFO As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_WEATHER As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_TCINFO As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_BATAIJYU As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)
        Dim AMSDb_AVINFO As New AMSDatabase.AMSDatabase(mdlUmaCmn.clsJvnDb)


        Dim Index As Integer
        Dim stcRA As JVLink_Stluct.JV_RA_RACE
        Dim stcRAIndex As JVData_IndexInf.JV_RA_RACE_INDEX_0
        Dim strRA As String = ""
        Dim stcSE As JVLink_Stluct.JV_SE_RACE_UMA
        Dim stcSEIndex As JVData_IndexInf.JV_SE_RACE_UMA_INDEX_0
        Dim strSE As String = ""
        Dim stcUM As JVLink_Stluct.JV_UM_UMA
        Dim stcUMIndex As JVData_IndexInf.JV_UM_UMA_INDEX_0
        Dim strUM As String = ""
        Dim strKS As String = ""
        Dim stcKSIndex As JVData_IndexInf.JV_KS_KISYU_INDEX_0
        Dim stcKS As JVLink_Stluct.JV_KS_KISYU
        Dim strCH As String = ""
        Dim stcCH As JVLink_Stluct.JV_CH_CHOKYOSI
        Dim stcCHIndex As JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_0
        Dim strCK As String = ""
        Dim stcCK As JVLink_Stluct.JV_CK_CHAKU
        Dim stcCKIndex As JVData_IndexInf.JV_CK_CHAKU_INDEX_0
        Dim strJC As String = ""
        Dim stcJC As JVLink_Stluct.JV_JC_INFO
        Dim stcJCIndex As JVData_IndexInf.JV_JC_INFO_INDEX_0
        Dim strCC As String = ""
        Dim stcCC As JVLink_Stluct.JV_CC_INFO
        Dim stcCCIndex As JVData_IndexInf.JV_CC_INFO_INDEX_0
        Dim strWE As String = ""
        Dim stcWE As JVLink_Stluct.JV_WE_WEATHER
        Dim stcWEIndex As JVData_IndexInf.JV_WE_WEATHER_INDEX_0
        Dim strTC As String = ""
        Dim stcTC As JVLink_Stluct.JV_TC_INFO
        Dim stcTCIndex As JVData_IndexInf.JV_TC_INFO_INDEX_0
        Dim stcWF As JVLink_Stluct.JV_WF_INFO
        Dim strWH As String = ""
        Dim stcWH As JVLink_Stluct.JV_WH_BATAIJYU
        Dim stcWHIndex As JVData_IndexInf.JV_WH_BATAIJYU_INDEX_0
        Dim stcAV As JVLink_Stluct.JV_AV_INFO
        Dim stcAVIndex As JVData_IndexInf.JV_AV_INFO_INDEX_0
        Dim strAV As String = ""

        ' ChkData is rebuilt from MMainDtlData for each sort and filter pass near the end, and
        ' each pass replaces MMainDtlData with the view's result.
        Dim ChkData As DataView

        ' i and j are reused: i for laps, the runner count and the later row loops, and j for the
        ' jockey-change row scan.
        Dim i, j As Integer
        Dim ret As Integer
        ' During the de-duplication pass, strPrevKSCode holds the pedigree number of the row after
        ' the current one. intKyakushitsuMax and strID1 carry the running-style maximum and its
        ' index. bolValue records whether a jockey-change notice was applied to the current
        ' runner.
        Dim strPrevKSCode As String = ""
        Dim intKyakushitsuMax As Integer = 0
        Dim strID1 As String = ""
        Dim strID2 As String = ""
        Dim bolValue As Boolean = False
        Dim TenkoID As String

        ' The result defaults to False, so every Exit Function, and every path that skips the
        ' final assignment, reports failure.
        fnGetMainData = False

        Try
            '出走リスト一覧のデータテーブルを生成
            CreateMainData()

            'レースマスタ情報を取得
            stcRAIndex.Initialize()
            ' Every index built in this method uses the same race key, with meeting, day and race
            ' number left-padded to two characters. For example, MKaiji "3" becomes "03", the same
            ' form the weather and jockey loops compare record ids against.
            stcRAIndex.Year = MYear
            stcRAIndex.MonthDay = MMonthDay
            stcRAIndex.JyoCD = MJyoCD
            stcRAIndex.Kaiji = MKaiji.PadLeft(2, "0")
            stcRAIndex.Nichiji = MNichiji.PadLeft(2, "0")
            stcRAIndex.RaceNum = MRaceNum.PadLeft(2, "0")
            stcRAIndex.SetIndex()
            Index = 0
            ' Only a return value of 0 counts as a hit. Any other code goes to GfnSetRetryFlag.
            ret = mdlUmaCmn.GfnDataSelect(AMSDb_RACE, "JV_RA_RACE", 0, stcRAIndex.stcIndexInfo, 2, Index, strRA)

            If ret = 0 Then
                stcRA.Initialize()
                ' SetData fills the race structure from the record text returned in strRA.
                stcRA.SetData(strRA)
                'レース情報取得結果されたデータセット
                'レースIF
                MMainRaceData.Rows.Add()

                ' Rows(0) is the row just added, which relies on CreateMainData leaving the race
                ' table empty. MakeDate is the plain concatenation of the three date parts.
                MMainRaceData.Rows(0).Item("DataKubun") = stcRA.head.DataKubun
                MMainRaceData.Rows(0).Item("MakeDate") = stcRA.head.MakeDate.Year &
                                                         stcRA.head.MakeDate.Month &
                                                         stcRA.head.MakeDate.Day
                MMainRaceData.Rows(0).Item("Year") = stcRA.id.Year
                MMainRaceData.Rows(0).Item("MonthDay") = stcRA.id.MonthDay
                MMainRaceData.Rows(0).Item("JyoCD") = stcRA.id.JyoCD                                            ''場
                ' Zero-valued meeting, day, race number and weekday codes are stored as empty
                ' text, so the grid shows a blank instead of zeros.
                MMainRaceData.Rows(0).Item("Kaiji") = IIf(stcRA.id.Kaiji = "00", "", stcRA.id.Kaiji)                                          ''回次
                MMainRaceData.Rows(0).Item("Nichiji") = IIf(stcRA.id.Nichiji = "00", "", stcRA.id.Nichiji)                                        ''目次
                MMainRaceData.Rows(0).Item("RaceNum") = IIf(stcRA.id.RaceNum = "0", "", stcRA.id.RaceNum)                                        ''レース番号
                MMainRaceData.Rows(0).Item("YoubiCD") = IIf(stcRA.RaceInfo.YoubiCD = "0", "", stcRA.RaceInfo.YoubiCD)                                      ''曜日
                MMainRaceData.Rows(0).Item("TokuNum") = stcRA.RaceInfo.TokuNum                                      ''通算
                ' The title, subtitle and bracket texts are trimmed, while the codes around them
                ' are kept as read.
                MMainRaceData.Rows(0).Item("Hondai") = stcRA.RaceInfo.Hondai.Trim                              ''本題
                MMainRaceData.Rows(0).Item("Fukudai") = stcRA.RaceInfo.Fukudai.Trim
                MMainRaceData.Rows(0).Item("Kakko") = stcRA.RaceInfo.Kakko.Trim
                MMainRaceData.Rows(0).Item("Nkai") = stcRA.RaceInfo.Nkai
                MMainRaceData.Rows(0).Item("Kubun") = stcRA.RaceInfo.Kubun
                MMainRaceData.Rows(0).Item("Ryakusyo3") = stcRA.RaceInfo.Ryakusyo3
                MMainRaceData.Rows(0).Item("TrackCD") = stcRA.TrackCD                                          ''トラック
                MMainRaceData.Rows(0).Item("Kyori") = stcRA.Kyori                                              ''距離
                MMainRaceData.Rows(0).Item("GradeCD") = stcRA.GradeCD                                           ''グレード
                MMainRaceData.Rows(0).Item("TenkoCD") = stcRA.TenkoBaba.TenkoCD                                    ''天候
                MMainRaceData.Rows(0).Item("SibaBabaCD") = stcRA.TenkoBaba.SibaBabaCD                                 ''芝場
                MMainRaceData.Rows(0).Item("DirtBabaCD") = stcRA.TenkoBaba.DirtBabaCD                                 ''ダート場
                MMainRaceData.Rows(0).Item("HassoTime") = stcRA.HassoTime                                       ''発走時刻
                MMainRaceData.Rows(0).Item("SyubetuCD") = stcRA.JyokenInfo.SyubetuCD
                MMainRaceData.Rows(0).Item("KigoCD") = stcRA.JyokenInfo.KigoCD
                MMainRaceData.Rows(0).Item("JyuryoCD") = stcRA.JyokenInfo.JyuryoCD
                ' The five condition codes go to JyokenCD1 through JyokenCD5 in array order.
                MMainRaceData.Rows(0).Item("JyokenCD1") = stcRA.JyokenInfo.JyokenCD(0)                                ''節種別
                MMainRaceData.Rows(0).Item("JyokenCD2") = stcRA.JyokenInfo.JyokenCD(1)                                ''条件A
                MMainRaceData.Rows(0).Item("JyokenCD3") = stcRA.JyokenInfo.JyokenCD(2)                                ''条件B
                MMainRaceData.Rows(0).Item("JyokenCD4") = stcRA.JyokenInfo.JyokenCD(3)                                ''条件C
                MMainRaceData.Rows(0).Item("JyokenCD5") = stcRA.JyokenInfo.JyokenCD(4)
                MMainRaceData.Rows(0).Item("JyokenName") = stcRA.JyokenName
                ' TorokuTosu is used when SyussoTosu is "00", or when the two differ and
                ' TorokuTosu is not "00". For example, "00" and "18" give "18", "16" and "18" give
                ' "18", and "16" and "00" give "16".
                If stcRA.SyussoTosu = "00" OrElse (stcRA.SyussoTosu <> stcRA.TorokuTosu AndAlso stcRA.TorokuTosu <> "00") Then
                    MMainRaceData.Rows(0).Item("SyussoTosu") = stcRA.TorokuTosu                                   ''出走頭数
                Else
                    MMainRaceData.Rows(0).Item("SyussoTosu") = stcRA.SyussoTosu
                End If
                ' Lap times are joined with hyphens, and a decimal point is inserted after the
                ' second character of each.
                MMainRaceData.Rows(0).Item("LapTime") = ""

                ' At most 25 laps are read, and the first lap that converts to zero ends the list.
                ' For example, LapTime "123", "110", "000" gives "12.3-11.0".
                For i = 0 To 24
                    If Cmn.GfnCDec(stcRA.LapTime(i)) = 0 Then Exit For

                    ' The column being non-empty is what places a hyphen before every lap except
                    ' the first.
                    If MMainRaceData.Rows(0).Item("LapTime") <> "" Then
                        MMainRaceData.Rows(0).Item("LapTime") &= "-"
                    End If
                    MMainRaceData.Rows(0).Item("LapTime") &= stcRA.LapTime(i).Insert(2, ".")

                Next i

                MMainRaceData.Rows(0).Item("HaronTimeL") = ""
                ' The final-furlong summary is filled only when the 4F value is non-zero. For
                ' example, HaronTimeL4 "475" and HaronTimeL3 "352" give "4F 47.5 - 3F 35.2". The S
                ' pair below follows the same rule.
                If Cmn.GfnCDec(stcRA.HaronTimeL4) <> 0 Then
                    MMainRaceData.Rows(0).Item("HaronTimeL") = "4F " & stcRA.HaronTimeL4.Insert(2, ".") & " - 3F " & stcRA.HaronTimeL3.Insert(2, ".")
                End If
                MMainRaceData.Rows(0).Item("HaronTimeS") = ""
                If Cmn.GfnCDec(stcRA.HaronTimeS4) <> 0 Then
                    MMainRaceData.Rows(0).Item("HaronTimeS") = "4F " & stcRA.HaronTimeS4.Insert(2, ".") & " - 3F " & stcRA.HaronTimeS3.Insert(2, ".")
                End If

                ' The four corner slots are copied unchanged, except that the position string is
                ' trimmed.
                MMainRaceData.Rows(0).Item("Corner1") = stcRA.CornerInfo(0).Corner                               ''コーナー１
                MMainRaceData.Rows(0).Item("Syukaisu1") = stcRA.CornerInfo(0).Syukaisu
                MMainRaceData.Rows(0).Item("Jyuni1") = stcRA.CornerInfo(0).Jyuni.Trim
                MMainRaceData.Rows(0).Item("Corner2") = stcRA.CornerInfo(1).Corner                               ''コーナー２
                MMainRaceData.Rows(0).Item("Syukaisu2") = stcRA.CornerInfo(1).Syukaisu
                MMainRaceData.Rows(0).Item("Jyuni2") = stcRA.CornerInfo(1).Jyuni.Trim
                MMainRaceData.Rows(0).Item("Corner3") = stcRA.CornerInfo(2).Corner                               ''コーナー３
                MMainRaceData.Rows(0).Item("Syukaisu3") = stcRA.CornerInfo(2).Syukaisu
                MMainRaceData.Rows(0).Item("Jyuni3") = stcRA.CornerInfo(2).Jyuni.Trim
                MMainRaceData.Rows(0).Item("Corner4") = stcRA.CornerInfo(3).Corner                               ''コーナー４
                MMainRaceData.Rows(0).Item("Syukaisu4") = stcRA.CornerInfo(3).Syukaisu
                MMainRaceData.Rows(0).Item("Jyuni4") = stcRA.CornerInfo(3).Jyuni.Trim

                'WIN5情報
                btnWIN5Joho.Visible = False
                ' The WIN5 button starts hidden and disabled for every race. It is turned on only
                ' when this race matches one of the five WFRaceInfo entries of the day's WF
                ' record.
                btnWIN5Joho.Enabled = False

                ' When the WF lookup returns False, the load aborts only if RetryFlag is set.
                ' Otherwise the race still loads with the button hidden.
                If clsMasterCom.GfnSelectJV_WF_INFO(stcRA.id.Year, stcRA.id.MonthDay, stcWF, Me) Then

                    For k As Integer = 0 To 4 Step 1
                        ' Place, meeting number, day and race number must all match. The first
                        ' matching entry is enough.
                        If stcWF.WFRaceInfo(k).JyoCD = stcRA.id.JyoCD AndAlso
                           stcWF.WFRaceInfo(k).Kaiji = stcRA.id.Kaiji AndAlso
                           stcWF.WFRaceInfo(k).Nichiji = stcRA.id.Nichiji AndAlso
                           stcWF.WFRaceInfo(k).RaceNum = stcRA.id.RaceNum Then
                            btnWIN5Joho.Enabled = True
                            btnWIN5Joho.Visible = True
                            Exit For
                        End If
                    Next

                Else
                    If RetryFlag Then Return False
                End If

            Else
                'Select失敗時のエラーダイアログ表示
                GfnSetRetryFlag(Me, ret)

                ' Without RetryFlag the error is tolerated here, but because no race row was
                ' added, the row-count check below still returns False.
                If RetryFlag Then Return False
            End If

            ' This check guards every later Rows(0) access on the race table.
            If MMainRaceData.Rows.Count = 0 Then
                Return False
            End If

            stcCCIndex.Initialize()
            stcCCIndex.Year = MYear
            stcCCIndex.MonthDay = MMonthDay
            stcCCIndex.JyoCD = MJyoCD
            stcCCIndex.Kaiji = MKaiji.PadLeft(2, "0")
            stcCCIndex.Nichiji = MNichiji.PadLeft(2, "0")
            stcCCIndex.RaceNum = MRaceNum.PadLeft(2, "0")
            stcCCIndex.SetIndex()

            ' The CC record can override distance and track. The same rule applies here and to
            ' post time, weather, going and IJyoCD: the value is overwritten when the race's
            ' DataKubun is "1", "2" or "9", or when the current value converts to zero. Otherwise
            ' the original value stands.
            ret = mdlUmaCmn.GfnDataSelect(AMSDb, "JV_CC_INFO", 0, stcCCIndex.stcIndexInfo, 0, 0, strCC)

            If ret = 0 Then
                stcCC.SetData(strCC)
                ' For example, DataKubun "5" with Kyori "1600" keeps 1600, while DataKubun "5"
                ' with Kyori "0000" takes CCInfoAfter.Kyori.
                If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                    Cmn.GfnCInt(MMainRaceData.Rows(0).Item("Kyori").trim) = 0 Then
                    MMainRaceData.Rows(0).Item("Kyori") = stcCC.CCInfoAfter.Kyori
                End If

                If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                     Cmn.GfnCInt(MMainRaceData.Rows(0).Item("TrackCD").trim) = 0 Then
                    MMainRaceData.Rows(0).Item("TrackCD") = stcCC.CCInfoAfter.TruckCd
                End If


            Else
                'Select失敗時のエラーダイアログ表示
                GfnSetRetryFlag(Me, ret)

                ' A failed CC lookup is not fatal unless RetryFlag is set. In that case the race
                ' row keeps its own values.
                If RetryFlag Then Return False
            End If

            'レース時刻情報
            stcTCIndex.Initialize()
            stcTCIndex.Year = MYear
            stcTCIndex.MonthDay = MMonthDay
            stcTCIndex.JyoCD = MJyoCD
            stcTCIndex.Kaiji = MKaiji.PadLeft(2, "0")
            stcTCIndex.Nichiji = MNichiji.PadLeft(2, "0")
            stcTCIndex.RaceNum = MRaceNum.PadLeft(2, "0")
            stcTCIndex.SetIndex()

            ' Post time from the TC record is rebuilt as hour followed by minute. The result
            ' becomes the cut-off that the weather and jockey-change notices are compared against.
            ret = mdlUmaCmn.GfnDataSelect(AMSDb_TCINFO, "JV_TC_INFO", 0, stcTCIndex.stcIndexInfo, 0, 0, strTC)

            If ret = 0 Then
                stcTC.SetData(strTC)
                If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                     Cmn.GfnCInt(MMainRaceData.Rows(0).Item("HassoTime").trim) = 0 Then
                    ' For example, Ji "15" and Fun "25" give HassoTime "1525".
                    MMainRaceData.Rows(0).Item("HassoTime") = stcTC.TCInfoAfter.Ji & stcTC.TCInfoAfter.Fun
                End If

            Else
                'Select失敗時のエラーダイアログ表示
                GfnSetRetryFlag(Me, ret)

                If RetryFlag Then Return False
            End If

            '天候馬場
            stcWEIndex.Initialize()
            ' Unlike the other indexes, the weather index sets no race number. The loop below
            ' checks ids only down to the meeting day.
            stcWEIndex.Year = MYear
            stcWEIndex.MonthDay = MMonthDay
            stcWEIndex.JyoCD = MJyoCD
            stcWEIndex.Kaiji = MKaiji.PadLeft(2, "0")
            stcWEIndex.Nichiji = MNichiji.PadLeft(2, "0")
            stcWEIndex.SetIndex()

            '天候馬場
            ret = mdlUmaCmn.GfnDataSelect(AMSDb_WEATHER, "JV_WE_WEATHER", 0, stcWEIndex.stcIndexInfo, 2, 0, strWE)

            ' The loop walks weather notices and stops at the first record for a different year,
            ' date, place, meeting or day, at the first notice announced after post time, or on
            ' any non-zero return. Each qualifying notice overwrites the values set by the one
            ' before it.
            Do
                If ret = 0 Then
                    stcWE.SetData(strWE)
                    If stcWE.id.Year <> MYear OrElse
                            stcWE.id.MonthDay <> MMonthDay OrElse
                            stcWE.id.JyoCD <> MJyoCD OrElse
                            stcWE.id.Kaiji <> MKaiji.PadLeft(2, "0") OrElse
                            stcWE.id.Nichiji <> MNichiji.PadLeft(2, "0") Then
                        Exit Do                                                                                     ''対象レース以外なら強制脱出
                    End If

                    ' Announcement time and post time are compared as concatenated strings, which
                    ' orders correctly only while every part has a fixed width. For example, a
                    ' notice at 1030 against post time 1525 on the same date is applied, while one
                    ' at 1540 ends the loop.
                    If stcWE.id.Year &
                        stcWE.HappyoTime.Month &
                        stcWE.HappyoTime.Day &
                        stcWE.HappyoTime.Hour &
                        stcWE.HappyoTime.Minute > MMainRaceData.Rows(0).Item("Year").ToString &
                                                  MMainRaceData.Rows(0).Item("MonthDay").ToString &
                                                  MMainRaceData.Rows(0).Item("HassoTime").ToString() Then
                        Exit Do                                                                                 ''発表時刻が発走時刻より大きい
                    End If


                    ' HenkoID selects what the notice changes: "1" updates the weather and both
                    ' going codes, "2" the weather only, and "3" the turf and dirt going codes
                    ' only. Any other value changes nothing but still continues to the next read.
                    TenkoID = stcWE.HenkoID
                    Select Case TenkoID
                        Case "1"
                            If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                  Cmn.GfnCInt(MMainRaceData.Rows(0).Item("TenkoCD").trim) = 0 Then
                                ' Each of the three codes is tested on its own, so one can be
                                ' replaced while another keeps its race-record value.
                                MMainRaceData.Rows(0).Item("TenkoCD") = stcWE.TenkoBaba.TenkoCD
                            End If

                            If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                              Cmn.GfnCInt(MMainRaceData.Rows(0).Item("SibaBabaCD").trim) = 0 Then
                                MMainRaceData.Rows(0).Item("SibaBabaCD") = stcWE.TenkoBaba.SibaBabaCD
                            End If

                            If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                              Cmn.GfnCInt(MMainRaceData.Rows(0).Item("DirtBabaCD").trim) = 0 Then
                                MMainRaceData.Rows(0).Item("DirtBabaCD") = stcWE.TenkoBaba.DirtBabaCD
                            End If

                        Case "2"

                            If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                                Cmn.GfnCInt(MMainRaceData.Rows(0).Item("TenkoCD").trim) = 0 Then
                                MMainRaceData.Rows(0).Item("TenkoCD") = stcWE.TenkoBaba.TenkoCD
                            End If

                        Case "3"
                            If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                                  Cmn.GfnCInt(MMainRaceData.Rows(0).Item("SibaBabaCD").trim) = 0 Then
                                MMainRaceData.Rows(0).Item("SibaBabaCD") = stcWE.TenkoBaba.SibaBabaCD
                            End If

                            If {"1", "2", "9"}.Contains(MMainRaceData.Rows(0).Item("DataKubun")) OrElse
                              Cmn.GfnCInt(MMainRaceData.Rows(0).Item("DirtBabaCD").trim) = 0 Then
                                MMainRaceData.Rows(0).Item("DirtBabaCD") = stcWE.TenkoBaba.DirtBabaCD
                            End If
                    End Select
                Else
                    'Select失敗時のエラーダイアログ表示
                    GfnSetRetryFlag(Me, ret)

                    If RetryFlag Then Return False
                    ' A non-zero return, including reading past the last record, leaves the loop
                    ' once the RetryFlag check has passed.
                    Exit Do
                End If

                ' The repeated read passes 2 instead of 0 as its sixth argument. The loop depends
                ' on it returning a different record each time, because only an id mismatch, a
                ' later notice or a non-zero return ends the loop.
                ret = mdlUmaCmn.GfnDataSelect(AMSDb_WEATHER, "JV_WE_WEATHER", 0, stcWEIndex.stcIndexInfo, 2, 2, strWE)

            Loop

            '出走馬の情報を読み込んでいく
            stcSEIndex.Initialize()
            stcSEIndex.Year = MYear
            stcSEIndex.MonthDay = MMonthDay
            stcSEIndex.JyoCD = MJyoCD
            stcSEIndex.Kaiji = MKaiji.PadLeft(2, "0")
            stcSEIndex.Nichiji = MNichiji.PadLeft(2, "0")
            stcSEIndex.RaceNum = MRaceNum.PadLeft(2, "0")
            stcSEIndex.SetIndex()

            ' This reads the runner records for the race. The first read passes 0 and each later
            ' read in the loop passes 2.
            ret = mdlUmaCmn.GfnDataSelect(AMSDb_RACEDtl, "JV_SE_RACE_UMA", 0, stcSEIndex.stcIndexInfo, 0, 0, strSE)

            j = 0

            ' If no runner record exists at all there is nothing to show, so the load fails at
            ' once without a dialog.
            If ret = Global.AmsDb.AmsDb.DB_KEY_NOTHING Then
                ''キー取得失敗
                fnGetMainData = False
                Exit Function
            End If

            'Select失敗時のエラーダイアログ表示
            GfnSetRetryFlag(Me, ret)
            ' GfnSetRetryFlag receives the first read's return code even when it is 0, before the
            ' loop starts.
            If RetryFlag Then Return False


            ' Each pass handles one runner record. ret 0 adds a row, DB_KEY_NOTHING ends the list,
            ' and any other code shows an error (unless RetryFlag is set) and fails the load.
            Do
                If ret = 0 OrElse ret = Global.AmsDb.AmsDb.DB_KEY_NOTHING Then

                    If ret = Global.AmsDb.AmsDb.DB_KEY_NOTHING Then
                        Exit Do
                    End If

                    stcSE.Initialize()
                    stcSE.SetData(strSE)

                    ''出走馬テーブルから:「除外時」再度、競争条件を読み直す
                    If stcSE.head.DataKubun = "0" Then

                        ' Records with DataKubun "0" add no row. The next record is read and the
                        ' pass restarts without reaching the lookups below.
                        ret = mdlUmaCmn.GfnDataSelect(AMSDb_RACEDtl, "JV_SE_RACE_UMA", 0, stcSEIndex.stcIndexInfo, 0, 2, strSE)
                        Continue Do

                    Else

                        ' Every field below is written to the last row, the one just added. All
                        ' lookups for this runner must therefore run before the next Rows.Add.
                        MMainDtlData.Rows.Add()

                        ' MakeDate is built by concatenation, and the descending sort on it after
                        ' the loop picks the newest data version.
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("MakeDate") = stcSE.head.MakeDate.Year &
                                                                                          stcSE.head.MakeDate.Month &
                                                                                          stcSE.head.MakeDate.Day

                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("DataKubun") = stcSE.head.DataKubun
                        ' A frame or horse number that converts to zero becomes empty text. Umaban
                        ' is stored as a number for display, while UmabanSort keeps the padded
                        ' text, for example "05". That text sorts correctly and is what the JC, AV
                        ' and WH records are matched against.
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Wakuban") = IIf(Cmn.GfnCDec(stcSE.Wakuban) = 0, "", stcSE.Wakuban.Trim)                      ''枠番
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Umaban") = IIf(Cmn.GfnCDec(stcSE.Umaban) = 0, "", Cmn.GfnCDec(stcSE.Umaban))                     ''馬番
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("UmabanSort") = IIf(Cmn.GfnCDec(stcSE.Umaban) = 0, "", stcSE.Umaban)                    ''馬番
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KettoNum") = stcSE.KettoNum                   ''血統番号
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Bamei") = stcSE.Bamei.Trim               ''馬名
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("SexCD") = stcSE.SexCD                      ''性別
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Barei") = stcSE.Barei                      ''馬齢
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KeiroCD") = stcSE.KeiroCD
                        ' A Futan of "000" is shown blank. Popularity and both finishing positions
                        ' below blank a value of "00" the same way.
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Futan") = IIf(stcSE.Futan = "000", "", stcSE.Futan)                ''斤量
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("BaTaijyu") = stcSE.BaTaijyu                                         ''馬体重
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ZogenFugo") = stcSE.ZogenFugo.Trim                             ''増減符号
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ZogenSa") = stcSE.ZogenSa                                           ''増減差
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuCode") = stcSE.KisyuCode                                      ''騎手コード
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuRyakusyo") = stcSE.KisyuRyakusyo.Trim         ''騎手略称
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChokyosiRyakusyo") = stcSE.ChokyosiRyakusyo.Trim   ''調教師略称
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("TozaiCD") = stcSE.TozaiCD                                          ''東西所属
                        ' Full-width spaces in the owner name become ASCII spaces after trimming.
                        ' Breeder, jockey and trainer names are treated the same way.
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("BanusiName") = stcSE.BanusiName.Trim.Replace("　", " ")  ''馬主名
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Ninki") = IIf(stcSE.Ninki = "00", "", stcSE.Ninki)            ''人気
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("NyusenJyuni") = IIf(stcSE.NyusenJyuni = "00", "", stcSE.NyusenJyuni)    ''入線順位
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KakuteiJyuni") = IIf(stcSE.KakuteiJyuni = "00", "", stcSE.KakuteiJyuni)    ''確定順位
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("DochakuKubun") = stcSE.DochakuKubun                               ''同着区分
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("DochakuTosu") = stcSE.DochakuTosu                                  ''同着頭数
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChakusaCD") = stcSE.ChakusaCD                                     ''着差コード
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChakusaCDP") = stcSE.ChakusaCDP                                    ''着差コードＰ
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChakusaCDPP") = stcSE.ChakusaCDPP                                  ''着差コードPP
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Time") = stcSE.Time                                                ''レースタイム
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("HaronTimeL3") = stcSE.HaronTimeL3                                  ''後3ハロンタイム
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Odds") = stcSE.Odds                                                ''オッズ
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChokyosiCode") = stcSE.ChokyosiCode                               ''調教師コード
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("BanusiCode") = stcSE.BanusiCode                                    ''馬主コード
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Fukusyoku") = stcSE.Fukusyoku                                     ''復勝フラグ
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Blinker") = stcSE.Blinker                                          ''ブリンカー
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("MinaraiCD") = stcSE.MinaraiCD                                      ''騎手見習コード
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KyakusituKubun") = stcSE.KyakusituKubun                            ''脚質区分
                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("IJyoCD") = stcSE.IJyoCD

                        ' stcCK is cleared for each runner because the jockey figures below read
                        ' stcCK.KisyuChaku. When the UM or CK lookup fails, the cleared structure
                        ' gives HonRuikei Is Nothing, so the previous runner's figures are not
                        ' reused.
                        stcCK = Nothing
                        stcUMIndex.Initialize()
                        stcUMIndex.KettoNum = stcSE.KettoNum
                        stcUMIndex.SetIndex()
                        ' The horse master record is keyed only by the pedigree number.
                        ret = mdlUmaCmn.GfnDataSelect(AMSDb_UMA, "JV_UM_UMA", 0, stcUMIndex.stcIndexInfo, 0, 0, strUM)

                        If ret = 0 Then
                            stcUM.Initialize()
                            stcUM.SetData(strUM)

                            ''血統情報
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChichiMei") = Cmn.GfnCStr(stcUM.Ketto3Info(0).Bamei).Trim
                            ' Ketto3Info(0) feeds the sire columns and Ketto3Info(1) the dam
                            ' columns. Each value passes through GfnCStr before trimming.
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("HahaMei") = Cmn.GfnCStr(stcUM.Ketto3Info(1).Bamei).Trim
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChichiHansyokuNum") = Cmn.GfnCStr(stcUM.Ketto3Info(0).HansyokuNum).Trim
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("HahaHansyokuNum") = Cmn.GfnCStr(stcUM.Ketto3Info(1).HansyokuNum).Trim
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("BreederCode") = stcUM.BreederCode                       '生産者コード
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("BreederName") = Cmn.GfnCStr(stcUM.BreederName).Trim.Replace("　", " ")      ''生産者名

                            ''着回数 情報読み込み
                            stcCKIndex.Initialize()
                            ' The career record is keyed by race plus pedigree number. Whether it
                            ' exists decides whether earnings, class record, running style and,
                            ' later, the jockey figures are filled.
                            stcCKIndex.Year = MYear
                            stcCKIndex.MonthDay = MMonthDay
                            stcCKIndex.JyoCD = MJyoCD
                            stcCKIndex.Kaiji = MKaiji.PadLeft(2, "0")
                            stcCKIndex.Nichiji = MNichiji.PadLeft(2, "0")
                            stcCKIndex.RaceNum = MRaceNum.PadLeft(2, "0")
                            stcCKIndex.KettoNum = stcSE.KettoNum
                            stcCKIndex.SetIndex()

                            ret = mdlUmaCmn.GfnDataSelect(AMSDb_CHAKU, "JV_CK_CHAKU", 0, stcCKIndex.stcIndexInfo, 0, 0, strCK)

                            If ret = 0 Then
                                stcCK.SetData(strCK)

                                ''累積獲得賞金
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("RuikeiSyutokuHeichi") = Cmn.GfnCDec(stcCK.UmaChaku.RuikeiSyutokuHeichi) + Cmn.GfnCDec(stcCK.UmaChaku.RuikeiSyutokuSyogai)
                                ' RuikeiSyutokuHeichi, set just above, adds the flat and jump
                                ' figures after numeric conversion, for example 12000 + 3000 =
                                ' 15000. RuikeiHonsyoHeiti adds the four Honsyo and Fuka figures
                                ' for flat and jump the same way.
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("RuikeiHonsyoHeiti") = Cmn.GfnCDec(stcCK.UmaChaku.RuikeiHonsyoHeiti) + Cmn.GfnCDec(stcCK.UmaChaku.RuikeiHonsyoSyogai) + Cmn.GfnCDec(stcCK.UmaChaku.RuikeiFukaHeichi) + Cmn.GfnCDec(stcCK.UmaChaku.RuikeiFukaSyogai)


                                ''クラス実績
                                If Not stcCK.UmaChaku.ChakuSogo.Chakukaisu Is Nothing Then
                                    ' ClassJisseki becomes "a,b,c,d": the first three counts, then
                                    ' the sum of counts 3 to 5. For example, counts 2,1,0,1,3,4
                                    ' give "2,1,0,8". A missing count array leaves the column
                                    ' empty.
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") = ""
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") += Cmn.GfnCDec(stcCK.UmaChaku.ChakuSogo.Chakukaisu(0)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") += Cmn.GfnCDec(stcCK.UmaChaku.ChakuSogo.Chakukaisu(1)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") += Cmn.GfnCDec(stcCK.UmaChaku.ChakuSogo.Chakukaisu(2)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") += (Cmn.GfnCDec(stcCK.UmaChaku.ChakuSogo.Chakukaisu(3)) + Cmn.GfnCDec(stcCK.UmaChaku.ChakuSogo.Chakukaisu(4)) + Cmn.GfnCDec(stcCK.UmaChaku.ChakuSogo.Chakukaisu(5))).ToString

                                Else
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") = ""
                                End If

                                ''脚質 着回数の脚質:内で最も数が多い項目で判断
                                If Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(0)) + Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(1)) + Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(2)) + Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(3)) <> 0 Then
                                    ' Running style is the index with the highest of four counts,
                                    ' converted to a name by GfnGetName1_KyakushitsuKbn. The
                                    ' strict < keeps the earlier index on ties, so counts 3,5,5,1
                                    ' give "2". When all four counts are zero, the column is not
                                    ' written at all.
                                    intKyakushitsuMax = Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(0))
                                    strID1 = "1"
                                    If intKyakushitsuMax < Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(1)) Then
                                        intKyakushitsuMax = Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(1))
                                        strID1 = "2"
                                    End If
                                    If intKyakushitsuMax < Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(2)) Then
                                        intKyakushitsuMax = Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(2))
                                        strID1 = "3"
                                    End If
                                    If intKyakushitsuMax < Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(3)) Then
                                        intKyakushitsuMax = Cmn.GfnCInt(stcCK.UmaChaku.Kyakusitu(3))
                                        strID1 = "4"
                                    End If
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Kyakusitu") = JVData_CodeInf.GfnGetName1_KyakushitsuKbn(strID1)            ''主場最高着回数の脚質:外
                                End If
                            Else

                                ' A missing career record blanks the four derived columns instead
                                ' of failing the load.
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("RuikeiSyutokuHeichi") = ""
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("RuikeiHonsyoHeiti") = ""
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") = ""
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Kyakusitu") = ""

                            End If
                        Else
                            'Select失敗時のエラーダイアログ表示
                            GfnSetRetryFlag(Me, ret)

                            If RetryFlag Then Return False

                            ' A failed horse lookup, when not retrying, blanks the pedigree,
                            ' breeder and career columns. The CK lookup is not attempted in that
                            ' case.
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChichiMei") = ""
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("HahaMei") = ""
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("BreederCode") = ""
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("BreederName") = ""

                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("RuikeiSyutokuHeichi") = ""
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("RuikeiHonsyoHeiti") = ""
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ClassJisseki") = ""
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("Kyakusitu") = ""
                        End If


                        ' Jockey-change notices are checked only for runner rows whose DataKubun
                        ' is outside this list.
                        Select Case MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("DataKubun")
                            Case "3", "4", "5", "6", "7", "A", "B", "0"
                            Case Else

                                stcJCIndex.Initialize()
                                stcJCIndex.Year = MYear                                      ''年
                                stcJCIndex.MonthDay = MMonthDay                                      ''月日
                                stcJCIndex.JyoCD = MJyoCD                                       ''場コード
                                stcJCIndex.Kaiji = MKaiji.PadLeft(2, "0")
                                stcJCIndex.Nichiji = MNichiji.PadLeft(2, "0")
                                stcJCIndex.RaceNum = MRaceNum.PadLeft(2, "0")
                                ' HappyoTime and Umaban are left empty in the index. The loop
                                ' below filters the returned notices by race and horse number
                                ' itself.
                                stcJCIndex.HappyoTime = ""                                     ''発表月日時分
                                stcJCIndex.Umaban = ""
                                stcJCIndex.SetIndex()

                                '騎手変更馬の時間を取得
                                ret = mdlUmaCmn.GfnDataSelect(AMSDb_JCINFO, "JV_JC_INFO", 0, stcJCIndex.stcIndexInfo, 2, 0, strJC)
                                ' bolValue tells the jockey-master step below whether a notice
                                ' changed this runner.
                                bolValue = False

                                ' Notices are read in turn until one belongs to another race or a
                                ' read returns non-zero.
                                Do
                                    If ret = 0 Then
                                        ''騎手情報
                                        stcJC.SetData(strJC)

                                        ' The record's race key is compared as one concatenated
                                        ' string against the padded key used in the index.
                                        If stcJC.id.Year &
                                           stcJC.id.MonthDay &
                                           stcJC.id.JyoCD &
                                           stcJC.id.Kaiji &
                                           stcJC.id.Nichiji &
                                           stcJC.id.RaceNum <> MYear &
                                                               MMonthDay &
                                                               MJyoCD &
                                                               stcJCIndex.Kaiji &
                                                               stcJCIndex.Nichiji &
                                                               stcJCIndex.RaceNum Then
                                            Exit Do
                                        End If

                                        ' A notice for another horse number gets its own follow-on
                                        ' read. Continue Do keeps that notice from being applied
                                        ' to earlier rows and avoids a second read at the loop
                                        ' bottom, which would pass over one more notice.
                                        If stcJC.Umaban <> MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("UmabanSort") Then
                                            ''該当のレース情報以外ならば再検索
                                            ret = mdlUmaCmn.GfnDataSelect(AMSDb_JCINFO, "JV_JC_INFO", 0, stcJCIndex.stcIndexInfo, 2, 2, strJC)

                                            Continue Do
                                        End If

                                        '馬番一致するデータで一覧の最終車番を取得（騎手変更が複数発生する馬のため）
                                        For j = 0 To MMainDtlData.Rows.Count - 1
                                            ' Every row with this horse number is updated, not
                                            ' just the last row, because several SE records with
                                            ' the same number may have been added as rows before
                                            ' the de-duplication below.
                                            If MMainDtlData.Rows(j).Item("UmabanSort") = stcJC.Umaban Then

                                                ' Only notices announced at or before post time
                                                ' apply, using the same string comparison as the
                                                ' weather check. Later notices set nothing, but they
                                                ' do not stop the loop.
                                                If stcJC.id.Year &
                                                   stcJC.HappyoTime.Month &
                                                   stcJC.HappyoTime.Day &
                                                   stcJC.HappyoTime.Hour &
                                                   stcJC.HappyoTime.Minute <= MMainRaceData.Rows(0).Item("Year").ToString &
                                                                              MMainRaceData.Rows(0).Item("MonthDay").ToString &
                                                                              MMainRaceData.Rows(0).Item("HassoTime").ToString() Then

                                                    ' The notice's jockey code, name, weight and
                                                    ' apprentice code replace the row values. That code
                                                    ' is what the jockey-master lookup below then uses.
                                                    If MMainDtlData.Rows(j).Item("KisyuCode") <> stcJC.JCInfoAfter.KisyuCode Then
                                                        ''騎手コード
                                                        MMainDtlData.Rows(j).Item("KisyuCode") = stcJC.JCInfoAfter.KisyuCode
                                                    End If
                                                    MMainDtlData.Rows(j).Item("KisyuName") = stcJC.JCInfoAfter.KisyuName                   ''騎手名
                                                    MMainDtlData.Rows(j).Item("Futan") = stcJC.JCInfoAfter.Futan                          ''負担重量
                                                    MMainDtlData.Rows(j).Item("MinaraiCD") = stcJC.JCInfoAfter.MinaraiCD                    ''見習区分
                                                    ' This flag is set only when a notice was applied.
                                                    ' Below, it decides whether the short jockey name is
                                                    ' refreshed from the master.
                                                    bolValue = True
                                                End If
                                            End If
                                        Next
                                    Else
                                        'Select失敗時のエラーダイアログ表示
                                        GfnSetRetryFlag(Me, ret)

                                        If RetryFlag Then Return False
                                        ' Other failures, including reading past the last notice,
                                        ' end only this runner's notice scan.
                                        Exit Do
                                    End If

                                    ret = mdlUmaCmn.GfnDataSelect(AMSDb_JCINFO, "JV_JC_INFO", 0, stcJCIndex.stcIndexInfo, 2, 2, strJC)

                                Loop

                        End Select

                        ''騎手名
                        stcKSIndex.Initialize()
                        ' The jockey master is looked up with the row's current KisyuCode, which a
                        ' notice above may have replaced.
                        stcKSIndex.KisyuCode = MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuCode")    ''騎手コード
                        stcKSIndex.SetIndex()

                        ret = mdlUmaCmn.GfnDataSelect(AMSDb_KISYU, "JV_KS_KISYU", 0, stcKSIndex.stcIndexInfo, 0, 0, strKS)
                        If ret = 0 Then
                            stcKS.Initialize()
                            stcKS.SetData(strKS)
                            ' The master name overwrites any name set from a notice.
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuName") = Cmn.GfnCStr(stcKS.KisyuName).Trim.Replace("　", " ")           ''騎手名

                            If bolValue Then                            ''騎手の変更があったデータのみセット
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuRyakusyo") = Cmn.GfnCStr(stcKS.KisyuRyakusyo).Trim.Replace("　", " ")     ''騎手略称
                            End If

                            ''騎手 (当場単勝 当場連対)
                            If fnChkTrack(MMainRaceData.Rows(0).Item("TrackCD")) = "3" Then
                                ' fnChkTrack on the race's TrackCD selects the count set: "3" uses
                                ' the jump counts, "1" the turf counts, and anything else the dirt
                                ' counts. All three come from HonRuikei(1) of the stcCK read for
                                ' this runner. KisyuJisseki uses the same "a,b,c,d" layout as
                                ' ClassJisseki.
                                If stcCK.KisyuChaku.HonRuikei Is Nothing Then
                                    '該当無し（初騎乗等）
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") = ""
                                Else
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") = ""
                                    ' For example, counts 5,4,3,2,2,1 give "5,4,3,5".
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSyogai.Chakukaisu(0)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSyogai.Chakukaisu(1)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSyogai.Chakukaisu(2)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += (Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSyogai.Chakukaisu(3)) + Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSyogai.Chakukaisu(4)) + Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSyogai.Chakukaisu(5))).ToString
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += ""
                                End If
                            ElseIf fnChkTrack(MMainRaceData.Rows(0).Item("TrackCD")) = "1" Then

                                ''芝の場合
                                If stcCK.KisyuChaku.HonRuikei Is Nothing Then
                                    '該当無し（初騎乗等）
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") = ""
                                Else
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") = ""
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSiba.Chakukaisu(0)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSiba.Chakukaisu(1)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSiba.Chakukaisu(2)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += (Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSiba.Chakukaisu(3)) + Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSiba.Chakukaisu(4)) + Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuSiba.Chakukaisu(5))).ToString
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += ""
                                End If
                            Else

                                ''ダートの場合
                                If stcCK.KisyuChaku.HonRuikei Is Nothing Then
                                    '該当無し（初騎乗等）
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") = ""
                                Else
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") = ""
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuDirt.Chakukaisu(0)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuDirt.Chakukaisu(1)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuDirt.Chakukaisu(2)).ToString + ","
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += (Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuDirt.Chakukaisu(3)) + Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuDirt.Chakukaisu(4)) + Cmn.GfnCDec(stcCK.KisyuChaku.HonRuikei(1).ChakuKaisuDirt.Chakukaisu(5))).ToString
                                    MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") += ""
                                End If
                            End If

                        Else
                            'Select失敗時のエラーダイアログ表示
                            GfnSetRetryFlag(Me, ret)

                            If RetryFlag Then Return False

                            ' After a failed lookup, the name and figures are blanked. The short
                            ' name is blanked only when the row's jockey code is non-zero, so rows
                            ' without a code keep the short name from the SE record.
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuName") = ""             ''騎手名
                            If Cmn.GfnCInt(MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuCode")) <> 0 Then
                                MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuRyakusyo") = ""         ''騎手略称
                            End If
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("KisyuJisseki") = ""

                        End If

                        ''調教師名


                        stcCHIndex.Initialize()
                        ' The trainer name comes from the SE record's trainer code; jockey notices
                        ' never change it.
                        stcCHIndex.ChokyosiCode = CStr(stcSE.ChokyosiCode)              ''調教師コード
                        stcCHIndex.SetIndex()

                        ret = mdlUmaCmn.GfnDataSelect(AMSDb_CHOKYO, "JV_CH_CHOKYOSI", 0, stcCHIndex.stcIndexInfo, 0, 0, strCH)
                        If ret = 0 Then
                            stcCH.Initialize()
                            stcCH.SetData(strCH)
                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChokyosiName") = Cmn.GfnCStr(stcCH.ChokyosiName).Trim.Replace("　", " ")
                        Else
                            'Select失敗時のエラーダイアログ表示
                            GfnSetRetryFlag(Me, ret)

                            If RetryFlag Then Return False

                            MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("ChokyosiName") = ""          ''調教師名 
                        End If

                        ''異常区分名称
                        stcAVIndex.Initialize()                                        ''出走取消年月日時分    新規
                        stcAVIndex.Year = MYear
                        stcAVIndex.MonthDay = MMonthDay
                        stcAVIndex.JyoCD = MJyoCD
                        stcAVIndex.Kaiji = MKaiji.PadLeft(2, "0")
                        stcAVIndex.Nichiji = MNichiji.PadLeft(2, "0")
                        stcAVIndex.RaceNum = MRaceNum.PadLeft(2, "0")
                        ' The AV lookup is per horse, keyed by race and the UmabanSort text.
                        stcAVIndex.Umaban = MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("UmabanSort")
                        stcAVIndex.SetIndex()

                        ret = mdlUmaCmn.GfnDataSelect(AMSDb_AVINFO, "JV_AV_INFO", 0, stcAVIndex.stcIndexInfo, 0, 0, strAV)

                        If ret = 0 Then
                            'データが存在しない場合、記録なしのため処理を行わない
                            stcAV.SetData(strAV)
                            ' The AV record's DataKubun selects the IJyoCD: 1 sets 1 and 2 sets 3,
                            ' under the same DataKubun-or-zero rule as the race fields. Any other
                            ' value leaves IJyoCD as read from SE.
                            Select Case stcAV.head.DataKubun
                                Case 1
                                    If {"1", "2", "9"}.Contains(MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("DataKubun")) OrElse
                                                Cmn.GfnCInt(MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("IJyoCD").trim) = 0 Then
                                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("IJyoCD") = 1
                                    End If
                                Case 2
                                    If {"1", "2", "9"}.Contains(MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("DataKubun")) OrElse
                                    Cmn.GfnCInt(MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("IJyoCD").trim) = 0 Then
                                        MMainDtlData.Rows(MMainDtlData.Rows.Count - 1).Item("IJyoCD") = 3
                                    End If
                            End Select
                        Else
                            'Select失敗時のエラーダイアログ表示
                            GfnSetRetryFlag(Me, ret)

                            ' Apart from the RetryFlag check, an unsuccessful AV lookup changes
                            ' nothing, so IJyoCD keeps its SE value.
                            If RetryFlag Then Return False
                        End If

                        '出走馬の追加
                        i = i + 1

                        ' This follow-on runner read, done at the end of a completed pass,
                        ' advances the loop to the next SE record.
                        ret = mdlUmaCmn.GfnDataSelect(AMSDb_RACEDtl, "JV_SE_RACE_UMA", 0, stcSEIndex.stcIndexInfo, 0, 2, strSE)


                    End If
                Else
                    'Select失敗時のエラーダイアログ表示
                    GfnSetRetryFlag(Me, ret)
                    ' Only this failure shows its own message box, and it fails the load even when
                    ' RetryFlag is not set.
                    If Not RetryFlag Then
                        MsgBox("出馬表の読み込みに失敗しました。", MsgBoxStyle.Critical, "エラー")
                    End If
                    Return False
                End If

            Loop

            'ソートの実行 (New DataView: AsDataView throws PlatformNotSupportedException under Mono)
            ChkData = New DataView(MMainDtlData)
            ' Sorting newest first puts the latest MakeDate, and within it the highest DataKubun,
            ' in row 0. Row 0's DataKubun drives the filter below.
            ChkData.Sort = "MakeDate DESC, DataKubun DESC, UmabanSort DESC"
            ' ToTable replaces MMainDtlData with a new table in the sorted order. The filter reads
            ' MMainDtlData(0), so this order must be set first.
            MMainDtlData = ChkData.ToTable


            ChkData = New DataView(MMainDtlData)
            ' The filter keeps rows whose DataKubun equals row 0's or is greater than '1' as text.
            ' For example, with row 0 at "2", rows with "1" are dropped while "2", "5" or "A"
            ' stay.
            ChkData.RowFilter = "DataKubun = '" & MMainDtlData(0).Item("DataKubun") & "' OR DataKubun > '1'"
            ' Rows are grouped by pedigree number, each group in descending UmabanSort order,
            ' ready for the pass below.
            ChkData.Sort = "KettoNum, UmabanSort DESC"
            MMainDtlData = ChkData.ToTable

            strPrevKSCode = ""

            ' Walking backwards, a row is deleted when the row after it has the same pedigree
            ' number and that number is non-zero. For example, a group with UmabanSort "07" and
            ' "05" loses the "07" row and keeps "05". Rows with a zero pedigree number are never
            ' deleted.
            For i = MMainDtlData.Rows.Count - 1 To 0 Step -1
                If strPrevKSCode = Cmn.GfnCStr(MMainDtlData.Rows(i).Item("KettoNum")) AndAlso Cmn.GfnCDec(MMainDtlData.Rows(i).Item("KettoNum")) <> 0 Then
                    '除外馬は削除
                    MMainDtlData.Rows(i).Delete()
                End If
                strPrevKSCode = Cmn.GfnCStr(MMainDtlData.Rows(i).Item("KettoNum"))
            Next

            ChkData = New DataView(MMainDtlData)
            ' The final order is by UmabanSort as text. Two-digit padding makes this a numeric
            ' order, and rows with a blank number come first.
            ChkData.Sort = "UmabanSort"
            MMainDtlData = ChkData.ToTable


            ' Body weights from the WH record are applied only when the race row's DataKubun is
            ' outside this list.
            Select Case MMainRaceData.Rows(0).Item("DataKubun")
                Case "3", "4", "5", "6", "7", "A", "B", "0"
                Case Else

                    '重量IFから馬体重を設定
                    stcWHIndex.Initialize()
                    stcWHIndex.Year = MYear
                    stcWHIndex.MonthDay = MMonthDay
                    stcWHIndex.JyoCD = MJyoCD
                    stcWHIndex.Kaiji = MKaiji.PadLeft(2, "0")
                    stcWHIndex.Nichiji = MNichiji.PadLeft(2, "0")
                    stcWHIndex.RaceNum = MRaceNum.PadLeft(2, "0")
                    stcWHIndex.SetIndex()

                    ' The WH record is keyed by race, and one read serves every runner row.
                    ret = mdlUmaCmn.GfnDataSelect(AMSDb_BATAIJYU, "JV_WH_BATAIJYU", 0, stcWHIndex.stcIndexInfo, 0, 0, strWH)

                    If ret = 0 Then
                        stcWH.SetData(strWH)
                        ' Each row takes the BataijyuInfo entry whose Umaban equals the row's UmabanSort.
                        For i = 0 To MMainDtlData.Rows.Count - 1
                            ' At most the first 18 rows are considered.
                            If i > 17 Then Exit For
                            Dim k As Integer = Array.FindIndex(stcWH.BataijyuInfo, Function(w) w.Umaban = Cmn.GfnCStr(MMainDtlData.Rows(i).Item("UmabanSort")))
                            If k < 0 Then Continue For
                            ' Rows whose own DataKubun is in the list take the WH weight only when
                            ' their BaTaijyu converts to zero. Other rows always take it. An entry
                            ' whose Umaban is "00" is never applied.
                            Select Case MMainDtlData.Rows(i).Item("DataKubun")
                                Case "3", "4", "5", "6", "7", "A", "B", "0"
                                    If stcWH.BataijyuInfo(k).Umaban <> "00" Then
                                        If Cmn.GfnCInt(MMainDtlData.Rows(i).Item("BaTaijyu").trim) = 0 Then
                                            ' The sign and difference are copied together with the
                                            ' weight, so the three columns always come from the
                                            ' same source.
                                            MMainDtlData.Rows(i).Item("BaTaijyu") = stcWH.BataijyuInfo(k).BaTaijyu
                                            MMainDtlData.Rows(i).Item("ZogenFugo") = stcWH.BataijyuInfo(k).ZogenFugo.Trim
                                            MMainDtlData.Rows(i).Item("ZogenSa") = stcWH.BataijyuInfo(k).ZogenSa
                                        End If
                                    End If
                                Case Else
                                    If stcWH.BataijyuInfo(k).Umaban <> "00" Then
                                        MMainDtlData.Rows(i).Item("BaTaijyu") = stcWH.BataijyuInfo(k).BaTaijyu
                                        MMainDtlData.Rows(i).Item("ZogenFugo") = stcWH.BataijyuInfo(k).ZogenFugo.Trim
                                        MMainDtlData.Rows(i).Item("ZogenSa") = stcWH.BataijyuInfo(k).ZogenSa
                                    End If
                            End Select
                        Next i
                    Else
                        'Select失敗時のエラーダイアログ表示
                        GfnSetRetryFlag(Me, ret)

                        If RetryFlag Then Return False
                    End If

            End Select

            ' DataTosu counts the runner rows after filtering and de-duplication, independent of
            ' the SyussoTosu column.
            MMainRaceData.Rows(0).Item("DataTosu") = MMainDtlData.Rows.Count

            'データチェック
            If fnChkData() = False Then
                ' When fnChkData fails, the result stays at the False set at the top.
                Exit Function
            End If

            ' This line is reached only when every step completed and fnChkData passed.
            fnGetMainData = True

        Catch ex As Exception

            ' Exceptions are logged and then rethrown, so callers still see them, and the Finally
            ' block still disposes every handle.
            Cmn.GsbOutputLogError(ex.ToString)

            Throw ex
        Finally

            ' Disposal runs on every exit path, including the early Returns inside the loops.
            AMSDb_UMA.Dispose()
            AMSDb_RACEDtl.Dispose()
            AMSDb_RACE.Dispose()
            AMSDb_KISYU.Dispose()
            AMSDb_CHOKYO.Dispose()
            AMSDb_CHAKU.Dispose()
            AMSDb_JCINFO.Dispose()
            AMSDb.Dispose()
            AMSDb_WEATHER.Dispose()
            AMSDb_TCINFO.Dispose()
            AMSDb_BATAIJYU.Dispose()
            AMSDb_AVINFO.Dispose()

        End Try

    End Function

#End Region


End Class
