' JV-Data record structures (JVLink_Stluct): the records JvLinkConnect stores in the JV_* tables
' and the screens read back. Each record is fixed-width Shift_JIS text; positions are 1-based byte
' offsets as in the JV-Data format. Shared nested structures come first; each has Initialize,
' SetData(bytes, position) and SIZE (its width in bytes).
Namespace UmaJVData

    Public Module JVLink_Stluct

        ''' <summary>VintLen bytes from the 1-based byte position VintPos ("" past the end).</summary>
        Friend Function MidB(ByVal VbytData() As Byte, ByVal VintPos As Integer, ByVal VintLen As Integer) As String
            Return AMSDatabase.AMSDatabase.MidB2S(VbytData, VintPos, VintLen)
        End Function

        ''' <summary>A table field for GetFieldInfo (VblnKey: part of the primary key).</summary>
        Friend Function Fld(ByVal VstrName As String, ByVal VintLen As Integer, Optional ByVal VblnKey As Boolean = False) As AmsDb.AmsDb.DataFieldInfo
            Return AMSDatabase.AMSDatabase.GfnSetFieldInfo(VstrName, VintLen,
                If(VblnKey, AmsDb.AmsDb.PRIMARY_KEY.PRIMARY, AmsDb.AmsDb.PRIMARY_KEY.NOT_PRIMARY))
        End Function

        ''' <summary>
        ''' The table definition of a record of VintLength bytes: the given fields from byte 1 on,
        ''' then "Rest" for the remaining bytes (at least 1).
        ''' </summary>
        Friend Function TableFields(ByVal VintLength As Integer, ByVal ParamArray VstcFields() As AmsDb.AmsDb.DataFieldInfo) As AmsDb.AmsDb.DataFieldInfo()
            Dim lstFields As New List(Of AmsDb.AmsDb.DataFieldInfo)(VstcFields)
            lstFields.Add(Fld("Rest", Math.Max(1, VintLength - VstcFields.Sum(Function(f) f.intLength))))
            Return lstFields.ToArray
        End Function

        ''' <summary>
        ''' Table fields of a race record: the head (RecordSpec, DataKubun, MakeDate, bytes 1-11),
        ''' the race key Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum (12-27, primary), then the
        ''' given fields and "Rest".
        ''' </summary>
        Friend Function RaceTableFields(ByVal VintLength As Integer, ByVal ParamArray VstcFields() As AmsDb.AmsDb.DataFieldInfo) As AmsDb.AmsDb.DataFieldInfo()
            Dim lstFields As New List(Of AmsDb.AmsDb.DataFieldInfo) From {
                Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                Fld("Year", 4, True), Fld("MonthDay", 4, True), Fld("JyoCD", 2, True),
                Fld("Kaiji", 2, True), Fld("Nichiji", 2, True), Fld("RaceNum", 2, True)}
            lstFields.AddRange(VstcFields)
            Return TableFields(VintLength, lstFields.ToArray)
        End Function

#Region "Shared nested structures"

        ''' <summary>年月日 (8)</summary>
        Public Structure YMD
            Public Const SIZE As Integer = 8
            Public Year As String       '4
            Public Month As String      '2
            Public Day As String        '2
            Public Sub Initialize()
                Year = "" : Month = "" : Day = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Year = MidB(bytData, intPos, 4)
                Month = MidB(bytData, intPos + 4, 2)
                Day = MidB(bytData, intPos + 6, 2)
            End Sub
        End Structure

        ''' <summary>月日時分 (8)</summary>
        Public Structure MDHM
            Public Const SIZE As Integer = 8
            Public Month As String      '2
            Public Day As String        '2
            Public Hour As String       '2
            Public Minute As String     '2
            Public Sub Initialize()
                Month = "" : Day = "" : Hour = "" : Minute = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Month = MidB(bytData, intPos, 2)
                Day = MidB(bytData, intPos + 2, 2)
                Hour = MidB(bytData, intPos + 4, 2)
                Minute = MidB(bytData, intPos + 6, 2)
            End Sub
        End Structure

        ''' <summary>レコードヘッダ (11): レコード種別ID, データ区分, データ作成年月日</summary>
        Public Structure RECORD_ID
            Public Const SIZE As Integer = 11
            Public RecordSpec As String '2
            Public DataKubun As String  '1
            Public MakeDate As YMD      '8
            Public Sub Initialize()
                RecordSpec = "" : DataKubun = ""
                MakeDate.Initialize()
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                RecordSpec = MidB(bytData, intPos, 2)
                DataKubun = MidB(bytData, intPos + 2, 1)
                MakeDate.SetData(bytData, intPos + 3)
            End Sub
        End Structure

        ''' <summary>競走識別情報 (16)</summary>
        Public Structure RACE_ID
            Public Const SIZE As Integer = 16
            Public Year As String       '4 開催年
            Public MonthDay As String   '4 開催月日
            Public JyoCD As String      '2 競馬場コード
            Public Kaiji As String      '2 開催回
            Public Nichiji As String    '2 開催日目
            Public RaceNum As String    '2 レース番号
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Year = MidB(bytData, intPos, 4)
                MonthDay = MidB(bytData, intPos + 4, 4)
                JyoCD = MidB(bytData, intPos + 8, 2)
                Kaiji = MidB(bytData, intPos + 10, 2)
                Nichiji = MidB(bytData, intPos + 12, 2)
                RaceNum = MidB(bytData, intPos + 14, 2)
            End Sub
        End Structure

        ''' <summary>競走名情報 (587)</summary>
        Public Structure RACE_INFO
            Public Const SIZE As Integer = 587
            Public YoubiCD As String    '1 曜日コード
            Public TokuNum As String    '4 特別競走番号
            Public Hondai As String     '60 競走名本題
            Public Fukudai As String    '60 競走名副題
            Public Kakko As String      '60 競走名カッコ内
            Public HondaiEng As String  '120
            Public FukudaiEng As String '120
            Public KakkoEng As String   '120
            Public Ryakusyo10 As String '20
            Public Ryakusyo6 As String  '12
            Public Ryakusyo3 As String  '6
            Public Kubun As String      '1 競走名区分
            Public Nkai As String       '3 重賞回次
            Public Sub Initialize()
                YoubiCD = "" : TokuNum = "" : Hondai = "" : Fukudai = "" : Kakko = ""
                HondaiEng = "" : FukudaiEng = "" : KakkoEng = ""
                Ryakusyo10 = "" : Ryakusyo6 = "" : Ryakusyo3 = "" : Kubun = "" : Nkai = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                YoubiCD = MidB(bytData, intPos, 1)
                TokuNum = MidB(bytData, intPos + 1, 4)
                Hondai = MidB(bytData, intPos + 5, 60)
                Fukudai = MidB(bytData, intPos + 65, 60)
                Kakko = MidB(bytData, intPos + 125, 60)
                HondaiEng = MidB(bytData, intPos + 185, 120)
                FukudaiEng = MidB(bytData, intPos + 305, 120)
                KakkoEng = MidB(bytData, intPos + 425, 120)
                Ryakusyo10 = MidB(bytData, intPos + 545, 20)
                Ryakusyo6 = MidB(bytData, intPos + 565, 12)
                Ryakusyo3 = MidB(bytData, intPos + 577, 6)
                Kubun = MidB(bytData, intPos + 583, 1)
                Nkai = MidB(bytData, intPos + 584, 3)
            End Sub
        End Structure

        ''' <summary>競走条件 (21): 種別, 記号, 重量種別, 競走条件コード(5: 2歳,3歳,4歳,5歳以上,最若年)</summary>
        Public Structure RACE_JYOKEN
            Public Const SIZE As Integer = 21
            Public SyubetuCD As String  '2
            Public KigoCD As String     '3
            Public JyuryoCD As String   '1
            Public JyokenCD() As String '3 x 5
            Public Sub Initialize()
                SyubetuCD = "" : KigoCD = "" : JyuryoCD = ""
                ReDim JyokenCD(4)
                For i As Integer = 0 To 4
                    JyokenCD(i) = ""
                Next
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                SyubetuCD = MidB(bytData, intPos, 2)
                KigoCD = MidB(bytData, intPos + 2, 3)
                JyuryoCD = MidB(bytData, intPos + 5, 1)
                ReDim JyokenCD(4)
                For i As Integer = 0 To 4
                    JyokenCD(i) = MidB(bytData, intPos + 6 + 3 * i, 3)
                Next
            End Sub
        End Structure

        ''' <summary>天候・馬場状態 (3)</summary>
        Public Structure TENKO_BABA_INFO
            Public Const SIZE As Integer = 3
            Public TenkoCD As String    '1
            Public SibaBabaCD As String '1
            Public DirtBabaCD As String '1
            Public Sub Initialize()
                TenkoCD = "" : SibaBabaCD = "" : DirtBabaCD = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                TenkoCD = MidB(bytData, intPos, 1)
                SibaBabaCD = MidB(bytData, intPos + 1, 1)
                DirtBabaCD = MidB(bytData, intPos + 2, 1)
            End Sub
        End Structure

        ''' <summary>着回数 3桁 x 6 (18): 1着,2着,3着,4着,5着,着外</summary>
        Public Structure CHAKUKAISU3_INFO
            Public Const SIZE As Integer = 18
            Public Chakukaisu() As String
            Public Sub Initialize()
                ReDim Chakukaisu(5)
                For i As Integer = 0 To 5
                    Chakukaisu(i) = ""
                Next
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                ReDim Chakukaisu(5)
                For i As Integer = 0 To 5
                    Chakukaisu(i) = MidB(bytData, intPos + 3 * i, 3)
                Next
            End Sub
        End Structure

        ''' <summary>着回数 6桁 x 6 (36)</summary>
        Public Structure CHAKUKAISU6_INFO
            Public Const SIZE As Integer = 36
            Public Chakukaisu() As String
            Public Sub Initialize()
                ReDim Chakukaisu(5)
                For i As Integer = 0 To 5
                    Chakukaisu(i) = ""
                Next
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                ReDim Chakukaisu(5)
                For i As Integer = 0 To 5
                    Chakukaisu(i) = MidB(bytData, intPos + 6 * i, 6)
                Next
            End Sub
        End Structure

        ''' <summary>本年・累計成績情報 (60, 馬主・生産者): 設定年, 本賞金合計, 付加賞金合計, 着回数 6桁 x 6</summary>
        Public Structure SEI_RUIKEI_INFO
            Public Const SIZE As Integer = 60
            Public SetYear As String        '4
            Public HonSyokinTotal As String '10
            Public FukaSyokin As String     '10
            Public ChakuKaisu() As String   '6 x 6
            Public Sub Initialize()
                SetYear = "" : HonSyokinTotal = "" : FukaSyokin = ""
                ReDim ChakuKaisu(5)
                For i As Integer = 0 To 5
                    ChakuKaisu(i) = ""
                Next
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                SetYear = MidB(bytData, intPos, 4)
                HonSyokinTotal = MidB(bytData, intPos + 4, 10)
                FukaSyokin = MidB(bytData, intPos + 14, 10)
                ReDim ChakuKaisu(5)
                For i As Integer = 0 To 5
                    ChakuKaisu(i) = MidB(bytData, intPos + 24 + 6 * i, 6)
                Next
            End Sub
        End Structure

        ''' <summary>
        ''' 本年・前年・累計成績情報 (1052, 騎手・調教師): 設定年, 平地/障害の本賞金・付加賞金,
        ''' 平地/障害の着回数, 競馬場別着回数(20: 札幌芝,札幌ダ … 小倉芝,小倉ダ), 距離別着回数(6).
        ''' </summary>
        Public Structure HON_ZEN_RUIKEISEI_INFO
            Public Const SIZE As Integer = 1052
            Public SetYear As String                        '4
            Public HonSyokinHeichi As String                '10
            Public HonSyokinSyogai As String                '10
            Public FukaSyokinHeichi As String               '10
            Public FukaSyokinSyogai As String               '10
            Public ChakuKaisuHeichi As CHAKUKAISU6_INFO     '36
            Public ChakuKaisuSyogai As CHAKUKAISU6_INFO     '36
            Public ChakuKaisuJyo() As CHAKUKAISU6_INFO      '36 x 20
            Public ChakuKaisuKyori() As CHAKUKAISU6_INFO    '36 x 6
            Public Sub Initialize()
                SetYear = "" : HonSyokinHeichi = "" : HonSyokinSyogai = ""
                FukaSyokinHeichi = "" : FukaSyokinSyogai = ""
                ChakuKaisuHeichi.Initialize()
                ChakuKaisuSyogai.Initialize()
                ReDim ChakuKaisuJyo(19)
                For i As Integer = 0 To 19
                    ChakuKaisuJyo(i).Initialize()
                Next
                ReDim ChakuKaisuKyori(5)
                For i As Integer = 0 To 5
                    ChakuKaisuKyori(i).Initialize()
                Next
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                SetYear = MidB(bytData, intPos, 4)
                HonSyokinHeichi = MidB(bytData, intPos + 4, 10)
                HonSyokinSyogai = MidB(bytData, intPos + 14, 10)
                FukaSyokinHeichi = MidB(bytData, intPos + 24, 10)
                FukaSyokinSyogai = MidB(bytData, intPos + 34, 10)
                ChakuKaisuHeichi.SetData(bytData, intPos + 44)
                ChakuKaisuSyogai.SetData(bytData, intPos + 80)
                ReDim ChakuKaisuJyo(19)
                For i As Integer = 0 To 19
                    ChakuKaisuJyo(i).SetData(bytData, intPos + 116 + 36 * i)
                Next
                ReDim ChakuKaisuKyori(5)
                For i As Integer = 0 To 5
                    ChakuKaisuKyori(i).SetData(bytData, intPos + 836 + 36 * i)
                Next
            End Sub
        End Structure

        ''' <summary>最近重賞勝利情報 (163)</summary>
        Public Structure SAIKIN_JYUSYO_INFO
            Public Const SIZE As Integer = 163
            Public SaikinJyusyoid As RACE_ID    '16
            Public Hondai As String             '60
            Public Ryakusyo10 As String         '20
            Public Ryakusyo6 As String          '12
            Public Ryakusyo3 As String          '6
            Public GradeCD As String            '1
            Public SyussoTosu As String         '2
            Public KettoNum As String           '10
            Public Bamei As String              '36
            Public Sub Initialize()
                SaikinJyusyoid.Initialize()
                Hondai = "" : Ryakusyo10 = "" : Ryakusyo6 = "" : Ryakusyo3 = ""
                GradeCD = "" : SyussoTosu = "" : KettoNum = "" : Bamei = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                SaikinJyusyoid.SetData(bytData, intPos)
                Hondai = MidB(bytData, intPos + 16, 60)
                Ryakusyo10 = MidB(bytData, intPos + 76, 20)
                Ryakusyo6 = MidB(bytData, intPos + 96, 12)
                Ryakusyo3 = MidB(bytData, intPos + 108, 6)
                GradeCD = MidB(bytData, intPos + 114, 1)
                SyussoTosu = MidB(bytData, intPos + 115, 2)
                KettoNum = MidB(bytData, intPos + 117, 10)
                Bamei = MidB(bytData, intPos + 127, 36)
            End Sub
        End Structure

        ''' <summary>初騎乗情報 (67)</summary>
        Public Structure HATUKIJYO_INFO
            Public Const SIZE As Integer = 67
            Public Hatukijyoid As RACE_ID   '16
            Public SyussoTosu As String     '2
            Public KettoNum As String       '10
            Public Bamei As String          '36
            Public KakuteiJyuni As String   '2
            Public IJyoCD As String         '1
            Public Sub Initialize()
                Hatukijyoid.Initialize()
                SyussoTosu = "" : KettoNum = "" : Bamei = "" : KakuteiJyuni = "" : IJyoCD = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Hatukijyoid.SetData(bytData, intPos)
                SyussoTosu = MidB(bytData, intPos + 16, 2)
                KettoNum = MidB(bytData, intPos + 18, 10)
                Bamei = MidB(bytData, intPos + 28, 36)
                KakuteiJyuni = MidB(bytData, intPos + 64, 2)
                IJyoCD = MidB(bytData, intPos + 66, 1)
            End Sub
        End Structure

        ''' <summary>初勝利情報 (64)</summary>
        Public Structure HATUSYORI_INFO
            Public Const SIZE As Integer = 64
            Public Hatusyoriid As RACE_ID   '16
            Public SyussoTosu As String     '2
            Public KettoNum As String       '10
            Public Bamei As String          '36
            Public Sub Initialize()
                Hatusyoriid.Initialize()
                SyussoTosu = "" : KettoNum = "" : Bamei = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Hatusyoriid.SetData(bytData, intPos)
                SyussoTosu = MidB(bytData, intPos + 16, 2)
                KettoNum = MidB(bytData, intPos + 18, 10)
                Bamei = MidB(bytData, intPos + 28, 36)
            End Sub
        End Structure

        ''' <summary>3代血統情報 (46): 繁殖登録番号, 馬名</summary>
        Public Structure KETTO3_INFO
            Public Const SIZE As Integer = 46
            Public HansyokuNum As String    '10
            Public Bamei As String          '36
            Public Sub Initialize()
                HansyokuNum = "" : Bamei = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                HansyokuNum = MidB(bytData, intPos, 10)
                Bamei = MidB(bytData, intPos + 10, 36)
            End Sub
        End Structure

#End Region

#Region "RA, SE, HR, odds"

        ''' <summary>コーナー通過順位 (72)</summary>
        Public Structure CORNER_INFO
            Public Const SIZE As Integer = 72
            Public Corner As String     '1
            Public Syukaisu As String   '1 周回数
            Public Jyuni As String      '70 各通過順位
            Public Sub Initialize()
                Corner = "" : Syukaisu = "" : Jyuni = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Corner = MidB(bytData, intPos, 1)
                Syukaisu = MidB(bytData, intPos + 1, 1)
                Jyuni = MidB(bytData, intPos + 2, 70)
            End Sub
        End Structure

        ''' <summary>RA レース詳細 (1272)</summary>
        Public Structure JV_RA_RACE
            Public Const LENGTH As Integer = 1272
            Public head As RECORD_ID            '1
            Public id As RACE_ID                '12
            Public RaceInfo As RACE_INFO        '28
            Public GradeCD As String            '615 (1)
            Public JyokenInfo As RACE_JYOKEN    '617
            Public JyokenName As String         '638 (60)
            Public Kyori As String              '698 (4)
            Public TrackCD As String            '706 (2)
            Public Honsyokin() As String        '714 (8 x 7, 百円)
            Public Fukasyokin() As String       '810 (8 x 5, 百円)
            Public HassoTime As String          '874 (4, hhmm)
            Public TorokuTosu As String         '882 (2)
            Public SyussoTosu As String         '884 (2)
            Public NyusenTosu As String         '886 (2)
            Public TenkoBaba As TENKO_BABA_INFO '888
            Public LapTime() As String          '891 (3 x 25, 0.1秒)
            Public HaronTimeS3 As String        '970 (3)
            Public HaronTimeS4 As String        '973 (3)
            Public HaronTimeL3 As String        '976 (3)
            Public HaronTimeL4 As String        '979 (3)
            Public CornerInfo() As CORNER_INFO  '982 (72 x 4)
            Public Sub Initialize()
                head.Initialize() : id.Initialize() : RaceInfo.Initialize() : JyokenInfo.Initialize()
                GradeCD = "" : JyokenName = "" : Kyori = "" : TrackCD = "" : HassoTime = ""
                TorokuTosu = "" : SyussoTosu = "" : NyusenTosu = "" : TenkoBaba.Initialize()
                HaronTimeS3 = "" : HaronTimeS4 = "" : HaronTimeL3 = "" : HaronTimeL4 = ""
                Honsyokin = Enumerable.Repeat("", 7).ToArray
                Fukasyokin = Enumerable.Repeat("", 5).ToArray
                LapTime = Enumerable.Repeat("", 25).ToArray
                ReDim CornerInfo(3)
                For i As Integer = 0 To 3
                    CornerInfo(i).Initialize()
                Next
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                RaceInfo.SetData(bytData, 28)
                GradeCD = MidB(bytData, 615, 1)
                JyokenInfo.SetData(bytData, 617)
                JyokenName = MidB(bytData, 638, 60)
                Kyori = MidB(bytData, 698, 4)
                TrackCD = MidB(bytData, 706, 2)
                ReDim Honsyokin(6)
                For i As Integer = 0 To 6
                    Honsyokin(i) = MidB(bytData, 714 + 8 * i, 8)
                Next
                ReDim Fukasyokin(4)
                For i As Integer = 0 To 4
                    Fukasyokin(i) = MidB(bytData, 810 + 8 * i, 8)
                Next
                HassoTime = MidB(bytData, 874, 4)
                TorokuTosu = MidB(bytData, 882, 2)
                SyussoTosu = MidB(bytData, 884, 2)
                NyusenTosu = MidB(bytData, 886, 2)
                TenkoBaba.SetData(bytData, 888)
                ReDim LapTime(24)
                For i As Integer = 0 To 24
                    LapTime(i) = MidB(bytData, 891 + 3 * i, 3)
                Next
                HaronTimeS3 = MidB(bytData, 970, 3)
                HaronTimeS4 = MidB(bytData, 973, 3)
                HaronTimeL3 = MidB(bytData, 976, 3)
                HaronTimeL4 = MidB(bytData, 979, 3)
                ReDim CornerInfo(3)
                For i As Integer = 0 To 3
                    CornerInfo(i).SetData(bytData, 982 + CORNER_INFO.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>SE 馬毎レース情報 (555)</summary>
        Public Structure JV_SE_RACE_UMA
            Public Const LENGTH As Integer = 555
            Public head As RECORD_ID            '1
            Public id As RACE_ID                '12
            Public Wakuban As String            '28 (1)
            Public Umaban As String             '29 (2)
            Public KettoNum As String           '31 (10)
            Public Bamei As String              '41 (36)
            Public SexCD As String              '79 (1)
            Public KeiroCD As String            '81 (2)
            Public Barei As String              '83 (2)
            Public TozaiCD As String            '85 (1)
            Public ChokyosiCode As String       '86 (5)
            Public ChokyosiRyakusyo As String   '91 (8)
            Public BanusiCode As String         '99 (6)
            Public BanusiName As String         '105 (64)
            Public Fukusyoku As String          '169 (60) 服色標示
            Public Futan As String              '289 (3, 0.1kg)
            Public Blinker As String            '295 (1)
            Public KisyuCode As String          '297 (5)
            Public KisyuRyakusyo As String      '307 (8)
            Public MinaraiCD As String          '323 (1)
            Public BaTaijyu As String           '325 (3)
            Public ZogenFugo As String          '328 (1)
            Public ZogenSa As String            '329 (3)
            Public IJyoCD As String             '332 (1)
            Public NyusenJyuni As String        '333 (2)
            Public KakuteiJyuni As String       '335 (2)
            Public DochakuKubun As String       '337 (1)
            Public DochakuTosu As String        '338 (1)
            Public Time As String               '339 (4, mssf)
            Public ChakusaCD As String          '343 (3)
            Public ChakusaCDP As String         '346 (3)
            Public ChakusaCDPP As String        '349 (3)
            Public Odds As String               '360 (4)
            Public Ninki As String              '364 (2)
            Public HaronTimeL3 As String        '391 (3)
            Public KyakusituKubun As String     '553 (1)
            Public Sub Initialize()
                head.Initialize() : id.Initialize()
                Wakuban = "" : Umaban = "" : KettoNum = "" : Bamei = "" : SexCD = "" : KeiroCD = ""
                Barei = "" : TozaiCD = "" : ChokyosiCode = "" : ChokyosiRyakusyo = "" : BanusiCode = ""
                BanusiName = "" : Fukusyoku = "" : Futan = "" : Blinker = "" : KisyuCode = ""
                KisyuRyakusyo = "" : MinaraiCD = "" : BaTaijyu = "" : ZogenFugo = "" : ZogenSa = ""
                IJyoCD = "" : NyusenJyuni = "" : KakuteiJyuni = "" : DochakuKubun = "" : DochakuTosu = ""
                Time = "" : ChakusaCD = "" : ChakusaCDP = "" : ChakusaCDPP = "" : Odds = "" : Ninki = ""
                HaronTimeL3 = "" : KyakusituKubun = ""
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                Wakuban = MidB(bytData, 28, 1)
                Umaban = MidB(bytData, 29, 2)
                KettoNum = MidB(bytData, 31, 10)
                Bamei = MidB(bytData, 41, 36)
                SexCD = MidB(bytData, 79, 1)
                KeiroCD = MidB(bytData, 81, 2)
                Barei = MidB(bytData, 83, 2)
                TozaiCD = MidB(bytData, 85, 1)
                ChokyosiCode = MidB(bytData, 86, 5)
                ChokyosiRyakusyo = MidB(bytData, 91, 8)
                BanusiCode = MidB(bytData, 99, 6)
                BanusiName = MidB(bytData, 105, 64)
                Fukusyoku = MidB(bytData, 169, 60)
                Futan = MidB(bytData, 289, 3)
                Blinker = MidB(bytData, 295, 1)
                KisyuCode = MidB(bytData, 297, 5)
                KisyuRyakusyo = MidB(bytData, 307, 8)
                MinaraiCD = MidB(bytData, 323, 1)
                BaTaijyu = MidB(bytData, 325, 3)
                ZogenFugo = MidB(bytData, 328, 1)
                ZogenSa = MidB(bytData, 329, 3)
                IJyoCD = MidB(bytData, 332, 1)
                NyusenJyuni = MidB(bytData, 333, 2)
                KakuteiJyuni = MidB(bytData, 335, 2)
                DochakuKubun = MidB(bytData, 337, 1)
                DochakuTosu = MidB(bytData, 338, 1)
                Time = MidB(bytData, 339, 4)
                ChakusaCD = MidB(bytData, 343, 3)
                ChakusaCDP = MidB(bytData, 346, 3)
                ChakusaCDPP = MidB(bytData, 349, 3)
                Odds = MidB(bytData, 360, 4)
                Ninki = MidB(bytData, 364, 2)
                HaronTimeL3 = MidB(bytData, 391, 3)
                KyakusituKubun = MidB(bytData, 553, 1)
            End Sub
            ''' <summary>Primary key: race, Umaban, KettoNum.</summary>
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH, Fld("Wakuban", 1), Fld("Umaban", 2, True), Fld("KettoNum", 10, True))
            End Function
        End Structure

        ''' <summary>払戻 単勝・複勝・枠連 (13): 馬番(枠番組) 2, 払戻金 9, 人気 2</summary>
        Public Structure PAY_INFO1
            Public Const SIZE As Integer = 13
            Public Umaban As String
            Public Pay As String
            Public Ninki As String
            Public Sub Initialize()
                Umaban = "" : Pay = "" : Ninki = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Umaban = MidB(bytData, intPos, 2)
                Pay = MidB(bytData, intPos + 2, 9)
                Ninki = MidB(bytData, intPos + 11, 2)
            End Sub
        End Structure

        ''' <summary>払戻 馬連・ワイド・馬単 (16): 組番 4, 払戻金 9, 人気 3</summary>
        Public Structure PAY_INFO2
            Public Const SIZE As Integer = 16
            Public Kumi As String
            Public Pay As String
            Public Ninki As String
            Public Sub Initialize()
                Kumi = "" : Pay = "" : Ninki = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Kumi = MidB(bytData, intPos, 4)
                Pay = MidB(bytData, intPos + 4, 9)
                Ninki = MidB(bytData, intPos + 13, 3)
            End Sub
        End Structure

        ''' <summary>払戻 3連複 (18): 組番 6, 払戻金 9, 人気 3</summary>
        Public Structure PAY_INFO3
            Public Const SIZE As Integer = 18
            Public Kumi As String
            Public Pay As String
            Public Ninki As String
            Public Sub Initialize()
                Kumi = "" : Pay = "" : Ninki = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Kumi = MidB(bytData, intPos, 6)
                Pay = MidB(bytData, intPos + 6, 9)
                Ninki = MidB(bytData, intPos + 15, 3)
            End Sub
        End Structure

        ''' <summary>払戻 3連単 (19): 組番 6, 払戻金 9, 人気 4</summary>
        Public Structure PAY_INFO4
            Public Const SIZE As Integer = 19
            Public Kumi As String
            Public Pay As String
            Public Ninki As String
            Public Sub Initialize()
                Kumi = "" : Pay = "" : Ninki = ""
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Kumi = MidB(bytData, intPos, 6)
                Pay = MidB(bytData, intPos + 6, 9)
                Ninki = MidB(bytData, intPos + 15, 4)
            End Sub
        End Structure

        ''' <summary>HR 払戻 (719)</summary>
        Public Structure JV_HR_PAY
            Public Const LENGTH As Integer = 719
            Public head As RECORD_ID
            Public id As RACE_ID
            Public FuseirituFlag() As String    '32 (1 x 9) 単,複,枠,馬連,ワイド,予備,馬単,3連複,3連単
            Public TokubaraiFlag() As String    '41 (1 x 9)
            Public HenkanFlag As String         '50 (9)
            Public HenkanUma() As String        '59 (1 x 28)
            Public HenkanWaku() As String       '87 (1 x 8)
            Public HenkanDoWaku() As String     '95 (1 x 8)
            Public PayTansyo() As PAY_INFO1     '103 (x 3)
            Public PayFukusyo() As PAY_INFO1    '142 (x 5)
            Public PayWakuren() As PAY_INFO1    '207 (x 3)
            Public PayUmaren() As PAY_INFO2     '246 (x 3)
            Public PayWide() As PAY_INFO2       '294 (x 7)
            Public PayUmatan() As PAY_INFO2     '454 (x 6)
            Public PaySanrenpuku() As PAY_INFO3 '550 (x 3)
            Public PaySanrentan() As PAY_INFO4  '604 (x 6)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                FuseirituFlag = Chars(bytData, 32, 9)
                TokubaraiFlag = Chars(bytData, 41, 9)
                HenkanFlag = MidB(bytData, 50, 9)
                HenkanUma = Chars(bytData, 59, 28)
                HenkanWaku = Chars(bytData, 87, 8)
                HenkanDoWaku = Chars(bytData, 95, 8)
                ReDim PayTansyo(2) : ReDim PayFukusyo(4) : ReDim PayWakuren(2)
                ReDim PayUmaren(2) : ReDim PayWide(6) : ReDim PayUmatan(5)
                ReDim PaySanrenpuku(2) : ReDim PaySanrentan(5)
                For i As Integer = 0 To 2
                    PayTansyo(i).SetData(bytData, 103 + PAY_INFO1.SIZE * i)
                    PayWakuren(i).SetData(bytData, 207 + PAY_INFO1.SIZE * i)
                    PayUmaren(i).SetData(bytData, 246 + PAY_INFO2.SIZE * i)
                    PaySanrenpuku(i).SetData(bytData, 550 + PAY_INFO3.SIZE * i)
                Next
                For i As Integer = 0 To 4
                    PayFukusyo(i).SetData(bytData, 142 + PAY_INFO1.SIZE * i)
                Next
                For i As Integer = 0 To 6
                    PayWide(i).SetData(bytData, 294 + PAY_INFO2.SIZE * i)
                Next
                For i As Integer = 0 To 5
                    PayUmatan(i).SetData(bytData, 454 + PAY_INFO2.SIZE * i)
                    PaySanrentan(i).SetData(bytData, 604 + PAY_INFO4.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>VintCount one-byte flags from VintPos.</summary>
        Friend Function Chars(ByVal VbytData() As Byte, ByVal VintPos As Integer, ByVal VintCount As Integer) As String()
            Dim strFlags(VintCount - 1) As String
            For i As Integer = 0 To VintCount - 1
                strFlags(i) = MidB(VbytData, VintPos + i, 1)
            Next
            Return strFlags
        End Function

        ''' <summary>単勝オッズ (8): 馬番 2, オッズ 4, 人気 2</summary>
        Public Structure ODDS_TANSYO_INFO
            Public Const SIZE As Integer = 8
            Public Umaban As String
            Public Odds As String
            Public Ninki As String
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Umaban = MidB(bytData, intPos, 2)
                Odds = MidB(bytData, intPos + 2, 4)
                Ninki = MidB(bytData, intPos + 6, 2)
            End Sub
        End Structure

        ''' <summary>複勝オッズ (12): 馬番 2, 最低 4, 最高 4, 人気 2</summary>
        Public Structure ODDS_FUKUSYO_INFO
            Public Const SIZE As Integer = 12
            Public Umaban As String
            Public OddsLow As String
            Public OddsHigh As String
            Public Ninki As String
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Umaban = MidB(bytData, intPos, 2)
                OddsLow = MidB(bytData, intPos + 2, 4)
                OddsHigh = MidB(bytData, intPos + 6, 4)
                Ninki = MidB(bytData, intPos + 10, 2)
            End Sub
        End Structure

        ''' <summary>
        ''' 組番オッズ (枠連 2/5/2, 馬連 4/6/3, 馬単 4/6/3, 3連複 6/6/3, 3連単 6/7/4 bytes of
        ''' 組番/オッズ/人気).
        ''' </summary>
        Public Structure ODDS_INFO
            Public Kumi As String
            Public Odds As String
            Public Ninki As String
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer, ByVal intKumi As Integer, ByVal intOdds As Integer, ByVal intNinki As Integer)
                Kumi = MidB(bytData, intPos, intKumi)
                Odds = MidB(bytData, intPos + intKumi, intOdds)
                Ninki = MidB(bytData, intPos + intKumi + intOdds, intNinki)
            End Sub
        End Structure

        ''' <summary>ワイドオッズ (17): 組番 4, 最低 5, 最高 5, 人気 3</summary>
        Public Structure ODDS_WIDE_INFO
            Public Const SIZE As Integer = 17
            Public Kumi As String
            Public OddsLow As String
            Public OddsHigh As String
            Public Ninki As String
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Kumi = MidB(bytData, intPos, 4)
                OddsLow = MidB(bytData, intPos + 4, 5)
                OddsHigh = MidB(bytData, intPos + 9, 5)
                Ninki = MidB(bytData, intPos + 14, 3)
            End Sub
        End Structure

        ''' <summary>VintCount 組番オッズ of VintKumi+VintOdds+VintNinki bytes each from VintPos.</summary>
        Friend Function OddsList(ByVal VbytData() As Byte, ByVal VintPos As Integer, ByVal VintCount As Integer,
                                 ByVal VintKumi As Integer, ByVal VintOdds As Integer, ByVal VintNinki As Integer) As ODDS_INFO()
            Dim stcList(VintCount - 1) As ODDS_INFO
            For i As Integer = 0 To VintCount - 1
                stcList(i).SetData(VbytData, VintPos + (VintKumi + VintOdds + VintNinki) * i, VintKumi, VintOdds, VintNinki)
            Next
            Return stcList
        End Function

        ''' <summary>O1 単勝・複勝・枠連オッズ (962)</summary>
        Public Structure JV_O1_ODDS_TANFUKUWAKU
            Public Const LENGTH As Integer = 962
            Public head As RECORD_ID
            Public id As RACE_ID
            Public HappyoTime As MDHM                       '28
            Public TorokuTosu As String                     '36 (2)
            Public SyussoTosu As String                     '38 (2)
            Public TansyoFlag As String                     '40 (1) 発売フラグ
            Public FukusyoFlag As String                    '41 (1)
            Public WakurenFlag As String                    '42 (1)
            Public OddsTansyoInfo() As ODDS_TANSYO_INFO     '44 (x 28)
            Public OddsFukusyoInfo() As ODDS_FUKUSYO_INFO   '268 (x 28)
            Public OddsWakurenInfo() As ODDS_INFO           '604 (x 36)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                TorokuTosu = MidB(bytData, 36, 2)
                SyussoTosu = MidB(bytData, 38, 2)
                TansyoFlag = MidB(bytData, 40, 1)
                FukusyoFlag = MidB(bytData, 41, 1)
                WakurenFlag = MidB(bytData, 42, 1)
                ReDim OddsTansyoInfo(27)
                ReDim OddsFukusyoInfo(27)
                For i As Integer = 0 To 27
                    OddsTansyoInfo(i).SetData(bytData, 44 + ODDS_TANSYO_INFO.SIZE * i)
                    OddsFukusyoInfo(i).SetData(bytData, 268 + ODDS_FUKUSYO_INFO.SIZE * i)
                Next
                OddsWakurenInfo = OddsList(bytData, 604, 36, 2, 5, 2)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>O2 馬連オッズ (2042)</summary>
        Public Structure JV_O2_ODDS_UMAREN
            Public Const LENGTH As Integer = 2042
            Public head As RECORD_ID
            Public id As RACE_ID
            Public HappyoTime As MDHM               '28
            Public TorokuTosu As String             '36 (2)
            Public SyussoTosu As String             '38 (2)
            Public UmarenFlag As String             '40 (1)
            Public OddsUmarenInfo() As ODDS_INFO    '41 (4/6/3 x 153)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                TorokuTosu = MidB(bytData, 36, 2)
                SyussoTosu = MidB(bytData, 38, 2)
                UmarenFlag = MidB(bytData, 40, 1)
                OddsUmarenInfo = OddsList(bytData, 41, 153, 4, 6, 3)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>O3 ワイドオッズ (2654)</summary>
        Public Structure JV_O3_ODDS_WIDE
            Public Const LENGTH As Integer = 2654
            Public head As RECORD_ID
            Public id As RACE_ID
            Public HappyoTime As MDHM               '28
            Public TorokuTosu As String             '36 (2)
            Public SyussoTosu As String             '38 (2)
            Public WideFlag As String               '40 (1)
            Public OddsWideInfo() As ODDS_WIDE_INFO '41 (x 153)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                TorokuTosu = MidB(bytData, 36, 2)
                SyussoTosu = MidB(bytData, 38, 2)
                WideFlag = MidB(bytData, 40, 1)
                ReDim OddsWideInfo(152)
                For i As Integer = 0 To 152
                    OddsWideInfo(i).SetData(bytData, 41 + ODDS_WIDE_INFO.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>O4 馬単オッズ (4031)</summary>
        Public Structure JV_O4_ODDS_UMATAN
            Public Const LENGTH As Integer = 4031
            Public head As RECORD_ID
            Public id As RACE_ID
            Public HappyoTime As MDHM               '28
            Public TorokuTosu As String             '36 (2)
            Public SyussoTosu As String             '38 (2)
            Public UmatanFlag As String             '40 (1)
            Public OddsUmatanInfo() As ODDS_INFO    '41 (4/6/3 x 306)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                TorokuTosu = MidB(bytData, 36, 2)
                SyussoTosu = MidB(bytData, 38, 2)
                UmatanFlag = MidB(bytData, 40, 1)
                OddsUmatanInfo = OddsList(bytData, 41, 306, 4, 6, 3)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>O5 3連複オッズ (12293)</summary>
        Public Structure JV_O5_ODDS_SANREN
            Public Const LENGTH As Integer = 12293
            Public head As RECORD_ID
            Public id As RACE_ID
            Public HappyoTime As MDHM               '28
            Public TorokuTosu As String             '36 (2)
            Public SyussoTosu As String             '38 (2)
            Public SanrenpukuFlag As String         '40 (1)
            Public OddsSanrenInfo() As ODDS_INFO    '41 (6/6/3 x 816)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                TorokuTosu = MidB(bytData, 36, 2)
                SyussoTosu = MidB(bytData, 38, 2)
                SanrenpukuFlag = MidB(bytData, 40, 1)
                OddsSanrenInfo = OddsList(bytData, 41, 816, 6, 6, 3)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>O6 3連単オッズ (83285)</summary>
        Public Structure JV_O6_ODDS_SANRENTAN
            Public Const LENGTH As Integer = 83285
            Public head As RECORD_ID
            Public id As RACE_ID
            Public HappyoTime As MDHM                   '28
            Public TorokuTosu As String                 '36 (2)
            Public SyussoTosu As String                 '38 (2)
            Public SanrentanFlag As String              '40 (1)
            Public OddsSanrentanInfo() As ODDS_INFO     '41 (6/7/4 x 4896)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                HappyoTime.SetData(bytData, 28)
                TorokuTosu = MidB(bytData, 36, 2)
                SyussoTosu = MidB(bytData, 38, 2)
                SanrentanFlag = MidB(bytData, 40, 1)
                OddsSanrentanInfo = OddsList(bytData, 41, 4896, 6, 7, 4)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

#End Region

    End Module

End Namespace
