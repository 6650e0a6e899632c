' JV-Data record structures of the masters (UM, KS, CH, BN, BR, HN, BT, HY), the real-time change
' records (AV, JC, TC, CC, WE, WH) and the image records FUKU_IMG and COURSE_IMG. Helper B's part of
' JVLink_Stluct, to be merged into that module. Positions are 1-based byte offsets of the JV-Data
' format; fields the program never reads are left out and their bytes skipped. Shared nested
' structures (RECORD_ID, RACE_ID, YMD, MDHM, TENKO_BABA_INFO, CHAKUKAISU*_INFO, SEI_RUIKEI_INFO,
' HON_ZEN_RUIKEISEI_INFO, SAIKIN_JYUSYO_INFO, HATUKIJYO_INFO, HATUSYORI_INFO, KETTO3_INFO) are in
' JVLink_Stluct.vb. Initialize is SetData of an empty record: every text "", every array at its size.
' GetFieldInfo is the table definition: key and index fields by name, the rest as "Rest".
Namespace UmaJVData

    Public Module JVLink_Stluct_B

        ''' <summary>A field of a table definition (GetFieldInfo).</summary>
        Private Function DefField(ByVal strName As String, ByVal intLen As Integer, Optional ByVal blnPrimary As Boolean = False) As AmsDb.AmsDb.DataFieldInfo
            Return AMSDatabase.AMSDatabase.GfnSetFieldInfo(strName, intLen, If(blnPrimary, AmsDb.AmsDb.PRIMARY_KEY.PRIMARY, AmsDb.AmsDb.PRIMARY_KEY.NOT_PRIMARY))
        End Function

        ''' <summary>The bytes of a record from the 1-based position VintPos to its end.</summary>
        Private Function BytesFrom(ByVal VbytData() As Byte, ByVal VintPos As Integer) As Byte()
            If VbytData Is Nothing OrElse VbytData.Length < VintPos Then Return New Byte() {}
            Dim bytResult(VbytData.Length - VintPos) As Byte
            Array.Copy(VbytData, VintPos - 1, bytResult, 0, bytResult.Length)
            Return bytResult
        End Function

