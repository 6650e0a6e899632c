Imports System.IO
Imports AmsDb.AmsDb
Imports UmaJVData

' UmaJVData, helper A's part: race, payout, odds, WIN5, special registration, record, course,
' training, mining and chakudo records read from their JV-Data byte positions, and the tables and
' indexes read the way the screens read them.
Public Class UmaJVDataTests

    ''' <summary>
    ''' The same sixteen characters go in at position 12 of most records, so each record's id fields
    ''' can be checked against one known key; the record-table tests put a one-character
    ''' RecInfoKubun in front of them instead.
    ''' </summary>
    Private Const RACE As String = "2024052605021011"   '2024/05/26 東京 2回10日 11R

    ''' <summary>A new database in a temp folder with the table and its added indexes.</summary>
    Private Shared Function NewTable(ByVal VstrTable As String, ByVal VstcFields() As DataFieldInfo,
                                     ByVal ParamArray VstcIndexes()() As FieldInfo) As AMSDatabase.AMSDatabase
        ' A new folder named from a fresh GUID for every call, so tests that each create a table
        ' with the same name never share files.
        Dim db As New AMSDatabase.AMSDatabase With {.FolderPath = Path.Combine(Path.GetTempPath, "umajva_" & Guid.NewGuid.ToString("N"))}
        db.GfnDBCreate("TestDB")
        ' GfnTableCreate must report success before any index is added, so a bad field list fails
        ' here and not at a later read.
        Assert.True(db.GfnTableCreate(VstrTable, VstcFields))
        For i As Integer = 0 To VstcIndexes.Length - 1
            ' Added indexes are numbered from 1 in argument order, which is why the read helpers
            ' below pass 1 or 2 as the index number; 0 from GfnTableAddIndex means the index was
            ' accepted.
            Assert.Equal(0, db.GfnTableAddIndex(VstrTable, CUShort(i + 1), VstcIndexes(i)))
        Next
        Return db
    End Function

    ''' <summary>Reads with the first mode, then steps with VenmNext, as the screens' loops do.</summary>
    Private Shared Function ReadAll(ByVal db As AMSDatabase.AMSDatabase, ByVal VstrTable As String, ByVal VintIndex As UShort,
                                    ByVal VstcKey() As SelectInfo, ByVal VenmComp As COMPPARE,
                                    ByVal VenmFirst As READMODE, ByVal VenmNext As READMODE) As List(Of String)
        Dim lstRec As New List(Of String)
        Dim strRec As String = ""
        Dim enmMode As READMODE = VenmFirst
        ' Reading stops at the first nonzero status, so the list is empty when the first read
        ' finds nothing; after the first record every call uses the stepping mode.
        Do While db.GfnDataSelect(VstrTable, VintIndex, VstcKey, VenmComp, enmMode, strRec) = 0
            lstRec.Add(strRec)
            enmMode = VenmNext
        Loop
        Return lstRec
    End Function

    <Fact>
    Public Sub Race_and_runner_records_read_race_conditions_laps_corners_and_results()
        Dim ra As New JV_RA_RACE
        ' Initialize must size the arrays before SetData: Honsyokin holds 7 entries and a blank
        ' record leaves the fourth corner's order empty.
        ra.Initialize()
        Assert.Equal(7, ra.Honsyokin.Length)
        Assert.Equal("", ra.CornerInfo(3).Jyuni)

        ' The arguments after the record length are position and value pairs; "RA7" at 1 fills
        ' RecordSpec "RA" and DataKubun "7", and each value sits on a field start so the trailing
        ' index of each array is reached.
        ra.SetData(Rec(JV_RA_RACE.LENGTH, 1, "RA7", 4, "20240527", 12, RACE, 28, "7", 29, "0001", 33, "東京優駿",
                       605, "ダービ", 612, "091", 615, "A", 617, "11N013000000000000999", 638, "サラ系３歳",
                       698, "2400", 706, "11", 762, "00000100", 842, "00002000", 874, "1540", 882, "181817",
                       888, "112", 963, "123", 970, "345", 979, "470", 1198, "41(*1,2)3"))
        Assert.Equal("RA", ra.head.RecordSpec)
        Assert.Equal("7", ra.head.DataKubun)
        Assert.Equal("27", ra.head.MakeDate.Day)
        Assert.Equal("0526", ra.id.MonthDay)
        Assert.Equal("11", ra.id.RaceNum)
        Assert.Equal("0001", ra.RaceInfo.TokuNum)
        Assert.Equal("東京優駿", ra.RaceInfo.Hondai.TrimEnd)
        Assert.Equal("ダービ", ra.RaceInfo.Ryakusyo3)
        Assert.Equal("091", ra.RaceInfo.Nkai)
        Assert.Equal("A", ra.GradeCD)
        Assert.Equal("N01", ra.JyokenInfo.KigoCD)
        Assert.Equal("999", ra.JyokenInfo.JyokenCD(4))
        Assert.Equal("サラ系３歳", ra.JyokenName.TrimEnd)
        Assert.Equal("2400", ra.Kyori)
        Assert.Equal("00000100", ra.Honsyokin(6))
        Assert.Equal("00002000", ra.Fukasyokin(4))
        Assert.Equal("1540", ra.HassoTime)
        ' "181817" at 882 holds three two-character counts; NyusenTosu is the third pair, "17".
        Assert.Equal("17", ra.NyusenTosu)
        ' "112" at 888 holds three one-character codes; DirtBabaCD is the last, "2".
        Assert.Equal("2", ra.TenkoBaba.DirtBabaCD)
        Assert.Equal("123", ra.LapTime(24))
        Assert.Equal("345", ra.HaronTimeS3)
        Assert.Equal("470", ra.HaronTimeL4)
        ' "41(*1,2)3" at 1198 is the fourth corner entry: Corner "4", then one skipped character,
        ' then the order text, which keeps its parentheses and asterisk.
        Assert.Equal("4", ra.CornerInfo(3).Corner)
        Assert.Equal("(*1,2)3", ra.CornerInfo(3).Jyuni.TrimEnd)

        Dim se As New JV_SE_RACE_UMA
        ' "101" at 28 splits into Wakuban "1" and Umaban "01"; "Z  H  " at 343 holds two
        ' three-character codes, and ChakusaCDP is the second.
        se.SetData(Rec(JV_SE_RACE_UMA.LENGTH, 1, "SE7", 12, RACE, 28, "101", 31, "2021105432", 41, "ダノンデサイル",
                       169, "黒，黄山形一本輪", 289, "570", 297, "01126", 332, "00101", 339, "2241",
                       343, "Z  H  ", 360, "0460", 364, "06", 391, "338", 553, "3"))
        Assert.Equal("1", se.Wakuban)
        Assert.Equal("01", se.Umaban)
        Assert.Equal("2021105432", se.KettoNum)
        Assert.Equal("ダノンデサイル", se.Bamei.TrimEnd)
        Assert.Equal("黒，黄山形一本輪", se.Fukusyoku.TrimEnd)
        Assert.Equal("570", se.Futan)
        Assert.Equal("01126", se.KisyuCode)
        Assert.Equal("0", se.IJyoCD)
        Assert.Equal("01", se.KakuteiJyuni)
        Assert.Equal("2241", se.Time)
        Assert.Equal("H  ", se.ChakusaCDP)
        Assert.Equal("0460", se.Odds)
        Assert.Equal("338", se.HaronTimeL3)
        Assert.Equal("3", se.KyakusituKubun)
    End Sub

    <Fact>
    Public Sub Payout_and_odds_records_read_every_bet_type_to_the_last_entry()
        Dim hr As New JV_HR_PAY
        hr.Initialize()
        Assert.Equal(6, hr.PaySanrentan.Length)
        ' Position 40 is the ninth FuseirituFlag and 41 the first TokubaraiFlag; 86 is the 28th
        ' HenkanUma and 102 the eighth HenkanDoWaku, so all nine HenkanFlag characters stay unset.
        hr.SetData(Rec(JV_HR_PAY.LENGTH, 1, "HR2", 12, RACE, 32, "000000001", 41, "1", 86, "1", 102, "1",
                       103, "0100000123001", 194, "0500000045009", 390, "0108000001560012",
                       550, "010205000004560002", 699, "0102030001234500001"))
        Assert.Equal("1", hr.FuseirituFlag(8))
        Assert.Equal("1", hr.TokubaraiFlag(0))
        Assert.False(hr.HenkanFlag.Contains("1"))
        Assert.Equal("1", hr.HenkanUma(27))
        Assert.Equal("1", hr.HenkanDoWaku(7))
        ' "0100000123001" at 103 splits as Umaban "01", Pay "000001230" and Ninki "01", which is
        ' the 2+9+2 width of each single-horse entry.
        Assert.Equal("000001230", hr.PayTansyo(0).Pay)
        Assert.Equal("05", hr.PayFukusyo(4).Umaban)
        Assert.Equal("0108", hr.PayWide(6).Kumi)
        Assert.Equal("012", hr.PayWide(6).Ninki)
        Assert.Equal("010205", hr.PaySanrenpuku(0).Kumi)
        Assert.Equal("000123450", hr.PaySanrentan(5).Pay)
        Assert.Equal("0001", hr.PaySanrentan(5).Ninki)

        Dim o1 As New JV_O1_ODDS_TANFUKUWAKU
        ' "28012318" at 260 is the 28th win entry (Umaban "28", Odds "0123", Ninki "18"), and
        ' "881234536" at 919 is the last bracket entry (Kumi "88", Odds "12345", Ninki "36").
        o1.SetData(Rec(JV_O1_ODDS_TANFUKUWAKU.LENGTH, 1, "O11", 12, RACE, 28, "05261530", 40, "777",
                       260, "28012318", 268, "010012001801", 919, "881234536"))
        Assert.Equal("15", o1.HappyoTime.Hour)
        Assert.Equal("7", o1.WakurenFlag)
        Assert.Equal("0123", o1.OddsTansyoInfo(27).Odds)
        Assert.Equal("18", o1.OddsTansyoInfo(27).Ninki)
        Assert.Equal("0018", o1.OddsFukusyoInfo(0).OddsHigh)
        ' Brackets 1 to 8 taken two at a time, repeats allowed, give 8×9/2 = 36 combinations.
        Assert.Equal(36, o1.OddsWakurenInfo.Length)
        Assert.Equal("88", o1.OddsWakurenInfo(35).Kumi)
        Assert.Equal("12345", o1.OddsWakurenInfo(35).Odds)

        Dim o3 As New JV_O3_ODDS_WIDE
        ' Wide entry 152 is the last of 18×17/2 = 153 pairs: Kumi "1718", OddsLow "00123",
        ' OddsHigh "00145", Ninki "153".
        o3.SetData(Rec(JV_O3_ODDS_WIDE.LENGTH, 1, "O31", 12, RACE, 40, "7", 2625, "171800123001450153"))
        Assert.Equal("1718", o3.OddsWideInfo(152).Kumi)
        Assert.Equal("00145", o3.OddsWideInfo(152).OddsHigh)

        Dim o6 As New JV_O6_ODDS_SANRENTAN
        o6.SetData(Rec(JV_O6_ODDS_SANRENTAN.LENGTH, 1, "O61", 12, RACE, 40, "7", 83256, "18171612345674896"))
        ' Ordered triples of 18 horses give 18×17×16 = 4896 entries; the last one at 83256 is
        ' "181716" with odds "1234567" and popularity "4896".
        Assert.Equal(4896, o6.OddsSanrentanInfo.Length)
        Assert.Equal("181716", o6.OddsSanrentanInfo(4895).Kumi)
        Assert.Equal("1234567", o6.OddsSanrentanInfo(4895).Odds)
        Assert.Equal("4896", o6.OddsSanrentanInfo(4895).Ninki)
    End Sub

    <Fact>
    Public Sub Win5_record_reads_legs_sales_carry_over_and_payouts()
        Dim wf As New JV_WF_INFO
        ' Each leg's race info is 8 characters from 22, so leg 4 starts at 22+4×8 = 54 and takes
        ' the last eight characters of RACE.
        wf.SetData(Rec(JV_WF_INFO.LENGTH, 1, "WF2", 12, "20240526", 22, "08031009", 54, RACE.Substring(8),
                       68, "00000123456", 123, "00000001234", 134, "101", 137, "000000012345678",
                       152, "000000087654321", 167, "0000000000000000100", 7185, "01020304051234567890000000012"))
        Assert.Equal("0526", wf.KaisaiDate.Month & wf.KaisaiDate.Day)
        Assert.Equal("08", wf.WFRaceInfo(0).JyoCD)
        Assert.Equal("09", wf.WFRaceInfo(0).RaceNum)
        Assert.Equal("05", wf.WFRaceInfo(4).JyoCD)
        Assert.Equal("11", wf.WFRaceInfo(4).RaceNum)
        Assert.Equal("00000123456", wf.Hatsubai_Hyo)
        ' Valid-ticket entries are 11 characters wide, so the fifth starts at 123.
        Assert.Equal("00000001234", wf.WFYukoHyoInfo(4).Yuko_Hyo)
        Assert.Equal("1", wf.HenkanFlag)
        ' "101" at 134 sets HenkanFlag from its first character and TekichunashiFlag from its
        ' third.
        Assert.Equal("1", wf.TekichunashiFlag)
        Assert.Equal("000000012345678", wf.COShoki)
        Assert.Equal("000000087654321", wf.COZanDaka)
        Assert.Equal("0000000000", wf.WFPayInfo(0).Kumiban)
        Assert.Equal("000000100", wf.WFPayInfo(0).Pay)
        ' Every combination of three outcomes over five legs gives 3^5 = 243 payout entries, each
        ' 29 characters (Kumiban 10, Pay 9, Tekichu_Hyo 10); the last starts at 167+242×29 = 7185.
        Assert.Equal(243, wf.WFPayInfo.Length)
        Assert.Equal("0102030405", wf.WFPayInfo(242).Kumiban)
        Assert.Equal("0000000012", wf.WFPayInfo(242).Tekichu_Hyo)
    End Sub

    <Fact>
    Public Sub Registration_record_course_training_mining_and_chakudo_records_read_their_fields()
        Dim tk As New JV_TK_TOKUUMA
        ' TokuUmaInfo entry 299 is the 300th and last registered horse; its number "300" runs
        ' straight into the KettoNum and Bamei.
        tk.SetData(Rec(JV_TK_TOKUUMA.LENGTH, 1, "TK1", 12, RACE, 33, "東京優駿", 615, "A", 616, "11", 637, "2400",
                       641, "11", 21586, "3002021105432ラストホース", 21635, "0011", 21639, "01126", 21652, "5701"))
        Assert.Equal("東京優駿", tk.RaceInfo.Hondai.TrimEnd)
        Assert.Equal("11", tk.JyokenInfo.SyubetuCD)
        Assert.Equal("2400", tk.Kyori)
        Assert.Equal("2021105432", tk.TokuUmaInfo(299).KettoNum)
        Assert.Equal("ラストホース", tk.TokuUmaInfo(299).Bamei.TrimEnd)
        Assert.Equal("1", tk.TokuUmaInfo(299).TozaiCD)
        Assert.Equal("01126", tk.TokuUmaInfo(299).ChokyosiCode)
        Assert.Equal("570", tk.TokuUmaInfo(299).Futan)
        Assert.Equal("1", tk.TokuUmaInfo(299).Koryu)
        ' Entries with no data written stay blank, so an unregistered slot has an empty Bamei
        ' after trimming.
        Assert.Equal("", tk.TokuUmaInfo(0).Bamei.Trim)

        Dim rc As New JV_RC_RECORD
        ' "A11240011" at 93 runs through SyubetuCD "11" and Kyori "2400"; RecTime "2213" is read
        ' from 103, one character into "12213".
        rc.SetData(Rec(JV_RC_RECORD.LENGTH, 1, "RC1", 12, "1" & RACE, 29, "0001", 93, "A11240011", 102, "12213", 107, "112",
                       370, "2019105432", 466, "武豊"))
        Assert.Equal("1", rc.RecInfoKubun)
        Assert.Equal("2024", rc.id.Year)
        Assert.Equal("11", rc.SyubetuCD)
        Assert.Equal("2400", rc.Kyori)
        Assert.Equal("2213", rc.RecTime)
        Assert.Equal("2", rc.TenkoBaba.DirtBabaCD)
        Assert.Equal("2019105432", rc.RecUmaInfo(2).KettoNum)
        Assert.Equal("武豊", rc.RecUmaInfo(2).KisyuName.TrimEnd)

        Dim cs As New JV_CS_COURSE
        ' KaishuDate is written as an eight-digit date at 20, and the description text at 28 keeps
        ' its half-width punctuation after TrimEnd.
        cs.SetData(Rec(JV_CS_COURSE.LENGTH, 1, "CS1", 12, "05240011", 20, "20031101", 28, "最後の直線は525.9m｡"))
        Assert.Equal("1101", cs.KaishuDate.Month & cs.KaishuDate.Day)
        Assert.Equal("最後の直線は525.9m｡", cs.CourseEx.TrimEnd)

        Dim hc As New JV_HC_HANRO
        ' "1202405220630" at 12 splits as TresenKubun "1", ChokyoDate 20240522 and ChokyoTime
        ' "0630"; "0523140" at 35 is HaronTime4 then LapTime4.
        hc.SetData(Rec(JV_HC_HANRO.LENGTH, 1, "HC1", 12, "1202405220630", 25, "2021105432", 35, "0523140", 56, "121"))
        Assert.Equal("1", hc.TresenKubun)
        Assert.Equal("22", hc.ChokyoDate.Day)
        Assert.Equal("0630", hc.ChokyoTime)
        Assert.Equal("0523", hc.HaronTime4)
        Assert.Equal("140", hc.LapTime4)
        Assert.Equal("121", hc.LapTime1)

        Dim dm As New JV_DM_INFO
        ' The 18th mining entry at 287 splits as Umaban "18", DMTime "12345", then two four-digit
        ' error values, the second being DMGosaM "0034".
        dm.SetData(Rec(JV_DM_INFO.LENGTH, 1, "DM1", 12, RACE, 287, "181234500120034"))
        Assert.Equal("18", dm.DMInfo(17).Umaban)
        Assert.Equal("12345", dm.DMInfo(17).DMTime)
        Assert.Equal("0034", dm.DMInfo(17).DMGosaM)
        Dim tm As New JV_TM_INFO
        tm.SetData(Rec(JV_TM_INFO.LENGTH, 1, "TM1", 12, RACE, 134, "180987"))
        Assert.Equal("0987", tm.TMInfo(17).TMScore)

        Dim ck As New JV_CK_CHAKU
        ck.SetData(Rec(JV_CK_CHAKU.LENGTH, 1, "CK1", 12, RACE, 28, "2021105432", 110, "000012345", 128, "002001000",
                       650, "001002003004005006", 1379, "004", 1385, "01126", 2724, "000010"))
        Assert.Equal("000012345", ck.UmaChaku.RuikeiSyutokuHeichi)
        Assert.Equal("002", ck.UmaChaku.ChakuSogo.Chakukaisu(0))
        Assert.Equal("006", ck.UmaChaku.ChakuKaisuSibaKyori(8).Chakukaisu(5))
        ' Nothing is written to the dirt distance block, so a blank there shows that the turf
        ' values at 650 did not spill over.
        Assert.Equal("", ck.UmaChaku.ChakuKaisuDirtKyori(0).Chakukaisu(0).Trim)
        Assert.Equal("004", ck.UmaChaku.Kyakusitu(3))
        Assert.Equal("000010", ck.KisyuChaku.HonRuikei(1).ChakuKaisuDirt.Chakukaisu(0))
    End Sub

    <Fact>
    Public Sub Table_definitions_cover_each_layout_and_every_index_field()
        Dim lstTables As New List(Of Tuple(Of String, DataFieldInfo(), Integer)) From {
            Tuple.Create("JV_RA_RACE", JV_RA_RACE.GetFieldInfo, JV_RA_RACE.LENGTH),
            Tuple.Create("JV_SE_RACE_UMA", JV_SE_RACE_UMA.GetFieldInfo, JV_SE_RACE_UMA.LENGTH),
            Tuple.Create("JV_HR_PAY", JV_HR_PAY.GetFieldInfo, JV_HR_PAY.LENGTH),
            Tuple.Create("JV_O6_ODDS_SANRENTAN", JV_O6_ODDS_SANRENTAN.GetFieldInfo, JV_O6_ODDS_SANRENTAN.LENGTH),
            Tuple.Create("JV_WF_INFO", JV_WF_INFO.GetFieldInfo, JV_WF_INFO.LENGTH),
            Tuple.Create("JV_TK_TOKUUMA", JV_TK_TOKUUMA.GetFieldInfo, JV_TK_TOKUUMA.LENGTH),
            Tuple.Create("JV_RC_RECORD", JV_RC_RECORD.GetFieldInfo, JV_RC_RECORD.LENGTH),
            Tuple.Create("JV_CS_COURSE", JV_CS_COURSE.GetFieldInfo, JV_CS_COURSE.LENGTH),
            Tuple.Create("JV_HC_HANRO", JV_HC_HANRO.GetFieldInfo, JV_HC_HANRO.LENGTH),
            Tuple.Create("JV_CK_CHAKU", JV_CK_CHAKU.GetFieldInfo, JV_CK_CHAKU.LENGTH)}
        For Each tplTable In lstTables
            ' Each layout's LENGTH must equal the sum of its field widths, or SetData and the
            ' stored rows would drift out of line.
            Assert.Equal(tplTable.Item3, tplTable.Item2.Sum(Function(f) f.intLength))
        Next

        ' Every INDEX_0 names the PRIMARY fields in order; every added index names table fields.
        Dim stcRc As New JV_RC_RECORD_INDEX_0
        stcRc.Initialize() : stcRc.SetIndex()
        ' The primary-key index must list the PRIMARY fields in the same order as the layout,
        ' because the database keys on that order.
        Assert.Equal(JV_RC_RECORD.GetFieldInfo.Where(Function(f) f.enmPrimary = PRIMARY_KEY.PRIMARY).Select(Function(f) f.strFiledName),
                     stcRc.stcIndexInfo.Select(Function(s) s.strFiledName))
        Dim stcHc As New JV_HC_HANRO_INDEX_0
        stcHc.Initialize() : stcHc.SetIndex()
        Assert.Equal(JV_HC_HANRO.GetFieldInfo.Where(Function(f) f.enmPrimary = PRIMARY_KEY.PRIMARY).Select(Function(f) f.strFiledName),
                     stcHc.stcIndexInfo.Select(Function(s) s.strFiledName))
        Dim stcSe As New JV_SE_RACE_UMA_INDEX_0
        stcSe.Initialize() : stcSe.SetIndex()
        Assert.Equal(JV_SE_RACE_UMA.GetFieldInfo.Where(Function(f) f.enmPrimary = PRIMARY_KEY.PRIMARY).Select(Function(f) f.strFiledName),
                     stcSe.stcIndexInfo.Select(Function(s) s.strFiledName))

        ' fld1 is filled again for each table below; NewTable asserts that every index is added
        ' without error.
        Dim fld1() As FieldInfo = Nothing, fld2() As FieldInfo = Nothing
        JV_RC_RECORD_INDEX_1.SetFieldInfo(fld1)
        JV_RC_RECORD_INDEX_2.SetFieldInfo(fld2)
        NewTable("JV_RC_RECORD", JV_RC_RECORD.GetFieldInfo, fld1, fld2)
        JV_SE_RACE_UMA_INDEX_1.SetFieldInfo(fld1)
        NewTable("JV_SE_RACE_UMA", JV_SE_RACE_UMA.GetFieldInfo, fld1)
        JV_HC_HANRO_INDEX_1.SetFieldInfo(fld1)
        NewTable("JV_HC_HANRO", JV_HC_HANRO.GetFieldInfo, fld1)
    End Sub

    <Fact>
    Public Sub Runner_index_gives_one_horses_runs_by_date()
        Dim fld() As FieldInfo = Nothing
        JV_SE_RACE_UMA_INDEX_1.SetFieldInfo(fld)
        Dim db = NewTable("JV_SE_RACE_UMA", JV_SE_RACE_UMA.GetFieldInfo, fld)
        ' Runs go in out of date order and with two horses, so the read order below comes from the
        ' index and not from write order.
        For Each strRun As String() In {({"20240526", "2021105432"}), ({"20240101", "2021105432"}), ({"20240301", "2021105432"}),
                                        ({"20240201", "2021100001"}), ({"20240526", "2021100001"})}
            db.GfnDataWrite("JV_SE_RACE_UMA", Rec(JV_SE_RACE_UMA.LENGTH, 1, "SE7", 12, strRun(0) & "05021011", 31, strRun(1)), True)
        Next

        ' frmDBS0015: KettoNum with Year and MonthDay 0, Equal, then NEXT: all runs of the horse.
        Dim stcKey As New JV_SE_RACE_UMA_INDEX_1
        stcKey.Initialize()
        ' A Year and MonthDay of 0 under Equal are expected to return every run of the horse; the
        ' list comes back sorted by date, 0101, 0301, 0526.
        stcKey.KettoNum = "2021105432" : stcKey.Year = 0 : stcKey.MonthDay = 0
        stcKey.SetIndex()
        Dim lstRuns = ReadAll(db, "JV_SE_RACE_UMA", 1, stcKey.stcIndexInfo, COMPPARE.Equal, READMODE.READ, READMODE.NEXT)
        Dim se As New JV_SE_RACE_UMA
        Assert.Equal({"20240101", "20240301", "20240526"}, lstRuns.Select(Function(r)
                                                                              se.SetData(r)
                                                                              Return se.id.Year & se.id.MonthDay
                                                                          End Function))

        ' A horse and a race date select that run.
        stcKey.Year = "2024" : stcKey.MonthDay = "0301"
        stcKey.SetIndex()
        lstRuns = ReadAll(db, "JV_SE_RACE_UMA", 1, stcKey.stcIndexInfo, COMPPARE.EQUAL, READMODE.READ, READMODE.NEXT)
        se.SetData(lstRuns.Single)
        Assert.Equal("2021105432", se.KettoNum)
        Assert.Equal("0301", se.id.MonthDay)
    End Sub

    <Fact>
    Public Sub Record_indexes_find_the_last_course_and_g1_record_before_the_race()
        Dim fld1() As FieldInfo = Nothing, fld2() As FieldInfo = Nothing
        JV_RC_RECORD_INDEX_1.SetFieldInfo(fld1)
        JV_RC_RECORD_INDEX_2.SetFieldInfo(fld2)
        Dim db = NewTable(JVData_Class.NAME_JV_RC_RECORD, JV_RC_RECORD.GetFieldInfo, fld1, fld2)
        ' Course records (kind 1) include one dated after the race and one at another distance; G1
        ' records (kind 2) split between special races 0001 and 0002.
        For Each strRc As String() In {({"1", "20190526", "0000", "2400", "2221"}), ({"1", "20240526", "0000", "2400", "2213"}),
                                       ({"1", "20210601", "0000", "1600", "1312"}), ({"1", "20250101", "0000", "2400", "2200"}),
                                       ({"2", "20200531", "0001", "2400", "2219"}), ({"2", "20230528", "0001", "2400", "2219"}),
                                       ({"2", "20230601", "0002", "2400", "2218"})}
            db.GfnDataWrite(JVData_Class.NAME_JV_RC_RECORD, Rec(JV_RC_RECORD.LENGTH, 1, "RC1", 12, strRc(0) & strRc(1) & "05021011",
                                                                29, strRc(2), 94, "11", 96, strRc(3), 100, "11", 103, strRc(4)), True)
        Next

        ' frmRCE0010 course records: backward (mode 1, then 3) from the course and the race date.
        Dim stcCourse As New JV_RC_RECORD_INDEX_2
        stcCourse.Initialize()
        stcCourse.RecInfoKubun = 1 : stcCourse.JyoCD = "05" : stcCourse.Kyori = "2400" : stcCourse.TrackCD = "11"
        stcCourse.Year = "2024" : stcCourse.MonthDay = "0526"
        stcCourse.SetIndex()
        Dim rc As New JV_RC_RECORD
        ' Reading backward from 2024/05/26 under LessEqual first gives the record dated on the
        ' race day, 2213, then the 2019 record, 2221; the 2025 record is skipped, and only the
        ' first two are checked.
        Dim lstRec = ReadAll(db, "JV_RC_RECORD", 2, stcCourse.stcIndexInfo, COMPPARE.LessEqual, READMODE.READ_KEY_LAST, READMODE.PREVIOUS)
        Assert.Equal({"2213", "2221"}, lstRec.Take(2).Select(Function(r)
                                                                 rc.SetData(r)
                                                                 Return rc.RecTime
                                                             End Function))

        ' G1 records of special race 0001 before 2024/05/26, newest first.
        Dim stcG1 As New JV_RC_RECORD_INDEX_1
        stcG1.Initialize()
        stcG1.RecInfoKubun = 2 : stcG1.TokuNum = "0001" : stcG1.Year = "2024" : stcG1.MonthDay = "0526"
        stcG1.SetIndex()
        ' The newest record of race 0001 on or before the race date is the 2023 one; the 0002
        ' record and the 2020 record must not come first.
        lstRec = ReadAll(db, "JV_RC_RECORD", 1, stcG1.stcIndexInfo, COMPPARE.LessEqual, READMODE.READ_KEY_LAST, READMODE.PREVIOUS)
        rc.SetData(lstRec(0))
        Assert.Equal("2023", rc.id.Year)
        Assert.Equal("0001", rc.TokuNum)
    End Sub

    <Fact>
    Public Sub Training_index_gives_one_horses_workouts_from_a_start_date()
        Dim fld() As FieldInfo = Nothing
        JV_HC_HANRO_INDEX_1.SetFieldInfo(fld)
        Dim db = NewTable("JV_HC_HANRO", JV_HC_HANRO.GetFieldInfo, fld)
        ' Horse A's records (ending "A") are dated 0510, 0515, 0522 and 0530 across both
        ' TresenKubun values; the single "B" record goes to another horse.
        For Each strHc As String In {"0202405220630A", "1202405100700A", "0202405150645A", "1202405120600B", "1202405300600A"}
            Dim strHorse As String = If(strHc.EndsWith("A"), "2021105432", "2021100001")
            db.GfnDataWrite("JV_HC_HANRO", Rec(JV_HC_HANRO.LENGTH, 1, "HC1", 12, strHc.Substring(0, 13), 25, strHorse), True)
        Next

        ' frmHNR0010: KettoNum, start date, "0000", "0"; compare 2, mode 0 then 2.
        Dim stcKey As New JV_HC_HANRO_INDEX_1
        stcKey.Initialize()
        ' TresenKubun is "0" and ChokyoTime "0000", so the key sorts at the start of 2024/05/12.
        stcKey.KettoNum = "2021105432" : stcKey.ChokyoDate = "20240512" : stcKey.ChokyoTime = "0000" : stcKey.TresenKubun = "0"
        stcKey.SetIndex()
        Dim hc As New JV_HC_HANRO
        Dim lstDays = ReadAll(db, "JV_HC_HANRO", 1, stcKey.stcIndexInfo, COMPPARE.LessEqual, READMODE.READ, READMODE.NEXT).
            Select(Function(r)
                       hc.SetData(r)
                       Return hc.KettoNum & hc.ChokyoDate.Month & hc.ChokyoDate.Day
                   End Function).ToList
        ' Reading forward from the 0512 key gives A's 0515, 0522 and 0530 workouts in date order;
        ' A's 0510 workout and B's 0512 workout are left out.
        Assert.Equal({"20211054320515", "20211054320522", "20211054320530"}, lstDays)
    End Sub

End Class
