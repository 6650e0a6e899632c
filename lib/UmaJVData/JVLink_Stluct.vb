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

    End Module

End Namespace