#Region "Masters"

        ''' <summary>競走馬マスタ UM (1609)</summary>
        Public Structure JV_UM_UMA
            Public head As RECORD_ID                        '1
            Public KettoNum As String                       '12 10 血統登録番号
            Public DelKubun As String                       '22 1 競走馬抹消区分
            Public RegDate As YMD                           '23 競走馬登録年月日
            Public DelDate As YMD                           '31 競走馬抹消年月日
            Public BirthDate As YMD                         '39 生年月日
            Public Bamei As String                          '47 36
            Public BameiKana As String                      '83 36
            Public BameiEng As String                       '119 60
            Public UmaKigoCD As String                      '199 2 (179 在きゅうフラグ, 180 予備 19)
            Public SexCD As String                          '201 1
            Public HinsyuCD As String                       '202 1
            Public KeiroCD As String                        '203 2
            Public Ketto3Info() As KETTO3_INFO              '205 46 x 14 (父,母,父父,父母,母父,母母,…)
            Public TozaiCD As String                        '849 1
            Public ChokyosiCode As String                   '850 5
            Public ChokyosiRyakusyo As String               '855 8
            Public Syotai As String                         '863 20 招待地域名
            Public BreederCode As String                    '883 8
            Public BreederName As String                    '891 72 生産者名(法人格無)
            Public SanchiName As String                     '963 20
            Public BanusiCode As String                     '983 6
            Public BanusiName As String                     '989 64 馬主名(法人格無)
            Public RuikeiHonsyoHeiti As String              '1053 9 平地本賞金累計 (百円)
            Public RuikeiHonsyoSyogai As String             '1062 9
            Public RuikeiFukaHeichi As String               '1071 9
            Public RuikeiFukaSyogai As String               '1080 9
            Public RuikeiSyutokuHeichi As String            '1089 9
            Public RuikeiSyutokuSyogai As String            '1098 9
            Public ChakuSogo As CHAKUKAISU3_INFO            '1107 総合着回数
            Public ChakuChuo As CHAKUKAISU3_INFO            '1125 中央合計着回数
            Public ChakuKaisuBa() As CHAKUKAISU3_INFO       '1143 18 x 7 芝直,芝右,芝左,ダ直,ダ右,ダ左,障害
            Public ChakuKaisuJyotai() As CHAKUKAISU3_INFO   '1269 18 x 12 芝良…不,ダ良…不,障良…不
            Public ChakuKaisuKyori() As CHAKUKAISU3_INFO    '1485 18 x 6 芝1600以下,芝2200以下,芝2200超,ダ(同)
            Public Kyakusitu() As String                    '1593 3 x 4 逃げ,先行,差し,追込

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                KettoNum = MidB(bytData, 12, 10)
                DelKubun = MidB(bytData, 22, 1)
                RegDate.SetData(bytData, 23)
                DelDate.SetData(bytData, 31)
                BirthDate.SetData(bytData, 39)
                Bamei = MidB(bytData, 47, 36)
                BameiKana = MidB(bytData, 83, 36)
                BameiEng = MidB(bytData, 119, 60)
                UmaKigoCD = MidB(bytData, 199, 2)
                SexCD = MidB(bytData, 201, 1)
                HinsyuCD = MidB(bytData, 202, 1)
                KeiroCD = MidB(bytData, 203, 2)
                ReDim Ketto3Info(13)
                For i As Integer = 0 To 13
                    Ketto3Info(i).SetData(bytData, 205 + KETTO3_INFO.SIZE * i)
                Next
                TozaiCD = MidB(bytData, 849, 1)
                ChokyosiCode = MidB(bytData, 850, 5)
                ChokyosiRyakusyo = MidB(bytData, 855, 8)
                Syotai = MidB(bytData, 863, 20)
                BreederCode = MidB(bytData, 883, 8)
                BreederName = MidB(bytData, 891, 72)
                SanchiName = MidB(bytData, 963, 20)
                BanusiCode = MidB(bytData, 983, 6)
                BanusiName = MidB(bytData, 989, 64)
                RuikeiHonsyoHeiti = MidB(bytData, 1053, 9)
                RuikeiHonsyoSyogai = MidB(bytData, 1062, 9)
                RuikeiFukaHeichi = MidB(bytData, 1071, 9)
                RuikeiFukaSyogai = MidB(bytData, 1080, 9)
                RuikeiSyutokuHeichi = MidB(bytData, 1089, 9)
                RuikeiSyutokuSyogai = MidB(bytData, 1098, 9)
                ChakuSogo.SetData(bytData, 1107)
                ChakuChuo.SetData(bytData, 1125)
                ReDim ChakuKaisuBa(6)
                For i As Integer = 0 To 6
                    ChakuKaisuBa(i).SetData(bytData, 1143 + CHAKUKAISU3_INFO.SIZE * i)
                Next
                ReDim ChakuKaisuJyotai(11)
                For i As Integer = 0 To 11
                    ChakuKaisuJyotai(i).SetData(bytData, 1269 + CHAKUKAISU3_INFO.SIZE * i)
                Next
                ReDim ChakuKaisuKyori(5)
                For i As Integer = 0 To 5
                    ChakuKaisuKyori(i).SetData(bytData, 1485 + CHAKUKAISU3_INFO.SIZE * i)
                Next
                ReDim Kyakusitu(3)
                For i As Integer = 0 To 3
                    Kyakusitu(i) = MidB(bytData, 1593 + 3 * i, 3)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("KettoNum", 10, True), DefField("Filler1", 25), DefField("Bamei", 36),
                        DefField("Rest", 1609 - 82)}
            End Function
        End Structure

        ''' <summary>騎手マスタ KS (4173)</summary>
        Public Structure JV_KS_KISYU
            Public head As RECORD_ID                        '1
            Public KisyuCode As String                      '12 5
            Public DelKubun As String                       '17 1 騎手抹消区分
            Public IssueDate As YMD                         '18 騎手免許交付年月日
            Public DelDate As YMD                           '26 騎手免許抹消年月日
            Public BirthDate As YMD                         '34
            Public KisyuName As String                      '42 34 (76 予備 34)
            Public KisyuNameKana As String                  '110 30
            Public KisyuRyakusyo As String                  '140 8
            Public KisyuNameEng As String                   '148 80
            Public SexCD As String                          '228 1
            Public SikakuCD As String                       '229 1 騎乗資格コード
            Public MinaraiCD As String                      '230 1 騎手見習コード
            Public TozaiCD As String                        '231 1
            Public Syotai As String                         '232 20 招待地域名
            Public ChokyosiCode As String                   '252 5 所属調教師コード
            Public ChokyosiRyakusyo As String               '257 8
            Public HatuKiJyo() As HATUKIJYO_INFO            '265 67 x 2 (平地,障害)
            Public HatuSyori() As HATUSYORI_INFO            '399 64 x 2 (平地,障害)
            Public SaikinJyusyo() As SAIKIN_JYUSYO_INFO     '527 163 x 3
            Public HonZenRuikei() As HON_ZEN_RUIKEISEI_INFO '1016 1052 x 3 (本年,前年,累計)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                KisyuCode = MidB(bytData, 12, 5)
                DelKubun = MidB(bytData, 17, 1)
                IssueDate.SetData(bytData, 18)
                DelDate.SetData(bytData, 26)
                BirthDate.SetData(bytData, 34)
                KisyuName = MidB(bytData, 42, 34)
                KisyuNameKana = MidB(bytData, 110, 30)
                KisyuRyakusyo = MidB(bytData, 140, 8)
                KisyuNameEng = MidB(bytData, 148, 80)
                SexCD = MidB(bytData, 228, 1)
                SikakuCD = MidB(bytData, 229, 1)
                MinaraiCD = MidB(bytData, 230, 1)
                TozaiCD = MidB(bytData, 231, 1)
                Syotai = MidB(bytData, 232, 20)
                ChokyosiCode = MidB(bytData, 252, 5)
                ChokyosiRyakusyo = MidB(bytData, 257, 8)
                ReDim HatuKiJyo(1)
                ReDim HatuSyori(1)
                For i As Integer = 0 To 1
                    HatuKiJyo(i).SetData(bytData, 265 + HATUKIJYO_INFO.SIZE * i)
                    HatuSyori(i).SetData(bytData, 399 + HATUSYORI_INFO.SIZE * i)
                Next
                ReDim SaikinJyusyo(2)
                ReDim HonZenRuikei(2)
                For i As Integer = 0 To 2
                    SaikinJyusyo(i).SetData(bytData, 527 + SAIKIN_JYUSYO_INFO.SIZE * i)
                    HonZenRuikei(i).SetData(bytData, 1016 + HON_ZEN_RUIKEISEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("KisyuCode", 5, True), DefField("Filler1", 25), DefField("KisyuName", 34),
                        DefField("Rest", 4173 - 75)}
            End Function
        End Structure

        ''' <summary>調教師マスタ CH (3862)</summary>
        Public Structure JV_CH_CHOKYOSI
            Public head As RECORD_ID                        '1
            Public ChokyosiCode As String                   '12 5
            Public DelKubun As String                       '17 1
            Public IssueDate As YMD                         '18 調教師免許交付年月日
            Public DelDate As YMD                           '26 調教師免許抹消年月日
            Public BirthDate As YMD                         '34
            Public ChokyosiName As String                   '42 34
            Public ChokyosiNameKana As String               '76 30
            Public ChokyosiRyakusyo As String               '106 8
            Public ChokyosiNameEng As String                '114 80
            Public SexCD As String                          '194 1
            Public TozaiCD As String                        '195 1
            Public Syotai As String                         '196 20
            Public SaikinJyusyo() As SAIKIN_JYUSYO_INFO     '216 163 x 3
            Public HonZenRuikei() As HON_ZEN_RUIKEISEI_INFO '705 1052 x 3 (本年,前年,累計)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                ChokyosiCode = MidB(bytData, 12, 5)
                DelKubun = MidB(bytData, 17, 1)
                IssueDate.SetData(bytData, 18)
                DelDate.SetData(bytData, 26)
                BirthDate.SetData(bytData, 34)
                ChokyosiName = MidB(bytData, 42, 34)
                ChokyosiNameKana = MidB(bytData, 76, 30)
                ChokyosiRyakusyo = MidB(bytData, 106, 8)
                ChokyosiNameEng = MidB(bytData, 114, 80)
                SexCD = MidB(bytData, 194, 1)
                TozaiCD = MidB(bytData, 195, 1)
                Syotai = MidB(bytData, 196, 20)
                ReDim SaikinJyusyo(2)
                ReDim HonZenRuikei(2)
                For i As Integer = 0 To 2
                    SaikinJyusyo(i).SetData(bytData, 216 + SAIKIN_JYUSYO_INFO.SIZE * i)
                    HonZenRuikei(i).SetData(bytData, 705 + HON_ZEN_RUIKEISEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("ChokyosiCode", 5, True), DefField("Filler1", 25), DefField("ChokyosiName", 34),
                        DefField("Rest", 3862 - 75)}
            End Function
        End Structure

        ''' <summary>馬主マスタ BN (477)</summary>
        Public Structure JV_BN_BANUSI
            Public head As RECORD_ID                        '1
            Public BanusiCode As String                     '12 6
            Public BanusiName_Co As String                  '18 64 馬主名(法人格有)
            Public BanusiName As String                     '82 64 馬主名(法人格無)
            Public BanusiNameKana As String                 '146 50
            Public BanusiNameEng As String                  '196 100
            Public Fukusyoku As String                      '296 60 服色標示
            Public HonRuikei() As SEI_RUIKEI_INFO           '356 60 x 2 (本年,累計)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                BanusiCode = MidB(bytData, 12, 6)
                BanusiName_Co = MidB(bytData, 18, 64)
                BanusiName = MidB(bytData, 82, 64)
                BanusiNameKana = MidB(bytData, 146, 50)
                BanusiNameEng = MidB(bytData, 196, 100)
                Fukusyoku = MidB(bytData, 296, 60)
                ReDim HonRuikei(1)
                For i As Integer = 0 To 1
                    HonRuikei(i).SetData(bytData, 356 + SEI_RUIKEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("BanusiCode", 6, True), DefField("BanusiName_Co", 64), DefField("BanusiName", 64),
                        DefField("Rest", 477 - 145)}
            End Function
        End Structure

        ''' <summary>生産者マスタ BR (545)</summary>
        Public Structure JV_BR_BREEDER
            Public head As RECORD_ID                        '1
            Public BreederCode As String                    '12 8
            Public BreederName_Co As String                 '20 72 生産者名(法人格有)
            Public BreederName As String                    '92 72 生産者名(法人格無)
            Public BreederNameKana As String                '164 72
            Public BreederNameEng As String                 '236 168
            Public Address As String                        '404 20 生産者住所自治省名
            Public HonRuikei() As SEI_RUIKEI_INFO           '424 60 x 2 (本年,累計)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                BreederCode = MidB(bytData, 12, 8)
                BreederName_Co = MidB(bytData, 20, 72)
                BreederName = MidB(bytData, 92, 72)
                BreederNameKana = MidB(bytData, 164, 72)
                BreederNameEng = MidB(bytData, 236, 168)
                Address = MidB(bytData, 404, 20)
                ReDim HonRuikei(1)
                For i As Integer = 0 To 1
                    HonRuikei(i).SetData(bytData, 424 + SEI_RUIKEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("BreederCode", 8, True), DefField("BreederName_Co", 72), DefField("BreederName", 72),
                        DefField("Rest", 545 - 163)}
            End Function
        End Structure

        ''' <summary>繁殖馬マスタ HN (251)</summary>
        Public Structure JV_HN_HANSYOKU
            Public head As RECORD_ID                        '1
            Public HansyokuNum As String                    '12 10 繁殖登録番号 (22 予備 8)
            Public KettoNum As String                       '30 10 (40 予備 1)
            Public Bamei As String                          '41 36
            Public BameiKana As String                      '77 40
            Public BameiEng As String                       '117 80
            Public BirthYear As String                      '197 4
            Public SexCD As String                          '201 1
            Public HinsyuCD As String                       '202 1
            Public KeiroCD As String                        '203 2
            Public HansyokuMochiKubun As String             '205 1 繁殖馬持込区分
            Public ImportYear As String                     '206 4
            Public SanchiName As String                     '210 20
            Public HansyokuFNum As String                   '230 10 父馬繁殖登録番号
            Public HansyokuMNum As String                   '240 10 母馬繁殖登録番号

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                HansyokuNum = MidB(bytData, 12, 10)
                KettoNum = MidB(bytData, 30, 10)
                Bamei = MidB(bytData, 41, 36)
                BameiKana = MidB(bytData, 77, 40)
                BameiEng = MidB(bytData, 117, 80)
                BirthYear = MidB(bytData, 197, 4)
                SexCD = MidB(bytData, 201, 1)
                HinsyuCD = MidB(bytData, 202, 1)
                KeiroCD = MidB(bytData, 203, 2)
                HansyokuMochiKubun = MidB(bytData, 205, 1)
                ImportYear = MidB(bytData, 206, 4)
                SanchiName = MidB(bytData, 210, 20)
                HansyokuFNum = MidB(bytData, 230, 10)
                HansyokuMNum = MidB(bytData, 240, 10)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("HansyokuNum", 10, True), DefField("Filler1", 19), DefField("Bamei", 36),
                        DefField("Rest", 251 - 76)}
            End Function
        End Structure

        ''' <summary>系統情報 BT (6889)</summary>
        Public Structure JV_BT_KEITO
            Public head As RECORD_ID                        '1
            Public HansyokuNum As String                    '12 10 (22 系統ID 30)
            Public KeitoName As String                      '52 36
            Public KeitoEx As String                        '88 6800 系統説明

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                HansyokuNum = MidB(bytData, 12, 10)
                KeitoName = MidB(bytData, 52, 36)
                KeitoEx = MidB(bytData, 88, 6800)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("HansyokuNum", 10, True), DefField("Filler1", 30), DefField("KeitoName", 36),
                        DefField("Rest", 6889 - 87)}
            End Function
        End Structure

        ''' <summary>馬名の意味由来 HY (123)</summary>
        Public Structure JV_HY_BAMEIORIGIN
            Public head As RECORD_ID                        '1
            Public KettoNum As String                       '12 10 (22 馬名 36)
            Public Origin As String                         '58 64

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                KettoNum = MidB(bytData, 12, 10)
                Origin = MidB(bytData, 58, 64)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("KettoNum", 10, True), DefField("Rest", 123 - 21)}
            End Function
        End Structure

