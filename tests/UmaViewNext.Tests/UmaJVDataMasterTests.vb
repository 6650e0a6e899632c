Imports System.IO
Imports AmsDb.AmsDb
Imports UmaJVData

' UmaJVData, helper B's part: master, change and image records read from their JV-Data byte
' positions, and their tables and indexes read the way the screens read them.
Public Class UmaJVDataMasterTests


    ''' <summary>
    ''' Each call makes a new database in its own temporary folder named by a fresh GUID, so one
    ''' test's tables and indexes never meet another's. Each test then creates the tables it needs.
    ''' </summary>
    Private Shared Function NewDb() As AMSDatabase.AMSDatabase
        Dim db As New AMSDatabase.AMSDatabase With {.FolderPath = Path.Combine(Path.GetTempPath, "umajvb_" & Guid.NewGuid.ToString("N"))}
        db.GfnDBCreate("TestDB")
        Return db
    End Function

    <Fact>
    Public Sub Horse_record_reads_names_pedigree_prizes_and_counts()
        Dim um As New JV_UM_UMA
        ' Initialize sizes the arrays before any data is set: 14 pedigree entries, and counts
        ' arrays that already hold empty strings down to the last element checked here.
        um.Initialize()
        Assert.Equal(14, um.Ketto3Info.Length)
        Assert.Equal("", um.ChakuKaisuJyotai(11).Chakukaisu(5))

        ' Rec places each value at its 1-based byte position in a 1609-byte record filled with
        ' spaces, which is why text fields are compared after TrimEnd. Pedigree entries are 46
        ' bytes apart: entry 1's name at 261 and entry 13's at 813 differ by 12 × 46 = 552.
        um.SetData(Rec(1609, 1, "UM1", 4, "20240105", 12, "2019105432", 31, "20231231", 47, "ドウデュース",
                       251, "1120001234", 261, "ダストアンドダイヤモンズ", 813, "祖先十四",
                       883, "00012345", 1098, "000001234", 1125, "003002001000000010",
                       1251, "001", 1590, "007", 1602, "012"))
        Assert.Equal("UM", um.head.RecordSpec)
        ' The make date at byte 4 splits into year, month and day fields, as DelDate at 31 does
        ' below.
        Assert.Equal("2024", um.head.MakeDate.Year)
        Assert.Equal("2019105432", um.KettoNum)
        Assert.Equal("12", um.DelDate.Month)
        Assert.Equal("ドウデュース", um.Bamei.TrimEnd)
        Assert.Equal("1120001234", um.Ketto3Info(1).HansyokuNum)
        Assert.Equal("ダストアンドダイヤモンズ", um.Ketto3Info(1).Bamei.TrimEnd)
        Assert.Equal("祖先十四", um.Ketto3Info(13).Bamei.TrimEnd)
        Assert.Equal("00012345", um.BreederCode)
        Assert.Equal("000001234", um.RuikeiSyutokuSyogai)
        ' The 18 characters at 1125 split into six 3-character counts, which gives the array
        ' asserted here.
        Assert.Equal({"003", "002", "001", "000", "000", "010"}, um.ChakuChuo.Chakukaisu)
        Assert.Equal("001", um.ChakuKaisuBa(6).Chakukaisu(0))
        Assert.Equal("007", um.ChakuKaisuKyori(5).Chakukaisu(5))
        Assert.Equal("012", um.Kyakusitu(3))
    End Sub

    <Fact>
    Public Sub Jockey_and_trainer_records_read_career_and_yearly_results()
        Dim ks As New JV_KS_KISYU
        ks.SetData(Rec(4173, 1, "KS1", 12, "01126", 42, "武豊", 110, "ﾀｹ ﾕﾀｶ", 230, "1", 252, "00000",
                       332, "1987030706020504", 398, "1", 980, "スペシャルウィーク",
                       3164, "004567", 3920, "000003", 4166, "000009"))
        Assert.Equal("01126", ks.KisyuCode)
        Assert.Equal("武豊", ks.KisyuName.TrimEnd)
        Assert.Equal("ﾀｹ ﾕﾀｶ", ks.KisyuNameKana.TrimEnd)
        Assert.Equal("1", ks.MinaraiCD)
        Assert.Equal("00000", ks.ChokyosiCode)
        ' The 16 characters at 332 form a race id: year 1987, month-day 0307, then two characters
        ' each for course, kaiji, nichiji and race number, so RaceNum reads the last pair, 04.
        Assert.Equal("1987", ks.HatuKiJyo(1).Hatukijyoid.Year)
        Assert.Equal("04", ks.HatuKiJyo(1).Hatukijyoid.RaceNum)
        Assert.Equal("1", ks.HatuKiJyo(1).IJyoCD)
        Assert.Equal("スペシャルウィーク", ks.SaikinJyusyo(2).Bamei.TrimEnd)
        Assert.Equal("004567", ks.HonZenRuikei(2).ChakuKaisuHeichi.Chakukaisu(0))
        Assert.Equal("000003", ks.HonZenRuikei(2).ChakuKaisuJyo(19).Chakukaisu(0))
        Assert.Equal("000009", ks.HonZenRuikei(2).ChakuKaisuKyori(5).Chakukaisu(5))

        Dim ch As New JV_CH_CHOKYOSI
        ' The trainer layout differs from the jockey one. Index 0's results block starts with
        ' SetYear at 705, and the first count of index 1's ChakuKaisuSyogai lies at 1837.
        ch.SetData(Rec(3862, 1, "CH1", 12, "01157", 42, "矢作芳人", 195, "2", 330, "A", 705, "2024", 1837, "000002"))
        Assert.Equal("矢作芳人", ch.ChokyosiName.TrimEnd)
        Assert.Equal("2", ch.TozaiCD)
        Assert.Equal("A", ch.SaikinJyusyo(0).GradeCD)
        Assert.Equal("2024", ch.HonZenRuikei(0).SetYear)
        Assert.Equal("000002", ch.HonZenRuikei(1).ChakuKaisuSyogai.Chakukaisu(0))
    End Sub

    <Fact>
    Public Sub Owner_breeder_and_breeding_records_read_their_fields()
        Dim bn As New JV_BN_BANUSI
        ' Owner names come in two fields, the company form at 18 and the plain one at 82. The
        ' name-index test below relies on this split.
        bn.SetData(Rec(477, 1, "BN1", 12, "123456", 18, "（有）サンデー", 82, "サンデー", 296, "黄，黒縦縞", 416, "0000", 440, "000321"))
        Assert.Equal("（有）サンデー", bn.BanusiName_Co.TrimEnd)
        Assert.Equal("サンデー", bn.BanusiName.TrimEnd)
        Assert.Equal("黄，黒縦縞", bn.Fukusyoku.TrimEnd)
        Assert.Equal("000321", bn.HonRuikei(1).ChakuKaisu(0))

        Dim br As New JV_BR_BREEDER
        br.SetData(Rec(545, 1, "BR1", 12, "00012345", 92, "ノーザンファーム", 404, "安平町", 428, "0000012345"))
        Assert.Equal("ノーザンファーム", br.BreederName.TrimEnd)
        Assert.Equal("安平町", br.Address.TrimEnd)
        Assert.Equal("0000012345", br.HonRuikei(0).HonSyokinTotal)

        Dim hn As New JV_HN_HANSYOKU
        ' HansyokuFNum and HansyokuMNum are two 10-character numbers placed back to back at 230
        ' and 240.
        hn.SetData(Rec(251, 1, "HN1", 12, "1120001234", 41, "サンデーサイレンス", 197, "1986", 230, "1110000001", 240, "1110000002"))
        Assert.Equal("サンデーサイレンス", hn.Bamei.TrimEnd)
        Assert.Equal("1986", hn.BirthYear)
        Assert.Equal("1110000001", hn.HansyokuFNum)
        Assert.Equal("1110000002", hn.HansyokuMNum)

        Dim bt As New JV_BT_KEITO
        bt.SetData(Rec(6889, 1, "BT1", 12, "1120001234", 52, "サンデーサイレンス", 88, "米国産。"))
        Assert.Equal("サンデーサイレンス", bt.KeitoName.TrimEnd)
        Assert.Equal("米国産。", bt.KeitoEx.TrimEnd)

        Dim hy As New JV_HY_BAMEIORIGIN
        hy.SetData(Rec(123, 1, "HY1", 12, "2019105432", 58, "冠名＋人名"))
        Assert.Equal("2019105432", hy.KettoNum)
        Assert.Equal("冠名＋人名", hy.Origin.TrimEnd)
    End Sub

    <Fact>
    Public Sub Change_records_read_the_values_after_the_change()
        Dim av As New JV_AV_INFO
        ' The third header character is the data category, and the 16-character id at 12 ends in
        ' the race number, here 11.
        av.SetData(Rec(78, 1, "AV2", 12, "2024052605021211", 36, "07"))
        Assert.Equal("2", av.head.DataKubun)
        Assert.Equal("11", av.id.RaceNum)
        Assert.Equal("07", av.Umaban)

        Dim jc As New JV_JC_INFO
        ' HappyoTime at 28 is month, day, hour and minute, two characters each, so 05261530 gives
        ' hour 15. The after-change block starts at 74 with the 3-character weight 570.
        jc.SetData(Rec(161, 1, "JC1", 12, "2024052605021211", 28, "05261530", 36, "03", 74, "570", 77, "01126", 82, "武豊", 116, "1"))
        Assert.Equal("15", jc.HappyoTime.Hour)
        Assert.Equal("03", jc.Umaban)
        Assert.Equal("570", jc.JCInfoAfter.Futan)
        Assert.Equal("01126", jc.JCInfoAfter.KisyuCode)
        Assert.Equal("武豊", jc.JCInfoAfter.KisyuName.TrimEnd)
        Assert.Equal("1", jc.JCInfoAfter.MinaraiCD)

        Dim tc As New JV_TC_INFO
        ' The 4 characters at 36 split into Ji and Fun, which the assert joins back together.
        tc.SetData(Rec(45, 1, "TC1", 12, "2024052605021211", 36, "1550"))
        Assert.Equal("1550", tc.TCInfoAfter.Ji & tc.TCInfoAfter.Fun)

        Dim cc As New JV_CC_INFO
        ' The 6 characters at 36 split into a 4-character distance, 2400, and a 2-character track
        ' code, 24.
        cc.SetData(Rec(50, 1, "CC1", 12, "2024052605021211", 36, "240024"))
        Assert.Equal("2400", cc.CCInfoAfter.Kyori)
        Assert.Equal("24", cc.CCInfoAfter.TruckCd)

        Dim we As New JV_WE_WEATHER
        ' Weather records carry a 14-character id with no race number, so RaceNum stays empty.
        ' TenkoBaba "213" puts the weather code first and the dirt going third.
        we.SetData(Rec(42, 1, "WE1", 12, "20240526050212", 26, "05261210", 34, "1", 35, "213"))
        Assert.Equal("12", we.id.Nichiji)
        Assert.Equal("", we.id.RaceNum)
        Assert.Equal("10", we.HappyoTime.Minute)
        Assert.Equal("1", we.HenkoID)
        Assert.Equal("2", we.TenkoBaba.TenkoCD)
        Assert.Equal("3", we.TenkoBaba.DirtBabaCD)

        Dim wh As New JV_WH_BATAIJYU
        ' The record holds 18 horse entries. The last one begins at 801 with its horse number, and
        ' the weight, sign and change at 839 split as 486, "-" and 004.
        wh.SetData(Rec(847, 1, "WH1", 12, "2024052605021211", 801, "18", 839, "486-004"))
        Assert.Equal(18, wh.BataijyuInfo.Length)
        Assert.Equal("18", wh.BataijyuInfo(17).Umaban)
        Assert.Equal("486", wh.BataijyuInfo(17).BaTaijyu)
        Assert.Equal("-", wh.BataijyuInfo(17).ZogenFugo)
        Assert.Equal("004", wh.BataijyuInfo(17).ZogenSa)
    End Sub

    <Fact>
    Public Sub Image_records_split_the_key_from_the_image_bytes()
        Dim fuku As New FUKU_IMG
        ' The first 60 bytes are the colours key, and whatever follows is the image. When the
        ' record ends after the key, ImageData is an empty array rather than Nothing.
        fuku.SetData(SJIS.GetBytes(Rec(60, 1, "黄，黒縦縞")).Concat(New Byte() {137, 80, 78}).ToArray)
        Assert.Equal("黄，黒縦縞", fuku.Fukusyoku.TrimEnd)
        Assert.Equal(New Byte() {137, 80, 78}, fuku.ImageData)
        fuku.SetData(SJIS.GetBytes(Rec(60, 1, "No_Image")))
        Assert.Empty(fuku.ImageData)

        Dim course As New COURSE_IMG
        ' The course key is 16 characters long, so the image bytes start after byte 16.
        course.SetData(SJIS.GetBytes("2005030105160024").Concat(New Byte() {66, 77}).ToArray)
        Assert.Equal("2005030105160024", course.Course)
        Assert.Equal(New Byte() {66, 77}, course.ImageData)
    End Sub

    <Fact>
    Public Sub Name_indexes_list_the_names_that_start_with_the_search_text()
        Dim db As AMSDatabase.AMSDatabase = NewDb()
        Dim fld() As FieldInfo = Nothing
        ' Index 1 is defined from the field list that JV_UM_UMA_INDEX_1 fills into fld. A result
        ' of 0 means success.
        db.GfnTableCreate("JV_UM_UMA", JV_UM_UMA.GetFieldInfo)
        JV_UM_UMA_INDEX_1.SetFieldInfo(fld)
        Assert.Equal(0, db.GfnTableAddIndex("JV_UM_UMA", 1, fld))
        Dim strNames() As String = {"アグネスタキオン", "アイネスフウジン", "イクイノックス", "アイアンバローズ", "アイ"}
        For i As Integer = 0 To strNames.Length - 1
            ' Blood numbers run from 2019100000 to 2019100004 in array order, so アグネスタキオン holds
            ' 2019100000.
            db.GfnDataWrite("JV_UM_UMA", Rec(1609, 1, "UM1", 12, "201910000" & i, 47, strNames(i)), True)
        Next

        ' frmDBS0010: a keyed read, then the next ones, until the first name without the search text.
        Dim idx As New JV_UM_UMA_INDEX_1
        idx.Initialize()
        idx.Bamei = "アイ"
        idx.SetIndex()
        Dim lstNames As New List(Of String)
        Dim strRec As String = ""
        Dim intMode As Integer = 0
        Dim um As New JV_UM_UMA
        ' intMode is 0 only for the first read and 2 for every read after it. The assert needs the
        ' first read to land on アイ, because a first record without the prefix would end the loop
        ' at once with an empty list.
        Do While db.GfnDataSelect("JV_UM_UMA", 1, idx.stcIndexInfo, CType(2, COMPPARE), CType(intMode, READMODE), strRec) = DB_NORMAL
            um.SetData(strRec)
            If Not um.Bamei.StartsWith("アイ", StringComparison.Ordinal) Then Exit Do
            lstNames.Add(um.Bamei.TrimEnd)
            intMode = 2
        Loop
        Assert.Equal({"アイ", "アイアンバローズ", "アイネスフウジン"}, lstNames)

        ' clsMasterCom: the record of one code through the primary key.
        Dim key As New JV_UM_UMA_INDEX_0
        key.Initialize()
        ' um still holds the record that ended the loop, アグネスタキオン, which follows the アイ names in
        ' index order. So this key is 2019100000, and the exact read must return that horse.
        key.KettoNum = um.KettoNum
        key.SetIndex()
        Assert.Equal(DB_NORMAL, db.GfnDataSelect("JV_UM_UMA", 0, key.stcIndexInfo, COMPPARE.EQUAL, READMODE.READ_KEY_EQUAL, strRec))
        Dim found As New JV_UM_UMA
        found.SetData(strRec)
        Assert.Equal("2019100000", found.KettoNum)
        Assert.Equal("アグネスタキオン", found.Bamei.TrimEnd)

        ' Owners: index 1 is the company name, index 2 the personal one.
        db.GfnTableCreate("JV_BN_BANUSI", JV_BN_BANUSI.GetFieldInfo)
        JV_BN_BANUSI_INDEX_1.SetFieldInfo(fld)
        db.GfnTableAddIndex("JV_BN_BANUSI", 1, fld)
        JV_BN_BANUSI_INDEX_2.SetFieldInfo(fld)
        db.GfnTableAddIndex("JV_BN_BANUSI", 2, fld)
        db.GfnDataWrite("JV_BN_BANUSI", Rec(477, 1, "BN1", 12, "000001", 18, "（株）ミホ", 82, "ミホ"), True)
        db.GfnDataWrite("JV_BN_BANUSI", Rec(477, 1, "BN1", 12, "000002", 18, "ミホノ牧場", 82, "ミホノ"), True)
        Dim bnIdx As New JV_BN_BANUSI_INDEX_1
        bnIdx.Initialize()
        bnIdx.BanusiName_Co = "ミホ"
        bnIdx.SetIndex()
        ' A search for ミホ on the company name passes over （株）ミホ, whose company name starts with
        ' （株）, and finds ミホノ牧場 (000002).
        Assert.Equal(DB_NORMAL, db.GfnDataSelect("JV_BN_BANUSI", 1, bnIdx.stcIndexInfo, CType(2, COMPPARE), READMODE.READ_KEY_EQUAL, strRec))
        Dim bn As New JV_BN_BANUSI
        bn.SetData(strRec)
        Assert.Equal("000002", bn.BanusiCode)
        Dim bnIdx2 As New JV_BN_BANUSI_INDEX_2
        bnIdx2.Initialize()
        bnIdx2.BanusiName = "ミホ"
        bnIdx2.SetIndex()
        ' On the personal name, ミホ matches owner 000001 exactly, ahead of ミホノ.
        Assert.Equal(DB_NORMAL, db.GfnDataSelect("JV_BN_BANUSI", 2, bnIdx2.stcIndexInfo, CType(2, COMPPARE), READMODE.READ_KEY_EQUAL, strRec))
        bn.SetData(strRec)
        Assert.Equal("000001", bn.BanusiCode)
    End Sub

    <Fact>
    Public Sub Change_indexes_read_a_race_or_meeting_day_in_time_order()
        Dim db As AMSDatabase.AMSDatabase = NewDb()
        db.GfnTableCreate("JV_JC_INFO", JV_JC_INFO.GetFieldInfo)
        ' The list holds three changes of race 11 and one of race 12, written out of time order.
        ' Each part gives race, announce time and horse number.
        For Each strPart As String In {"11 05261530 03", "11 05261200 05", "12 05261000 03", "11 05261530 01"}
            Dim strKey() As String = strPart.Split(" "c)
            db.GfnDataWrite("JV_JC_INFO", Rec(161, 1, "JC1", 12, "202405260502" & "12" & strKey(0), 28, strKey(1), 36, strKey(2)), True)
        Next

        ' frmSBH0020: the race's changes from the first on, until a record of another race.
        Dim jcIdx As New JV_JC_INFO_INDEX_0
        jcIdx.Initialize()
        ' Only the race is set in the key, with no time or horse number, so the read starts at
        ' that race's first change.
        jcIdx.Year = "2024" : jcIdx.MonthDay = "0526" : jcIdx.JyoCD = "05" : jcIdx.Kaiji = "02" : jcIdx.Nichiji = "12" : jcIdx.RaceNum = "11"
        jcIdx.SetIndex()
        Dim lstRead As New List(Of String)
        Dim strRec As String = ""
        Dim jc As New JV_JC_INFO
        Dim intMode As Integer = 0
        Do While db.GfnDataSelect("JV_JC_INFO", 0, jcIdx.stcIndexInfo, CType(2, COMPPARE), CType(intMode, READMODE), strRec) = DB_NORMAL
            jc.SetData(strRec)
            If jc.id.RaceNum <> "11" Then Exit Do
            lstRead.Add(jc.HappyoTime.Hour & jc.HappyoTime.Minute & "/" & jc.Umaban)
            intMode = 2
        Loop
        ' Race 11's changes come back ordered by time and then by horse number, with 1200/05 first
        ' even though it was written second. The race 12 record ends the loop.
        Assert.Equal({"1200/05", "1530/01", "1530/03"}, lstRead)

        ' Weather: every notice of the meeting day, whatever the race.
        db.GfnTableCreate("JV_WE_WEATHER", JV_WE_WEATHER.GetFieldInfo)
        ' Two notices are written for day 12 and one for day 11, and the 1210 notice is written
        ' before the 0900 one.
        db.GfnDataWrite("JV_WE_WEATHER", Rec(42, 1, "WE1", 12, "20240526050212", 26, "05261210", 34, "3", 35, "111"), True)
        db.GfnDataWrite("JV_WE_WEATHER", Rec(42, 1, "WE1", 12, "20240526050211", 26, "05250900", 34, "1", 35, "222"), True)
        db.GfnDataWrite("JV_WE_WEATHER", Rec(42, 1, "WE1", 12, "20240526050212", 26, "05260900", 34, "1", 35, "322"), True)
        Dim weIdx As New JV_WE_WEATHER_INDEX_0
        weIdx.Initialize()
        weIdx.Year = "2024" : weIdx.MonthDay = "0526" : weIdx.JyoCD = "05" : weIdx.Kaiji = "02" : weIdx.Nichiji = "12"
        weIdx.SetIndex()
        Dim we As New JV_WE_WEATHER
        ' The keyed read on the day gets the 0900 notice first, and NEXT then gets the 1210 one.
        ' So notices come back in time order, not write order, and the day 11 notice is never
        ' read.
        Assert.Equal(DB_NORMAL, db.GfnDataSelect("JV_WE_WEATHER", 0, weIdx.stcIndexInfo, CType(2, COMPPARE), READMODE.READ_KEY_EQUAL, strRec))
        we.SetData(strRec)
        Assert.Equal("0900", we.HappyoTime.Hour & we.HappyoTime.Minute)
        Assert.Equal(DB_NORMAL, db.GfnDataSelect("JV_WE_WEATHER", 0, weIdx.stcIndexInfo, CType(2, COMPPARE), READMODE.NEXT, strRec))
        we.SetData(strRec)
        Assert.Equal("1210", we.HappyoTime.Hour & we.HappyoTime.Minute)
    End Sub

End Class