#End Region

#Region "Real-time changes"

        ''' <summary>RACE_ID as table fields (bytes 12-27), all of the primary key.</summary>
        Private Function RaceKeyFields() As AmsDb.AmsDb.DataFieldInfo()
            Return {DefField("Year", 4, True), DefField("MonthDay", 4, True), DefField("JyoCD", 2, True),
                    DefField("Kaiji", 2, True), DefField("Nichiji", 2, True), DefField("RaceNum", 2, True)}
        End Function

        ''' <summary>Head fields, then the race key, then VstcMore.</summary>
        Private Function RaceTableFields(ByVal ParamArray VstcMore() As AmsDb.AmsDb.DataFieldInfo) As AmsDb.AmsDb.DataFieldInfo()
            Dim stcHead() As AmsDb.AmsDb.DataFieldInfo = {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8)}
            Return stcHead.Concat(RaceKeyFields()).Concat(VstcMore).ToArray
        End Function

        ''' <summary>出走取消・競走除外 AV (78). The table keeps one record per race and horse number.</summary>
        Public Structure JV_AV_INFO
            Public head As RECORD_ID                        '1 (DataKubun 1 出走取消, 2 競走除外)
            Public id As RACE_ID                            '12
            Public HappyoTime As MDHM                       '28
            Public Umaban As String                         '36 2 (38 馬名 36, 74 事由区分 3)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                Umaban = MidB(bytData, 36, 2)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(DefField("HappyoTime", 8), DefField("Umaban", 2, True), DefField("Rest", 78 - 37))
            End Function
        End Structure

        ''' <summary>騎手変更の変更後・変更前 (43)</summary>
        Public Structure JC_INFO
            Public Const SIZE As Integer = 43
            Public Futan As String          '3 負担重量 (0.1kg)
            Public KisyuCode As String      '5
            Public KisyuName As String      '34
            Public MinaraiCD As String      '1
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Futan = MidB(bytData, intPos, 3)
                KisyuCode = MidB(bytData, intPos + 3, 5)
                KisyuName = MidB(bytData, intPos + 8, 34)
                MinaraiCD = MidB(bytData, intPos + 42, 1)
            End Sub
        End Structure

        ''' <summary>騎手変更 JC (161). The table keeps every change: race, announcement time, horse number.</summary>
        Public Structure JV_JC_INFO
            Public head As RECORD_ID                        '1
            Public id As RACE_ID                            '12
            Public HappyoTime As MDHM                       '28
            Public Umaban As String                         '36 2 (38 馬名 36)
            Public JCInfoAfter As JC_INFO                   '74 変更後 (117 変更前)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                Umaban = MidB(bytData, 36, 2)
                JCInfoAfter.SetData(bytData, 74)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(DefField("HappyoTime", 8, True), DefField("Umaban", 2, True), DefField("Rest", 161 - 37))
            End Function
        End Structure

        ''' <summary>発走時刻 (4)</summary>
        Public Structure TC_INFO
            Public Const SIZE As Integer = 4
            Public Ji As String             '2
            Public Fun As String            '2
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Ji = MidB(bytData, intPos, 2)
                Fun = MidB(bytData, intPos + 2, 2)
            End Sub
        End Structure

        ''' <summary>発走時刻変更 TC (45). One record per race: a later change replaces the earlier.</summary>
        Public Structure JV_TC_INFO
            Public head As RECORD_ID                        '1
            Public id As RACE_ID                            '12
            Public HappyoTime As MDHM                       '28
            Public TCInfoAfter As TC_INFO                   '36 変更後 (40 変更前)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                TCInfoAfter.SetData(bytData, 36)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(DefField("Rest", 45 - 27))
            End Function
        End Structure

        ''' <summary>コース (6): 距離, トラックコード</summary>
        Public Structure CC_INFO
            Public Const SIZE As Integer = 6
            Public Kyori As String          '4
            Public TruckCd As String        '2
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Kyori = MidB(bytData, intPos, 4)
                TruckCd = MidB(bytData, intPos + 4, 2)
            End Sub
        End Structure

        ''' <summary>コース変更 CC (50). One record per race.</summary>
        Public Structure JV_CC_INFO
            Public head As RECORD_ID                        '1
            Public id As RACE_ID                            '12
            Public HappyoTime As MDHM                       '28
            Public CCInfoAfter As CC_INFO                   '36 変更後 (42 変更前, 48 事由 1)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                CCInfoAfter.SetData(bytData, 36)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(DefField("Rest", 50 - 27))
            End Function
        End Structure

        ''' <summary>
        ''' 天候馬場状態 WE (42). Its race key has no race number (id.RaceNum stays ""): the notices of
        ''' a meeting day, kept in announcement time order.
        ''' </summary>
        Public Structure JV_WE_WEATHER
            Public head As RECORD_ID                        '1
            Public id As RACE_ID                            '12 Year 4, MonthDay 4, JyoCD 2, Kaiji 2, Nichiji 2
            Public HappyoTime As MDHM                       '26
            Public HenkoID As String                        '34 1 (1 天候馬場, 2 天候, 3 馬場)
            Public TenkoBaba As TENKO_BABA_INFO             '35 変更後 (38 変更前)

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                id.Year = MidB(bytData, 12, 4)
                id.MonthDay = MidB(bytData, 16, 4)
                id.JyoCD = MidB(bytData, 20, 2)
                id.Kaiji = MidB(bytData, 22, 2)
                id.Nichiji = MidB(bytData, 24, 2)
                id.RaceNum = ""
                HappyoTime.SetData(bytData, 26)
                HenkoID = MidB(bytData, 34, 1)
                TenkoBaba.SetData(bytData, 35)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("RecordSpec", 2), DefField("DataKubun", 1), DefField("MakeDate", 8),
                        DefField("Year", 4, True), DefField("MonthDay", 4, True), DefField("JyoCD", 2, True),
                        DefField("Kaiji", 2, True), DefField("Nichiji", 2, True),
                        DefField("HappyoTime", 8, True), DefField("HenkoID", 1, True), DefField("Rest", 42 - 34)}
            End Function
        End Structure

        ''' <summary>馬体重 (45)</summary>
        Public Structure BATAIJYU_INFO
            Public Const SIZE As Integer = 45
            Public Umaban As String         '2
            Public BaTaijyu As String       '3 (2 の後に馬名 36)
            Public ZogenFugo As String      '1
            Public ZogenSa As String        '3
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Umaban = MidB(bytData, intPos, 2)
                BaTaijyu = MidB(bytData, intPos + 38, 3)
                ZogenFugo = MidB(bytData, intPos + 41, 1)
                ZogenSa = MidB(bytData, intPos + 42, 3)
            End Sub
        End Structure

        ''' <summary>馬体重 WH (847). One record per race: 18 horses in horse number order.</summary>
        Public Structure JV_WH_BATAIJYU
            Public head As RECORD_ID                        '1
            Public id As RACE_ID                            '12
            Public HappyoTime As MDHM                       '28
            Public BataijyuInfo() As BATAIJYU_INFO          '36 45 x 18

            Public Sub Initialize()
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                SetBytes(AMSDatabase.AMSDatabase.Str2Byte(strBuff))
            End Sub

            Private Sub SetBytes(ByVal bytData() As Byte)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                ReDim BataijyuInfo(17)
                For i As Integer = 0 To 17
                    BataijyuInfo(i).SetData(bytData, 36 + BATAIJYU_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(DefField("Rest", 847 - 27))
            End Function
        End Structure

#End Region

#Region "Images"

        ''' <summary>勝負服画像 FUKU_IMG: 服色標示 (60), then the image file bytes to the end.</summary>
        Public Structure FUKU_IMG
            Public Fukusyoku As String      '1 60
            Public ImageData() As Byte      '61 -

            Public Sub Initialize()
                SetData(New Byte() {})
            End Sub

            Public Sub SetData(ByRef bytData() As Byte)
                Fukusyoku = MidB(bytData, 1, 60)
                ImageData = BytesFrom(bytData, 61)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("Fukusyoku", 60, True), DefField("Rest", 1)}
            End Function
        End Structure

        ''' <summary>
        ''' コース図 COURSE_IMG: key (16) = コース改修年月日 8, 競馬場コード 2, 距離 4, トラックコード 2,
        ''' then the image file bytes to the end.
        ''' </summary>
        Public Structure COURSE_IMG
            Public Course As String         '1 16
            Public ImageData() As Byte      '17 -

            Public Sub Initialize()
                SetData(New Byte() {})
            End Sub

            Public Sub SetData(ByRef bytData() As Byte)
                Course = MidB(bytData, 1, 16)
                ImageData = BytesFrom(bytData, 17)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return {DefField("Course", 16, True), DefField("Rest", 1)}
            End Function
        End Structure

#End Region

    End Module

End Namespace
