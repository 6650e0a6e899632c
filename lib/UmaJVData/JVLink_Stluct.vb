' JV-Data record structures (JVLink_Stluct): the records JvLinkConnect stores in the JV_* tables
' and the screens read back. Each record is fixed-width Shift_JIS text; positions are 1-based byte
' offsets as in the JV-Data format (LENGTH: the record's length with its CR LF). Nested structures
' read themselves with SetData(bytes, position) and give their width as SIZE; the shared ones, which
' come first, also have Initialize. GetFieldInfo is the table JvLinkConnect creates for a record.
Namespace UmaJVData

    ''' <summary>
    ''' Decodes fixed-width JV-Data records into structures and describes the database table each
    ''' record type is stored in. A record's SetData turns the text buffer into bytes once, then
    ''' reads each field at an absolute 1-based byte position through MidB. Nested blocks get the
    ''' same byte array and their start position, and add their own offsets to it. Arrays of blocks
    ''' step by the block's SIZE, so SIZE must equal the span its SetData reads, or every later
    ''' element shifts. Initialize either sets fields to "" or runs the same reader on an empty
    ''' buffer, so arrays are sized before any record arrives. GetFieldInfo lays column widths end
    ''' to end from byte 1 with Fld, TableFields and RaceTableFields, and gives whatever LENGTH
    ''' leaves over to one Rest column.
    ''' </summary>
    Public Module JVLink_Stluct

        ''' <summary>VintLen bytes from the 1-based byte position VintPos ("" past the end).</summary>
        Friend Function MidB(ByVal VbytData() As Byte, ByVal VintPos As Integer, ByVal VintLen As Integer) As String
            ' Every field read in this module goes through here, so the whole layout rests on
            ' VintPos counting bytes from 1: a field that starts at record byte 12 is read with
            ' VintPos 12. Changing that convention here would shift every structure's reads by one
            ' byte at once.
            Return AMSDatabase.AMSDatabase.MidB2S(VbytData, VintPos, VintLen)
        End Function

        ''' <summary>A table field for GetFieldInfo (VblnKey: part of the primary key).</summary>
        Friend Function Fld(ByVal VstrName As String, ByVal VintLen As Integer, Optional ByVal VblnKey As Boolean = False) As AmsDb.AmsDb.DataFieldInfo
            ' VblnKey only chooses the PRIMARY_KEY value and the width is passed through
            ' unchanged. Nothing checks it against the width the record's SetData reads, so the
            ' two have to be kept equal by hand whenever a layout changes.
            Return AMSDatabase.AMSDatabase.GfnSetFieldInfo(VstrName, VintLen,
                If(VblnKey, AmsDb.AmsDb.PRIMARY_KEY.PRIMARY, AmsDb.AmsDb.PRIMARY_KEY.NOT_PRIMARY))
        End Function

        ''' <summary>
        ''' The table definition of a record of VintLength bytes: the given fields from byte 1 on,
        ''' then "Rest" for the remaining bytes (at least 1).
        ''' </summary>
        Friend Function TableFields(ByVal VintLength As Integer, ByVal ParamArray VstcFields() As AmsDb.AmsDb.DataFieldInfo) As AmsDb.AmsDb.DataFieldInfo()
            ' The caller's fields keep their order, and that order is also their byte order in the
            ' record: each column is taken to start right after the one before it. A gap in the
            ' record therefore needs a filler column (as the masters' Filler1 does); it cannot
            ' simply be left out.
            Dim lstFields As New List(Of AmsDb.AmsDb.DataFieldInfo)(VstcFields)
            ' Rest takes every byte the named columns do not cover, including the CR LF counted in
            ' LENGTH. Example: RA has LENGTH 1272, and RaceTableFields names 27 bytes of head and
            ' race key, so Rest is 1272 - 27 = 1245. If the named widths reach or pass VintLength,
            ' Math.Max still gives Rest 1 byte, never zero or a negative width.
            lstFields.Add(Fld("Rest", Math.Max(1, VintLength - VstcFields.Sum(Function(f) f.intLength))))
            Return lstFields.ToArray
        End Function

        ''' <summary>
        ''' Table fields of a race record: the head (RecordSpec, DataKubun, MakeDate, bytes 1-11),
        ''' the race key Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum (12-27, primary), then the
        ''' given fields and "Rest".
        ''' </summary>
        Friend Function RaceTableFields(ByVal VintLength As Integer, ByVal ParamArray VstcFields() As AmsDb.AmsDb.DataFieldInfo) As AmsDb.AmsDb.DataFieldInfo()
            ' The head columns (2 + 1 + 8 = 11 bytes) mirror RECORD_ID, and the six key columns (4
            ' + 4 + 2 + 2 + 2 + 2 = 16 bytes) mirror RACE_ID read at byte 12, so they end at byte
            ' 27. Only the race key is marked primary, which gives one row per race unless the
            ' caller adds key columns of its own.
            Dim lstFields As New List(Of AmsDb.AmsDb.DataFieldInfo) From {
                Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                Fld("Year", 4, True), Fld("MonthDay", 4, True), Fld("JyoCD", 2, True),
                Fld("Kaiji", 2, True), Fld("Nichiji", 2, True), Fld("RaceNum", 2, True)}
            ' Extra columns follow RaceNum, so callers must pass them in record order starting
            ' exactly at byte 28. A field further into the record needs every column before it
            ' listed as well, or its width will be laid over the wrong bytes.
            lstFields.AddRange(VstcFields)
            Return TableFields(VintLength, lstFields.ToArray)
        End Function

#Region "Shared nested structures"

        ''' <summary>年月日 (8)</summary>
        Public Structure YMD
            ''' <summary>
            ''' SIZE is the 4 + 2 + 2 bytes SetData reads. Records that hold several dates in a row
            ''' rely on it to find the next one.
            ''' </summary>
            Public Const SIZE As Integer = 8
            Public Year As String       '4
            Public Month As String      '2
            Public Day As String        '2
            ''' <summary>
            ''' Fields of a Structure start as Nothing, not "". Initialize gives them empty strings
            ''' so callers can compare or trim them before any record has been read.
            ''' </summary>
            Public Sub Initialize()
                Year = "" : Month = "" : Day = ""
            End Sub
            ''' <summary>
            ''' Offsets are relative to intPos. For UM's RegDate read at 23, Year is bytes 23-26,
            ''' Month 27-28 and Day 29-30, and UM's next date starts at 31 = 23 + SIZE.
            ''' </summary>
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
            ''' <summary>
            ''' Used for the announcement time that follows the race key in the odds and change
            ''' records. Called with 28, Month is 28-29, Day 30-31, Hour 32-33 and Minute 34-35,
            ''' which leaves byte 36 for the next field. WE calls it at 26 because its race key is
            ''' two bytes shorter.
            ''' </summary>
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Month = MidB(bytData, intPos, 2)
                Day = MidB(bytData, intPos + 2, 2)
                Hour = MidB(bytData, intPos + 4, 2)
                Minute = MidB(bytData, intPos + 6, 2)
            End Sub
        End Structure

        ''' <summary>レコードヘッダ (11): レコード種別ID, データ区分, データ作成年月日</summary>
        Public Structure RECORD_ID
            ''' <summary>
            ''' Every record in this module calls SetData at position 1, so this block covers bytes
            ''' 1-11 and each record's own fields start at byte 12.
            ''' </summary>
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
                ' MakeDate follows the 2-byte RecordSpec and the 1-byte DataKubun, so when read at
                ' position 1 it covers bytes 4-11.
                MakeDate.SetData(bytData, intPos + 3)
            End Sub
        End Structure

        ''' <summary>競走識別情報 (16)</summary>
        Public Structure RACE_ID
            ''' <summary>
            ''' These 16 bytes are what RaceTableFields turns into the six primary-key columns at
            ''' bytes 12-27.
            ''' </summary>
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
            ''' <summary>
            ''' Most race records read this at 12: Year 12-15, MonthDay 16-19, JyoCD 20-21, Kaiji
            ''' 22-23, Nichiji 24-25, RaceNum 26-27. RC reads it at 13, and SAIKIN_JYUSYO_INFO,
            ''' HATUKIJYO_INFO and HATUSYORI_INFO read it at their own start, so nothing here may
            ''' assume a fixed record position.
            ''' </summary>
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
            ''' <summary>
            ''' SIZE is the sum of the thirteen widths read below: 1 + 4 + 60 + 60 + 60 + 120 + 120
            ''' + 120 + 20 + 12 + 6 + 1 + 3 = 587. RA and TK read this block at 28, so their next
            ''' field starts at 28 + 587 = 615.
            ''' </summary>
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
            ''' <summary>
            ''' Each offset is the running total of the widths before it. For example, Hondai is at
            ''' +5 after 1 + 4, and KakkoEng is at +425 after 185 + 120 + 120. Widening one field
            ''' shifts every later offset and SIZE, and with it the positions of RA and TK.
            ''' </summary>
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
            ''' <summary>
            ''' SIZE is the 2 + 3 + 1 leading bytes plus five 3-byte condition codes: 6 + 15 = 21.
            ''' </summary>
            Public Const SIZE As Integer = 21
            Public SyubetuCD As String  '2
            Public KigoCD As String     '3
            Public JyuryoCD As String   '1
            Public JyokenCD() As String '3 x 5
            Public Sub Initialize()
                SyubetuCD = "" : KigoCD = "" : JyuryoCD = ""
                ' Five elements (0 to 4), the same as SetData allocates, so callers can index
                ' JyokenCD without checking whether a record has been read yet.
                ReDim JyokenCD(4)
                For i As Integer = 0 To 4
                    JyokenCD(i) = ""
                Next
            End Sub
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                SyubetuCD = MidB(bytData, intPos, 2)
                KigoCD = MidB(bytData, intPos + 2, 3)
                JyuryoCD = MidB(bytData, intPos + 5, 1)
                ' ReDim gives a new array on every read. Copying a structure copies the array
                ' reference, not its elements, so a copy taken before this call keeps its old
                ' codes instead of seeing them overwritten.
                ReDim JyokenCD(4)
                For i As Integer = 0 To 4
                    ' Codes start after the 6 leading bytes and step by 3. For example, i = 4
                    ' reads +18 to +20, the last bytes of the 21.
                    JyokenCD(i) = MidB(bytData, intPos + 6 + 3 * i, 3)
                Next
            End Sub
        End Structure

        ''' <summary>天候・馬場状態 (3)</summary>
        Public Structure TENKO_BABA_INFO
            ''' <summary>
            ''' Three one-byte codes: RA reads them at 888-890, RC at 107-109 and WE at 35-37.
            ''' </summary>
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
            ''' <summary>
            ''' Six 3-byte counts. SIZE 18 is the stride that Chaku3List and UM's count loops use
            ''' between blocks.
            ''' </summary>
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
                    ' i = 5 reads +15 to +17, the last three of the 18 bytes.
                    Chakukaisu(i) = MidB(bytData, intPos + 3 * i, 3)
                Next
            End Sub
        End Structure

        ''' <summary>着回数 6桁 x 6 (36)</summary>
        Public Structure CHAKUKAISU6_INFO
            ''' <summary>
            ''' The same six counts as CHAKUKAISU3_INFO but 6 digits each, so SIZE is 36 and i = 5
            ''' reads +30 to +35.
            ''' </summary>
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
            ''' <summary>
            ''' 4 + 10 + 10 = 24 bytes come before the counts, and 6 x 6 = 36 bytes of counts make
            ''' 60. BN and BR read two of these back to back by stepping SIZE.
            ''' </summary>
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
                    ' The counts are read inline here rather than through CHAKUKAISU6_INFO. They
                    ' start at +24, and i = 5 reads +54 to +59, ending on the 60th byte.
                    ChakuKaisu(i) = MidB(bytData, intPos + 24 + 6 * i, 6)
                Next
            End Sub
        End Structure

        ''' <summary>
        ''' 本年・前年・累計成績情報 (1052, 騎手・調教師): 設定年, 平地/障害の本賞金・付加賞金,
        ''' 平地/障害の着回数, 競馬場別着回数(20: 札幌芝,札幌ダ … 小倉芝,小倉ダ), 距離別着回数(6).
        ''' </summary>
        Public Structure HON_ZEN_RUIKEISEI_INFO
            ''' <summary>
            ''' SIZE builds up as 4 + 4 x 10 = 44, then two 36-byte count blocks to 116, then 20 x
            ''' 36 = 720 to 836, then 6 x 36 = 216 to 1052. KS and CH step by it three times.
            ''' </summary>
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
                ' Initialize sizes both arrays exactly as SetData does (20 and 6 elements) and
                ' initializes every element. Callers then see the same shape whether or not a
                ' record has been read.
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
                    ' Course blocks start at +116 and step by 36. i = 19 reads +800 to +835, so
                    ' the distance blocks begin at +836.
                    ChakuKaisuJyo(i).SetData(bytData, intPos + 116 + 36 * i)
                Next
                ReDim ChakuKaisuKyori(5)
                For i As Integer = 0 To 5
                    ' i = 5 reads +1016 to +1051, the last 36 of the 1052 bytes.
                    ChakuKaisuKyori(i).SetData(bytData, intPos + 836 + 36 * i)
                Next
            End Sub
        End Structure

        ''' <summary>最近重賞勝利情報 (163)</summary>
        Public Structure SAIKIN_JYUSYO_INFO
            ''' <summary>
            ''' 16 + 60 + 20 + 12 + 6 + 1 + 2 + 10 + 36 = 163. KS and CH hold three of these,
            ''' stepped by SIZE.
            ''' </summary>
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
                ' The nested race key reads from intPos itself, so its six fields take +0 to +15
                ' and Hondai begins at +16.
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
            ''' <summary>
            ''' 67 = the 16-byte race key + 2 + 10 + 36 + 2 + 1. KS reads two of these, at 265 and
            ''' 332.
            ''' </summary>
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
            ''' <summary>
            ''' These are the same first 64 bytes as HATUKIJYO_INFO, without the last two fields. KS
            ''' reads two of them, at 399 and 463.
            ''' </summary>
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
            ''' <summary>
            ''' 46 = 10 + 36. UM reads fourteen of these from byte 205.
            ''' </summary>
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
            ''' <summary>
            ''' 72 = 1 + 1 + 70. RA steps four of these by SIZE from 982.
            ''' </summary>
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
                ' The passing orders stay one 70-byte string; nothing here splits them.
                Jyuni = MidB(bytData, intPos + 2, 70)
            End Sub
        End Structure

        ''' <summary>RA レース詳細 (1272)</summary>
        Public Structure JV_RA_RACE
            ''' <summary>
            ''' Within this module LENGTH only sizes GetFieldInfo's Rest column. SetData never
            ''' compares the buffer against it, so a buffer of another length is still read field by
            ''' field.
            ''' </summary>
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
                ' Enumerable.Repeat gives arrays of the same lengths SetData allocates (7, 5 and
                ' 25), each element "". Code that reads Honsyokin(6) or LapTime(24) therefore
                ' works on a merely initialized record too.
                Honsyokin = Enumerable.Repeat("", 7).ToArray
                Fukasyokin = Enumerable.Repeat("", 5).ToArray
                LapTime = Enumerable.Repeat("", 25).ToArray
                ReDim CornerInfo(3)
                For i As Integer = 0 To 3
                    CornerInfo(i).Initialize()
                Next
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                ' The text is converted to bytes once because every position below counts bytes. A
                ' double-byte character would make character positions in strBuff drift away from
                ' the layout.
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                RaceInfo.SetData(bytData, 28)
                ' GradeCD sits right after RACE_INFO (28 + 587 = 615). Byte 616 is not read, and
                ' the conditions start at 617.
                GradeCD = MidB(bytData, 615, 1)
                JyokenInfo.SetData(bytData, 617)
                JyokenName = MidB(bytData, 638, 60)
                Kyori = MidB(bytData, 698, 4)
                ' Kyori covers 698-701. Bytes 702-705 are skipped, TrackCD covers 706-707, and
                ' 708-713 are skipped before the prize money.
                TrackCD = MidB(bytData, 706, 2)
                ReDim Honsyokin(6)
                For i As Integer = 0 To 6
                    ' Seven 8-byte amounts start at 714, so i = 6 reads 762-769. The next read
                    ' starts at 810, which leaves 770-809 unread.
                    Honsyokin(i) = MidB(bytData, 714 + 8 * i, 8)
                Next
                ReDim Fukasyokin(4)
                For i As Integer = 0 To 4
                    ' Five amounts start at 810, so i = 4 reads 842-849. Nothing between 850 and
                    ' 873 is read before HassoTime.
                    Fukasyokin(i) = MidB(bytData, 810 + 8 * i, 8)
                Next
                HassoTime = MidB(bytData, 874, 4)
                TorokuTosu = MidB(bytData, 882, 2)
                SyussoTosu = MidB(bytData, 884, 2)
                NyusenTosu = MidB(bytData, 886, 2)
                TenkoBaba.SetData(bytData, 888)
                ReDim LapTime(24)
                For i As Integer = 0 To 24
                    ' Twenty-five 3-byte laps start at 891, so i = 24 reads 963-965. Bytes 966-969
                    ' are skipped before HaronTimeS3 at 970.
                    LapTime(i) = MidB(bytData, 891 + 3 * i, 3)
                Next
                HaronTimeS3 = MidB(bytData, 970, 3)
                HaronTimeS4 = MidB(bytData, 973, 3)
                HaronTimeL3 = MidB(bytData, 976, 3)
                HaronTimeL4 = MidB(bytData, 979, 3)
                ReDim CornerInfo(3)
                For i As Integer = 0 To 3
                    ' Four corner blocks are stepped by CORNER_INFO.SIZE. i = 3 starts at 982 + 3
                    ' x 72 = 1198 and ends at 1269.
                    CornerInfo(i).SetData(bytData, 982 + CORNER_INFO.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Only the head and the race key are named. RaceTableFields adds Rest = 1272 - 27
                ' = 1245 for all the other bytes.
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>SE 馬毎レース情報 (555)</summary>
        Public Structure JV_SE_RACE_UMA
            ''' <summary>
            ''' The structure keeps a selection of the 555 bytes. Positions are absolute, so a field
            ''' can be added or dropped without touching the others, and skipped stretches such as
            ''' byte 80 need no filler.
            ''' </summary>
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
                ' Fukusyoku covers 169-228. The next field read, Futan, starts at 289, so 229-288
                ' are not read.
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
                ' KyakusituKubun is the last byte read. Bytes 554-555 complete LENGTH.
                KyakusituKubun = MidB(bytData, 553, 1)
            End Sub
            ''' <summary>Primary key: race, Umaban, KettoNum.</summary>
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Wakuban (28), Umaban (29-30) and KettoNum (31-40) continue the columns from byte
                ' 28 in record order. Umaban and KettoNum join the race key, so each horse in a
                ' race gets its own row. Rest = 555 - 27 - 13 = 515.
                Return RaceTableFields(LENGTH, Fld("Wakuban", 1), Fld("Umaban", 2, True), Fld("KettoNum", 10, True))
            End Function
        End Structure

        ''' <summary>払戻 単勝・複勝・枠連 (13): 馬番(枠番組) 2, 払戻金 9, 人気 2</summary>
        Public Structure PAY_INFO1
            ''' <summary>
            ''' 13 = 2 + 9 + 2. HR steps its PayTansyo, PayFukusyo and PayWakuren arrays by this
            ''' SIZE.
            ''' </summary>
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
            ''' <summary>
            ''' 16 = 4 + 9 + 3. The combination takes 4 bytes and popularity 3, so this block cannot
            ''' share PAY_INFO1's stride.
            ''' </summary>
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
            ''' <summary>
            ''' 18 = 6 + 9 + 3.
            ''' </summary>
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
            ''' <summary>
            ''' 19 = 6 + 9 + 4. It differs from PAY_INFO3 only in the 4-byte popularity, which is
            ''' enough to give the two blocks different strides.
            ''' </summary>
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
            ''' <summary>
            ''' The 28 horse flags and the two groups of 8 frame flags fill bytes 59-102 (59 + 28 =
            ''' 87, 87 + 8 = 95, 95 + 8 = 103), so the payout blocks begin at 103.
            ''' </summary>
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
                ' Initialize reuses SetData with an empty buffer. The arrays get the same sizes as
                ' after a real read, and there is only one list of positions to maintain.
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                ' Chars splits nine one-byte flags into a nine-element array, one element per byte
                ' from 32 to 40.
                FuseirituFlag = Chars(bytData, 32, 9)
                TokubaraiFlag = Chars(bytData, 41, 9)
                ' HenkanFlag covers the same kind of nine bytes (50-58) but is kept as a single
                ' string, unlike the two flag arrays above.
                HenkanFlag = MidB(bytData, 50, 9)
                HenkanUma = Chars(bytData, 59, 28)
                HenkanWaku = Chars(bytData, 87, 8)
                HenkanDoWaku = Chars(bytData, 95, 8)
                ' Element counts: PayTansyo 3, PayFukusyo 5, PayWakuren 3, PayUmaren 3, PayWide 7,
                ' PayUmatan 6, PaySanrenpuku 3, PaySanrentan 6. The loop bounds below must match
                ' these counts.
                ReDim PayTansyo(2) : ReDim PayFukusyo(4) : ReDim PayWakuren(2)
                ReDim PayUmaren(2) : ReDim PayWide(6) : ReDim PayUmatan(5)
                ReDim PaySanrenpuku(2) : ReDim PaySanrentan(5)
                ' The four three-element arrays share one loop, but each keeps its own start and
                ' stride. For i = 2: PayTansyo reads 129-141, PayWakuren 233-245, PayUmaren
                ' 278-293 and PaySanrenpuku 586-603.
                For i As Integer = 0 To 2
                    PayTansyo(i).SetData(bytData, 103 + PAY_INFO1.SIZE * i)
                    PayWakuren(i).SetData(bytData, 207 + PAY_INFO1.SIZE * i)
                    PayUmaren(i).SetData(bytData, 246 + PAY_INFO2.SIZE * i)
                    PaySanrenpuku(i).SetData(bytData, 550 + PAY_INFO3.SIZE * i)
                Next
                For i As Integer = 0 To 4
                    ' i = 4 reads 194-206, which ends just before PayWakuren at 207.
                    PayFukusyo(i).SetData(bytData, 142 + PAY_INFO1.SIZE * i)
                Next
                For i As Integer = 0 To 6
                    ' i = 6 reads 390-405. Bytes 406-453 are not read, and PayUmatan starts at
                    ' 454.
                    PayWide(i).SetData(bytData, 294 + PAY_INFO2.SIZE * i)
                Next
                For i As Integer = 0 To 5
                    PayUmatan(i).SetData(bytData, 454 + PAY_INFO2.SIZE * i)
                    ' i = 5 reads PayUmatan at 534-549 and PaySanrentan at 699-717. Bytes 718-719
                    ' complete LENGTH 719.
                    PaySanrentan(i).SetData(bytData, 604 + PAY_INFO4.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Rest = 719 - 27 = 692.
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>VintCount one-byte flags from VintPos.</summary>
        Friend Function Chars(ByVal VbytData() As Byte, ByVal VintPos As Integer, ByVal VintCount As Integer) As String()
            ' A VintCount of 0 declares strFlags(-1), which is an empty array, and the loop does
            ' not run.
            Dim strFlags(VintCount - 1) As String
            For i As Integer = 0 To VintCount - 1
                ' Each flag is one byte, so element i is byte VintPos + i. HR's FuseirituFlag,
                ' read from 32 with a count of 9, ends at 40.
                strFlags(i) = MidB(VbytData, VintPos + i, 1)
            Next
            Return strFlags
        End Function

        ''' <summary>単勝オッズ (8): 馬番 2, オッズ 4, 人気 2</summary>
        Public Structure ODDS_TANSYO_INFO
            ''' <summary>
            ''' 8 = 2 + 4 + 2. O1 reads 28 of these from 44, stepping by SIZE.
            ''' </summary>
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
            ''' <summary>
            ''' 12 = 2 + 4 + 4 + 2. O1 reads 28 of these from 268.
            ''' </summary>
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
            ''' <summary>
            ''' ODDS_INFO has no SIZE because its widths come from each call. OddsList computes the
            ''' stride as the sum of the three widths.
            ''' </summary>
            Public Kumi As String
            Public Odds As String
            Public Ninki As String
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer, ByVal intKumi As Integer, ByVal intOdds As Integer, ByVal intNinki As Integer)
                Kumi = MidB(bytData, intPos, intKumi)
                ' Odds starts right after Kumi, and Ninki after both. With the widths 6/7/4, Kumi
                ' covers +0 to +5, Odds +6 to +12 and Ninki +13 to +16.
                Odds = MidB(bytData, intPos + intKumi, intOdds)
                Ninki = MidB(bytData, intPos + intKumi + intOdds, intNinki)
            End Sub
        End Structure

        ''' <summary>ワイドオッズ (17): 組番 4, 最低 5, 最高 5, 人気 3</summary>
        Public Structure ODDS_WIDE_INFO
            ''' <summary>
            ''' 17 = 4 + 5 + 5 + 3. Because it has two odds fields, it keeps its own SetData and
            ''' SIZE instead of going through ODDS_INFO.
            ''' </summary>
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
            ' A VintCount of 0 gives an empty array.
            Dim stcList(VintCount - 1) As ODDS_INFO
            For i As Integer = 0 To VintCount - 1
                ' The stride is the sum of the three widths. For O2 (4/6/3, stride 13), element i
                ' = 2 starts at 41 + 26 = 67, and the last, i = 152, starts at 41 + 1976 = 2017
                ' and ends at 2029.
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
                ' Byte 43, between WakurenFlag at 42 and the first win entry at 44, is not read.
                WakurenFlag = MidB(bytData, 42, 1)
                ReDim OddsTansyoInfo(27)
                ReDim OddsFukusyoInfo(27)
                For i As Integer = 0 To 27
                    ' Both arrays fill in one loop. i = 27 reads the win entry at 260-267 and the
                    ' place entry at 592-603, which ends just before the bracket odds at 604.
                    OddsTansyoInfo(i).SetData(bytData, 44 + ODDS_TANSYO_INFO.SIZE * i)
                    OddsFukusyoInfo(i).SetData(bytData, 268 + ODDS_FUKUSYO_INFO.SIZE * i)
                Next
                ' Bracket odds use the widths 2/5/2, a 9-byte stride. The last of the 36 entries
                ' (i = 35) covers 919-927, and nothing after 927 is read.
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
                ' The last of the 153 entries starts at 2017 and ends at 2029. The bytes from 2030
                ' to LENGTH are not read.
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
                    ' The entries step by ODDS_WIDE_INFO.SIZE, so i = 152 covers 41 + 2584 = 2625
                    ' to 2641.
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
                ' These are the same 4/6/3 widths as O2 but with 306 entries: the last begins at
                ' 41 + 13 x 305 = 4006 and ends at 4018.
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
                ' The widths 6/6/3 give a 15-byte stride, so the last entry (i = 815) covers
                ' 12266-12280.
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
                ' The widths 6/7/4 give a 17-byte stride, so the last of the 4896 entries covers
                ' 83256-83272. Each call allocates 4896 ODDS_INFO values holding three strings
                ' each, more than any other SetData in this module.
                OddsSanrentanInfo = OddsList(bytData, 41, 4896, 6, 7, 4)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

#End Region

#Region "WF, TK, RC, CS, HC, DM, TM, CK"

        ''' <summary>重勝式対象レース情報 (8)</summary>
        Public Structure WF_RACE_INFO
            ''' <summary>
            ''' 8 = four 2-byte codes. The race's year and date are not part of this block; they
            ''' come from the record's KaisaiDate.
            ''' </summary>
            Public Const SIZE As Integer = 8
            Public JyoCD As String      '2
            Public Kaiji As String      '2
            Public Nichiji As String    '2
            Public RaceNum As String    '2
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                JyoCD = MidB(bytData, intPos, 2)
                Kaiji = MidB(bytData, intPos + 2, 2)
                Nichiji = MidB(bytData, intPos + 4, 2)
                RaceNum = MidB(bytData, intPos + 6, 2)
            End Sub
        End Structure

        ''' <summary>有効票数情報 (11)</summary>
        Public Structure WF_YUKO_HYO_INFO
            Public Const SIZE As Integer = 11
            Public Yuko_Hyo As String   '11
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Yuko_Hyo = MidB(bytData, intPos, 11)
            End Sub
        End Structure

        ''' <summary>重勝式払戻情報 (29)</summary>
        Public Structure WF_PAY_INFO
            ''' <summary>
            ''' 29 = 10 + 9 + 10. WF reads 243 of these from 167.
            ''' </summary>
            Public Const SIZE As Integer = 29
            Public Kumiban As String        '10 組番 (5レースの馬番)
            Public Pay As String            '9 払戻金
            Public Tekichu_Hyo As String    '10 的中票数
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Kumiban = MidB(bytData, intPos, 10)
                Pay = MidB(bytData, intPos + 10, 9)
                Tekichu_Hyo = MidB(bytData, intPos + 19, 10)
            End Sub
        End Structure

        ''' <summary>WF 重勝式(WIN5) (7215); key: KaisaiDate (fields Year, MonthDay)</summary>
        Public Structure JV_WF_INFO
            Public Const LENGTH As Integer = 7215
            Public head As RECORD_ID                        '1
            Public KaisaiDate As YMD                        '12 開催年月日
            Public WFRaceInfo() As WF_RACE_INFO             '22 (x 5)
            Public Hatsubai_Hyo As String                   '68 (11) 重勝式発売票数
            Public WFYukoHyoInfo() As WF_YUKO_HYO_INFO      '79 (x 5) 有効票数 (1-5レース目)
            Public HenkanFlag As String                     '134 (1) 返還フラグ
            Public FuseiritsuFlag As String                 '135 (1) 不成立フラグ
            Public TekichunashiFlag As String               '136 (1) 的中無フラグ
            Public COShoki As String                        '137 (15) キャリーオーバー金額初期
            Public COZanDaka As String                      '152 (15) キャリーオーバー金額残高
            Public WFPayInfo() As WF_PAY_INFO               '167 (x 243)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                ' WF has no RACE_ID. The 8-byte date at 12-19 is its whole key, which is why
                ' GetFieldInfo splits it into Year and MonthDay columns.
                KaisaiDate.SetData(bytData, 12)
                ReDim WFRaceInfo(4)
                ReDim WFYukoHyoInfo(4)
                For i As Integer = 0 To 4
                    ' The two arrays fill in one loop. WFRaceInfo i = 4 reads 54-61, then 62-67
                    ' are skipped before Hatsubai_Hyo at 68. WFYukoHyoInfo i = 4 reads 123-133,
                    ' just before HenkanFlag at 134.
                    WFRaceInfo(i).SetData(bytData, 22 + WF_RACE_INFO.SIZE * i)
                    WFYukoHyoInfo(i).SetData(bytData, 79 + WF_YUKO_HYO_INFO.SIZE * i)
                Next
                Hatsubai_Hyo = MidB(bytData, 68, 11)
                HenkanFlag = MidB(bytData, 134, 1)
                FuseiritsuFlag = MidB(bytData, 135, 1)
                TekichunashiFlag = MidB(bytData, 136, 1)
                COShoki = MidB(bytData, 137, 15)
                COZanDaka = MidB(bytData, 152, 15)
                ReDim WFPayInfo(242)
                For i As Integer = 0 To 242
                    ' Each entry is 29 bytes, so i = 242 starts at 167 + 7018 = 7185 and ends at
                    ' 7213.
                    WFPayInfo(i).SetData(bytData, 167 + WF_PAY_INFO.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Year (12-15) and MonthDay (16-19) together cover the KaisaiDate bytes, so there
                ' is one row per date. Rest = 7215 - 19 = 7196.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                                   Fld("Year", 4, True), Fld("MonthDay", 4, True))
            End Function
        End Structure

        ''' <summary>登録馬毎情報 (70)</summary>
        Public Structure TOKUUMA_INFO
            ''' <summary>
            ''' 70 = 3 + 10 + 36 + 2 + 1 + 1 + 5 + 8 + 3 + 1.
            ''' </summary>
            Public Const SIZE As Integer = 70
            Public Num As String                '3 連番
            Public KettoNum As String           '10
            Public Bamei As String              '36
            Public UmaKigoCD As String          '2
            Public SexCD As String              '1
            Public TozaiCD As String            '1
            Public ChokyosiCode As String       '5
            Public ChokyosiRyakusyo As String   '8
            Public Futan As String              '3 (0.1kg)
            Public Koryu As String              '1 交流区分
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Num = MidB(bytData, intPos, 3)
                KettoNum = MidB(bytData, intPos + 3, 10)
                Bamei = MidB(bytData, intPos + 13, 36)
                UmaKigoCD = MidB(bytData, intPos + 49, 2)
                SexCD = MidB(bytData, intPos + 51, 1)
                TozaiCD = MidB(bytData, intPos + 52, 1)
                ChokyosiCode = MidB(bytData, intPos + 53, 5)
                ChokyosiRyakusyo = MidB(bytData, intPos + 58, 8)
                Futan = MidB(bytData, intPos + 66, 3)
                Koryu = MidB(bytData, intPos + 69, 1)
            End Sub
        End Structure

        ''' <summary>TK 特別登録馬 (21657)</summary>
        Public Structure JV_TK_TOKUUMA
            Public Const LENGTH As Integer = 21657
            Public head As RECORD_ID
            Public id As RACE_ID
            Public RaceInfo As RACE_INFO            '28
            Public GradeCD As String                '615 (1)
            Public JyokenInfo As RACE_JYOKEN        '616
            Public Kyori As String                  '637 (4)
            Public TrackCD As String                '641 (2)
            Public TorokuTosu As String             '653 (3)
            Public TokuUmaInfo() As TOKUUMA_INFO    '656 (x 300)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                RaceInfo.SetData(bytData, 28)
                GradeCD = MidB(bytData, 615, 1)
                ' RA skips byte 616, but TK reads its conditions from 616, right after GradeCD. As
                ' a result, TK's later positions do not match RA's: Kyori is at 637 here and at
                ' 698 in RA.
                JyokenInfo.SetData(bytData, 616)
                Kyori = MidB(bytData, 637, 4)
                TrackCD = MidB(bytData, 641, 2)
                ' Bytes 643-652 between TrackCD and TorokuTosu are not read. TorokuTosu is 3 bytes
                ' here, against 2 in RA.
                TorokuTosu = MidB(bytData, 653, 3)
                ReDim TokuUmaInfo(299)
                For i As Integer = 0 To 299
                    ' All 300 slots are read whatever TorokuTosu holds. i = 299 covers
                    ' 21586-21655.
                    TokuUmaInfo(i).SetData(bytData, 656 + TOKUUMA_INFO.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>レコード保持馬情報 (130)</summary>
        Public Structure RECUMA_INFO
            ''' <summary>
            ''' 130 = 10 + 36 + 2 + 1 + 5 + 34 + 3 + 5 + 34.
            ''' </summary>
            Public Const SIZE As Integer = 130
            Public KettoNum As String       '10
            Public Bamei As String          '36
            Public UmaKigoCD As String      '2
            Public SexCD As String          '1
            Public ChokyosiCode As String   '5
            Public ChokyosiName As String   '34
            Public Futan As String          '3
            Public KisyuCode As String      '5
            Public KisyuName As String      '34
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                KettoNum = MidB(bytData, intPos, 10)
                Bamei = MidB(bytData, intPos + 10, 36)
                UmaKigoCD = MidB(bytData, intPos + 46, 2)
                SexCD = MidB(bytData, intPos + 48, 1)
                ChokyosiCode = MidB(bytData, intPos + 49, 5)
                ChokyosiName = MidB(bytData, intPos + 54, 34)
                Futan = MidB(bytData, intPos + 88, 3)
                KisyuCode = MidB(bytData, intPos + 91, 5)
                KisyuName = MidB(bytData, intPos + 96, 34)
            End Sub
        End Structure

        ''' <summary>RC レコードマスタ (501)</summary>
        Public Structure JV_RC_RECORD
            Public Const LENGTH As Integer = 501
            Public head As RECORD_ID
            Public RecInfoKubun As String           '12 (1) 1:コースレコード 2:G1レコード
            Public id As RACE_ID                    '13
            Public TokuNum As String                '29 (4)
            Public Hondai As String                 '33 (60)
            Public GradeCD As String                '93 (1)
            Public SyubetuCD As String              '94 (2)
            Public Kyori As String                  '96 (4)
            Public TrackCD As String                '100 (2)
            Public RecKubun As String               '102 (1)
            Public RecTime As String                '103 (4)
            Public TenkoBaba As TENKO_BABA_INFO     '107
            Public RecUmaInfo() As RECUMA_INFO      '110 (x 3)
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                ' RecInfoKubun takes byte 12, which pushes the race key to 13-28. RaceTableFields
                ' puts the key at 12-27, so it cannot describe this record.
                RecInfoKubun = MidB(bytData, 12, 1)
                id.SetData(bytData, 13)
                TokuNum = MidB(bytData, 29, 4)
                Hondai = MidB(bytData, 33, 60)
                GradeCD = MidB(bytData, 93, 1)
                SyubetuCD = MidB(bytData, 94, 2)
                Kyori = MidB(bytData, 96, 4)
                TrackCD = MidB(bytData, 100, 2)
                RecKubun = MidB(bytData, 102, 1)
                RecTime = MidB(bytData, 103, 4)
                TenkoBaba.SetData(bytData, 107)
                ReDim RecUmaInfo(2)
                For i As Integer = 0 To 2
                    ' Three holder blocks start at 110, so i = 2 covers 370-499.
                    RecUmaInfo(i).SetData(bytData, 110 + RECUMA_INFO.SIZE * i)
                Next
            End Sub
            ''' <summary>Primary key: RecInfoKubun, race, TokuNum, SyubetuCD, Kyori, TrackCD.</summary>
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' The columns run unbroken from byte 1 to 101. Hondai and GradeCD are plain
                ' columns placed so that the key columns after them land on SyubetuCD 94, Kyori 96
                ' and TrackCD 100. Rest = 501 - 101 = 400.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                                   Fld("RecInfoKubun", 1, True), Fld("Year", 4, True), Fld("MonthDay", 4, True),
                                   Fld("JyoCD", 2, True), Fld("Kaiji", 2, True), Fld("Nichiji", 2, True),
                                   Fld("RaceNum", 2, True), Fld("TokuNum", 4, True), Fld("Hondai", 60),
                                   Fld("GradeCD", 1), Fld("SyubetuCD", 2, True), Fld("Kyori", 4, True),
                                   Fld("TrackCD", 2, True))
            End Function
        End Structure

        ''' <summary>CS コース情報 (6829)</summary>
        Public Structure JV_CS_COURSE
            Public Const LENGTH As Integer = 6829
            Public head As RECORD_ID
            Public JyoCD As String      '12 (2)
            Public Kyori As String      '14 (4)
            Public TrackCD As String    '18 (2)
            Public KaishuDate As YMD    '20 コース改修年月日
            Public CourseEx As String   '28 (6800) コース説明
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                JyoCD = MidB(bytData, 12, 2)
                Kyori = MidB(bytData, 14, 4)
                TrackCD = MidB(bytData, 18, 2)
                KaishuDate.SetData(bytData, 20)
                ' CourseEx covers 28-6827.
                CourseEx = MidB(bytData, 28, 6800)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' 11 + 2 + 4 + 2 + 8 = 27, so Rest is 6802. KaishuDate is in the key, so each
                ' revision of a course gets its own row.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                                   Fld("JyoCD", 2, True), Fld("Kyori", 4, True), Fld("TrackCD", 2, True),
                                   Fld("KaishuDate", 8, True))
            End Function
        End Structure

        ''' <summary>HC 坂路調教 (60); times in 0.1秒</summary>
        Public Structure JV_HC_HANRO
            Public Const LENGTH As Integer = 60
            Public head As RECORD_ID
            Public TresenKubun As String    '12 (1) 0:美浦 1:栗東
            Public ChokyoDate As YMD        '13
            Public ChokyoTime As String     '21 (4, hhmm)
            Public KettoNum As String       '25 (10)
            Public HaronTime4 As String     '35 (4) 4ハロン合計
            Public LapTime4 As String       '39 (3) 800M-600M
            Public HaronTime3 As String     '42 (4)
            Public LapTime3 As String       '46 (3)
            Public HaronTime2 As String     '49 (4)
            Public LapTime2 As String       '53 (3)
            Public LapTime1 As String       '56 (3) 200M-0M
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                ' TresenKubun takes byte 12, so this record has no race key. Its date at 13-20 is
                ' read with YMD.
                TresenKubun = MidB(bytData, 12, 1)
                ChokyoDate.SetData(bytData, 13)
                ChokyoTime = MidB(bytData, 21, 4)
                KettoNum = MidB(bytData, 25, 10)
                HaronTime4 = MidB(bytData, 35, 4)
                LapTime4 = MidB(bytData, 39, 3)
                HaronTime3 = MidB(bytData, 42, 4)
                LapTime3 = MidB(bytData, 46, 3)
                HaronTime2 = MidB(bytData, 49, 4)
                LapTime2 = MidB(bytData, 53, 3)
                LapTime1 = MidB(bytData, 56, 3)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' The columns end at KettoNum (25-34), so Rest = 60 - 34 = 26. The key combines
                ' TresenKubun, ChokyoDate, ChokyoTime and KettoNum.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                                   Fld("TresenKubun", 1, True), Fld("ChokyoDate", 8, True),
                                   Fld("ChokyoTime", 4, True), Fld("KettoNum", 10, True))
            End Function
        End Structure

        ''' <summary>マイニング予想 (15): 馬番 2, 予想走破タイム 5, 誤差+ 4, 誤差- 4</summary>
        Public Structure DM_INFO
            ''' <summary>
            ''' 15 = 2 + 5 + 4 + 4.
            ''' </summary>
            Public Const SIZE As Integer = 15
            Public Umaban As String
            Public DMTime As String
            Public DMGosaP As String
            Public DMGosaM As String
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Umaban = MidB(bytData, intPos, 2)
                DMTime = MidB(bytData, intPos + 2, 5)
                DMGosaP = MidB(bytData, intPos + 7, 4)
                DMGosaM = MidB(bytData, intPos + 11, 4)
            End Sub
        End Structure

        ''' <summary>DM タイム型データマイニング予想 (303)</summary>
        Public Structure JV_DM_INFO
            Public Const LENGTH As Integer = 303
            Public head As RECORD_ID
            Public id As RACE_ID
            Public DMInfo() As DM_INFO      '32 (x 18); 28-31 作成時分
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                ' Bytes 28-31, between the race key and the first entry, are not read. Eighteen
                ' entries follow from 32.
                ReDim DMInfo(17)
                For i As Integer = 0 To 17
                    ' i = 17 covers 287-301.
                    DMInfo(i).SetData(bytData, 32 + DM_INFO.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Rest = 303 - 27 = 276.
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>対戦型マイニング予想 (6): 馬番 2, 予測スコア 4</summary>
        Public Structure TM_INFO
            Public Const SIZE As Integer = 6
            Public Umaban As String
            Public TMScore As String
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                Umaban = MidB(bytData, intPos, 2)
                TMScore = MidB(bytData, intPos + 2, 4)
            End Sub
        End Structure

        ''' <summary>TM 対戦型データマイニング予想 (141)</summary>
        Public Structure JV_TM_INFO
            Public Const LENGTH As Integer = 141
            Public head As RECORD_ID
            Public id As RACE_ID
            Public TMInfo() As TM_INFO      '32 (x 18); 28-31 作成時分
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                ReDim TMInfo(17)
                For i As Integer = 0 To 17
                    ' As in DM, bytes 28-31 are skipped. The entries are 6 bytes each, so i = 17
                    ' covers 134-139.
                    TMInfo(i).SetData(bytData, 32 + TM_INFO.SIZE * i)
                Next
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Rest = 141 - 27 = 114.
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>VintCount 着回数(3桁 x 6) from VintPos.</summary>
        Friend Function Chaku3List(ByVal VbytData() As Byte, ByVal VintPos As Integer, ByVal VintCount As Integer) As CHAKUKAISU3_INFO()
            ' A VintCount of 0 gives an empty array.
            Dim stcList(VintCount - 1) As CHAKUKAISU3_INFO
            For i As Integer = 0 To VintCount - 1
                ' The stride is 18, so in a 9-block list the last block (i = 8) starts 144 bytes
                ' after VintPos.
                stcList(i).SetData(VbytData, VintPos + CHAKUKAISU3_INFO.SIZE * i)
            Next
            Return stcList
        End Function

        ''' <summary>
        ''' 出走別着度数 馬 (1357). Offsets from the start of the block (record byte 28); the 状態別,
        ''' 競馬場別 and 登録レース数 parts are not read.
        ''' </summary>
        Public Structure CHAKUUMA_INFO
            ''' <summary>
            ''' SIZE 1357 is the full width of the block. JV_CK_CHAKU uses it to place the jockey
            ''' block at 28 + 1357 = 1385, even though SetData reads only part of these bytes.
            ''' </summary>
            Public Const SIZE As Integer = 1357
            Public KettoNum As String                           '+0 (10)
            Public Bamei As String                              '+10 (36)
            Public RuikeiHonsyoHeiti As String                  '+46 (9) 平地本賞金累計
            Public RuikeiHonsyoSyogai As String                 '+55 (9)
            Public RuikeiFukaHeichi As String                   '+64 (9)
            Public RuikeiFukaSyogai As String                   '+73 (9)
            Public RuikeiSyutokuHeichi As String                '+82 (9) 平地収得賞金累計
            Public RuikeiSyutokuSyogai As String                '+91 (9)
            Public ChakuSogo As CHAKUKAISU3_INFO                '+100 総合
            Public ChakuKaisuBa() As CHAKUKAISU3_INFO           '+136 (x 7) 芝直,芝右,芝左,ダ直,ダ右,ダ左,障害
            Public ChakuKaisuSibaKyori() As CHAKUKAISU3_INFO    '+478 (x 9) 芝 ～1200 … 2801～
            Public ChakuKaisuDirtKyori() As CHAKUKAISU3_INFO    '+640 (x 9) ダ
            Public Kyakusitu() As String                        '+1342 (3 x 4) 逃げ,先行,差し,追込
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                KettoNum = MidB(bytData, intPos, 10)
                Bamei = MidB(bytData, intPos + 10, 36)
                RuikeiHonsyoHeiti = MidB(bytData, intPos + 46, 9)
                RuikeiHonsyoSyogai = MidB(bytData, intPos + 55, 9)
                RuikeiFukaHeichi = MidB(bytData, intPos + 64, 9)
                RuikeiFukaSyogai = MidB(bytData, intPos + 73, 9)
                RuikeiSyutokuHeichi = MidB(bytData, intPos + 82, 9)
                RuikeiSyutokuSyogai = MidB(bytData, intPos + 91, 9)
                ' ChakuSogo covers +100 to +117. Bytes +118 to +135 are not read before the seven
                ' course blocks at +136.
                ChakuSogo.SetData(bytData, intPos + 100)
                ' The seven 18-byte blocks end at +261. Bytes +262 to +477 are skipped.
                ChakuKaisuBa = Chaku3List(bytData, intPos + 136, 7)
                ChakuKaisuSibaKyori = Chaku3List(bytData, intPos + 478, 9)
                ' The dirt blocks follow the turf blocks directly (478 + 9 x 18 = 640) and end at
                ' +801. Bytes +802 to +1341 are not read.
                ChakuKaisuDirtKyori = Chaku3List(bytData, intPos + 640, 9)
                ReDim Kyakusitu(3)
                For i As Integer = 0 To 3
                    ' i = 3 reads +1351 to +1353. The last three bytes of the 1357 are not read.
                    Kyakusitu(i) = MidB(bytData, intPos + 1342 + 3 * i, 3)
                Next
            End Sub
        End Structure

        ''' <summary>
        ''' 出走別着度数 騎手の本年・累計成績 (1220): 設定年, 本賞金・付加賞金 (平地, 障害), 芝・ダート・障害
        ''' の着回数; the distance and course parts after them are not read.
        ''' </summary>
        Public Structure CHAKU_SEI_RUIKEI_INFO
            ''' <summary>
            ''' SIZE 1220 is kept as the step between the two copies in CHAKUKISYU_INFO, even though
            ''' SetData reads only +0 to +151.
            ''' </summary>
            Public Const SIZE As Integer = 1220
            Public SetYear As String                    '+0 (4)
            Public HonSyokinHeichi As String            '+4 (10)
            Public HonSyokinSyogai As String            '+14 (10)
            Public FukaSyokinHeichi As String           '+24 (10)
            Public FukaSyokinSyogai As String           '+34 (10)
            Public ChakuKaisuSiba As CHAKUKAISU6_INFO   '+44
            Public ChakuKaisuDirt As CHAKUKAISU6_INFO   '+80
            Public ChakuKaisuSyogai As CHAKUKAISU6_INFO '+116
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                SetYear = MidB(bytData, intPos, 4)
                HonSyokinHeichi = MidB(bytData, intPos + 4, 10)
                HonSyokinSyogai = MidB(bytData, intPos + 14, 10)
                FukaSyokinHeichi = MidB(bytData, intPos + 24, 10)
                FukaSyokinSyogai = MidB(bytData, intPos + 34, 10)
                ChakuKaisuSiba.SetData(bytData, intPos + 44)
                ChakuKaisuDirt.SetData(bytData, intPos + 80)
                ' ChakuKaisuSyogai ends at +151 (116 + 36 - 1).
                ChakuKaisuSyogai.SetData(bytData, intPos + 116)
            End Sub
        End Structure

        ''' <summary>出走別着度数 騎手 (2479): 騎手コード 5, 騎手名 34, 本年・累計成績 x 2</summary>
        Public Structure CHAKUKISYU_INFO
            ''' <summary>
            ''' 2479 = 5 + 34 + 2 x 1220.
            ''' </summary>
            Public Const SIZE As Integer = 2479
            Public KisyuCode As String
            Public KisyuName As String
            Public HonRuikei() As CHAKU_SEI_RUIKEI_INFO     '(0) 本年 (1) 累計
            Public Sub SetData(ByVal bytData() As Byte, ByVal intPos As Integer)
                KisyuCode = MidB(bytData, intPos, 5)
                KisyuName = MidB(bytData, intPos + 5, 34)
                ReDim HonRuikei(1)
                For i As Integer = 0 To 1
                    ' i = 0 starts at +39 and i = 1 at +1259. Inside CK those are record bytes
                    ' 1424 and 2644.
                    HonRuikei(i).SetData(bytData, intPos + 39 + CHAKU_SEI_RUIKEI_INFO.SIZE * i)
                Next
            End Sub
        End Structure

        ''' <summary>
        ''' CK 出走別着度数 (6870): race, 馬 (28), 騎手 (1385), then 調教師, 馬主, 生産者 (not read).
        ''' Key: race, KettoNum.
        ''' </summary>
        Public Structure JV_CK_CHAKU
            Public Const LENGTH As Integer = 6870
            Public head As RECORD_ID
            Public id As RACE_ID
            Public UmaChaku As CHAKUUMA_INFO        '28
            Public KisyuChaku As CHAKUKISYU_INFO    '1385
            Public Sub Initialize()
                SetData("")
            End Sub
            Public Sub SetData(ByRef strBuff As String)
                Dim bytData() As Byte = AMSDatabase.AMSDatabase.Str2Byte(strBuff)
                head.SetData(bytData, 1)
                id.SetData(bytData, 12)
                UmaChaku.SetData(bytData, 28)
                ' The jockey block's position is derived from CHAKUUMA_INFO.SIZE rather than
                ' written as a literal, so it moves if that SIZE changes. It is 28 + 1357 = 1385.
                KisyuChaku.SetData(bytData, 28 + CHAKUUMA_INFO.SIZE)
            End Sub
            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' KettoNum at 28-37 is UmaChaku's first field, so the key is the race plus the
                ' horse. Rest = 6870 - 37 = 6833.
                Return RaceTableFields(LENGTH, Fld("KettoNum", 10, True))
            End Function
        End Structure

#End Region


        ''' <summary>The bytes of a record from the 1-based position VintPos to its end.</summary>
        Private Function BytesFrom(ByVal VbytData() As Byte, ByVal VintPos As Integer) As Byte()
            ' A Nothing array, or a position past the last byte, gives an empty array instead of
            ' reaching Array.Copy. A Length equal to VintPos still passes and yields just the last
            ' byte.
            If VbytData Is Nothing OrElse VbytData.Length < VintPos Then Return New Byte() {}
            ' VB array bounds are inclusive, so (Length - VintPos) allocates Length - VintPos + 1
            ' bytes. For 100 bytes read from 61 that is 40 bytes, covering bytes 61-100.
            Dim bytResult(VbytData.Length - VintPos) As Byte
            ' VintPos - 1 turns the 1-based position into Array.Copy's 0-based source index.
            Array.Copy(VbytData, VintPos - 1, bytResult, 0, bytResult.Length)
            Return bytResult
        End Function

#Region "Masters"

        ''' <summary>競走馬マスタ UM (1609)</summary>
        Public Structure JV_UM_UMA
            Public Const LENGTH As Integer = 1609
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
                ' The empty array runs the same reader as real data. Every array gets its normal
                ' size (14, 7, 12, 6 and 4 elements), and each field is set from no data.
                SetBytes(New Byte() {})
            End Sub

            Public Sub SetData(ByRef strBuff As String)
                ' SetData only converts the text. SetBytes holds the single list of positions that
                ' Initialize shares.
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
                ' Bytes 179-198, between BameiEng and UmaKigoCD, are not read.
                UmaKigoCD = MidB(bytData, 199, 2)
                SexCD = MidB(bytData, 201, 1)
                HinsyuCD = MidB(bytData, 202, 1)
                KeiroCD = MidB(bytData, 203, 2)
                ReDim Ketto3Info(13)
                For i As Integer = 0 To 13
                    ' Fourteen ancestor blocks start at 205, so i = 13 covers 803-848, just before
                    ' TozaiCD at 849.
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
                ' The two summary blocks are back to back: 1107-1124 and 1125-1142.
                ChakuChuo.SetData(bytData, 1125)
                ReDim ChakuKaisuBa(6)
                For i As Integer = 0 To 6
                    ' i = 6 covers 1251-1268, so the next blocks start at 1269.
                    ChakuKaisuBa(i).SetData(bytData, 1143 + CHAKUKAISU3_INFO.SIZE * i)
                Next
                ReDim ChakuKaisuJyotai(11)
                For i As Integer = 0 To 11
                    ' i = 11 covers 1467-1484.
                    ChakuKaisuJyotai(i).SetData(bytData, 1269 + CHAKUKAISU3_INFO.SIZE * i)
                Next
                ReDim ChakuKaisuKyori(5)
                For i As Integer = 0 To 5
                    ' i = 5 covers 1575-1592, and Kyakusitu follows from 1593.
                    ChakuKaisuKyori(i).SetData(bytData, 1485 + CHAKUKAISU3_INFO.SIZE * i)
                Next
                ReDim Kyakusitu(3)
                For i As Integer = 0 To 3
                    ' i = 3 covers 1602-1604. Bytes from 1605 to LENGTH are not read.
                    Kyakusitu(i) = MidB(bytData, 1593 + 3 * i, 3)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Filler1 (25 bytes, 22-46) covers DelKubun and the three dates, so Bamei lands on
                ' 47-82 as in SetBytes. Rest = 1609 - 82 = 1527.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("KettoNum", 10, True), Fld("Filler1", 25), Fld("Bamei", 36))
            End Function
        End Structure

        ''' <summary>騎手マスタ KS (4173)</summary>
        Public Structure JV_KS_KISYU
            Public Const LENGTH As Integer = 4173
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
                ' KisyuName covers 42-75. Bytes 76-109 are skipped before KisyuNameKana at 110.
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
                    ' Two blocks each: HatuKiJyo at 265 and 332, and HatuSyori at 399 and 463, the
                    ' second ending at 526.
                    HatuKiJyo(i).SetData(bytData, 265 + HATUKIJYO_INFO.SIZE * i)
                    HatuSyori(i).SetData(bytData, 399 + HATUSYORI_INFO.SIZE * i)
                Next
                ReDim SaikinJyusyo(2)
                ReDim HonZenRuikei(2)
                For i As Integer = 0 To 2
                    SaikinJyusyo(i).SetData(bytData, 527 + SAIKIN_JYUSYO_INFO.SIZE * i)
                    ' SaikinJyusyo i = 2 starts at 853 and ends at 1015. HonZenRuikei i = 2 starts
                    ' at 1016 + 2104 = 3120 and ends at 4171.
                    HonZenRuikei(i).SetData(bytData, 1016 + HON_ZEN_RUIKEISEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Filler1 covers 17-41, so KisyuName is 42-75. Rest = 4173 - 75 = 4098.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("KisyuCode", 5, True), Fld("Filler1", 25), Fld("KisyuName", 34))
            End Function
        End Structure

        ''' <summary>調教師マスタ CH (3862)</summary>
        Public Structure JV_CH_CHOKYOSI
            Public Const LENGTH As Integer = 3862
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
                    ' SaikinJyusyo ends at 704, and HonZenRuikei i = 2 covers 2809-3860.
                    HonZenRuikei(i).SetData(bytData, 705 + HON_ZEN_RUIKEISEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Same shape as KS: Filler1 covers 17-41 and ChokyosiName 42-75. Rest = 3862 - 75
                ' = 3787.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("ChokyosiCode", 5, True), Fld("Filler1", 25), Fld("ChokyosiName", 34))
            End Function
        End Structure

        ''' <summary>馬主マスタ BN (477)</summary>
        Public Structure JV_BN_BANUSI
            Public Const LENGTH As Integer = 477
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
                    ' The two 60-byte blocks cover 356-415 and 416-475.
                    HonRuikei(i).SetData(bytData, 356 + SEI_RUIKEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' 11 + 6 + 64 + 64 = 145 bytes are named, so Rest is 332.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("BanusiCode", 6, True), Fld("BanusiName_Co", 64), Fld("BanusiName", 64))
            End Function
        End Structure

        ''' <summary>生産者マスタ BR (545)</summary>
        Public Structure JV_BR_BREEDER
            Public Const LENGTH As Integer = 545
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
                    ' The two 60-byte blocks cover 424-483 and 484-543.
                    HonRuikei(i).SetData(bytData, 424 + SEI_RUIKEI_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' 11 + 8 + 72 + 72 = 163 bytes are named, so Rest is 382.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("BreederCode", 8, True), Fld("BreederName_Co", 72), Fld("BreederName", 72))
            End Function
        End Structure

        ''' <summary>繁殖馬マスタ HN (251)</summary>
        Public Structure JV_HN_HANSYOKU
            Public Const LENGTH As Integer = 251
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
                ' Bytes 22-29, between HansyokuNum and KettoNum, are not read, and neither is byte
                ' 40 before Bamei.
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
                ' Filler1 is 19 bytes (22-40), so Bamei lands on 41-76. Rest = 251 - 76 = 175.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("HansyokuNum", 10, True), Fld("Filler1", 19), Fld("Bamei", 36))
            End Function
        End Structure

        ''' <summary>系統情報 BT (6889)</summary>
        Public Structure JV_BT_KEITO
            Public Const LENGTH As Integer = 6889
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
                ' Bytes 22-51 are skipped. KeitoName covers 52-87 and KeitoEx 88-6887.
                KeitoName = MidB(bytData, 52, 36)
                KeitoEx = MidB(bytData, 88, 6800)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Filler1 covers 22-51 and KeitoName 52-87. Rest = 6889 - 87 = 6802.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("HansyokuNum", 10, True), Fld("Filler1", 30), Fld("KeitoName", 36))
            End Function
        End Structure

        ''' <summary>馬名の意味由来 HY (123)</summary>
        Public Structure JV_HY_BAMEIORIGIN
            Public Const LENGTH As Integer = 123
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
                ' Bytes 22-57 are not read, and Origin covers 58-121.
                Origin = MidB(bytData, 58, 64)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Only the head and KettoNum are named. Rest = 123 - 21 = 102.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("KettoNum", 10, True))
            End Function
        End Structure

#End Region

#Region "Real-time changes"

        ''' <summary>出走取消・競走除外 AV (78). The table keeps one record per race and horse number.</summary>
        Public Structure JV_AV_INFO
            Public Const LENGTH As Integer = 78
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
                ' Umaban is the last field read. Bytes 38-76 stay unread.
                Umaban = MidB(bytData, 36, 2)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' HappyoTime (28-35) is a plain column, not part of the key. A newer notice for
                ' the same race and Umaban therefore has the same key as the older one. Rest = 78
                ' - 37 = 41.
                Return RaceTableFields(LENGTH, Fld("HappyoTime", 8), Fld("Umaban", 2, True))
            End Function
        End Structure

        ''' <summary>騎手変更の変更後・変更前 (43)</summary>
        Public Structure JC_INFO
            ''' <summary>
            ''' 43 = 3 + 5 + 34 + 1.
            ''' </summary>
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
            Public Const LENGTH As Integer = 161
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
                ' Only the after-change block (74-116) is read. Bytes 117-159 are not read.
                JCInfoAfter.SetData(bytData, 74)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' HappyoTime in the key is what keeps successive changes for the same race and
                ' horse as separate rows. Rest = 161 - 37 = 124.
                Return RaceTableFields(LENGTH, Fld("HappyoTime", 8, True), Fld("Umaban", 2, True))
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
            Public Const LENGTH As Integer = 45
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
                ' Only the after-change time (36-39) is read. Bytes 40-43 are not.
                TCInfoAfter.SetData(bytData, 36)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Rest = 45 - 27 = 18. No field beyond the race joins the key.
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>コース (6): 距離, トラックコード</summary>
        Public Structure CC_INFO
            ''' <summary>
            ''' 6 = 4 + 2.
            ''' </summary>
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
            Public Const LENGTH As Integer = 50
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
                ' Only the after-change course (36-41) is read. Bytes 42-48 are not.
                CCInfoAfter.SetData(bytData, 36)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Rest = 50 - 27 = 23.
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

        ''' <summary>
        ''' 天候馬場状態 WE (42). Its race key has no race number (id.RaceNum stays ""): the notices of
        ''' a meeting day, kept in announcement time order.
        ''' </summary>
        Public Structure JV_WE_WEATHER
            Public Const LENGTH As Integer = 42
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
                ' The race key is read field by field because WE's key is only 14 bytes (12-25).
                ' RACE_ID.SetData would read 16 bytes and take RaceNum from 26-27, the first bytes
                ' of HappyoTime.
                id.Year = MidB(bytData, 12, 4)
                id.MonthDay = MidB(bytData, 16, 4)
                id.JyoCD = MidB(bytData, 20, 2)
                id.Kaiji = MidB(bytData, 22, 2)
                id.Nichiji = MidB(bytData, 24, 2)
                ' Setting RaceNum to "" also clears any value left from an earlier read of the
                ' same structure.
                id.RaceNum = ""
                HappyoTime.SetData(bytData, 26)
                HenkoID = MidB(bytData, 34, 1)
                TenkoBaba.SetData(bytData, 35)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' The race columns end at 25, and HappyoTime (26-33) and HenkoID (34) complete the
                ' key. Rest = 42 - 34 = 8. RaceTableFields is not used because it would add a
                ' RaceNum column over 26-27.
                Return TableFields(LENGTH, Fld("RecordSpec", 2), Fld("DataKubun", 1), Fld("MakeDate", 8),
                        Fld("Year", 4, True), Fld("MonthDay", 4, True), Fld("JyoCD", 2, True),
                        Fld("Kaiji", 2, True), Fld("Nichiji", 2, True),
                        Fld("HappyoTime", 8, True), Fld("HenkoID", 1, True))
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
                ' Bytes +2 to +37 are skipped. BaTaijyu is +38 to +40, ZogenFugo +41 and ZogenSa
                ' +42 to +44, which fills the 45 bytes.
                BaTaijyu = MidB(bytData, intPos + 38, 3)
                ZogenFugo = MidB(bytData, intPos + 41, 1)
                ZogenSa = MidB(bytData, intPos + 42, 3)
            End Sub
        End Structure

        ''' <summary>馬体重 WH (847). One record per race: 18 horses in horse number order.</summary>
        Public Structure JV_WH_BATAIJYU
            Public Const LENGTH As Integer = 847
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
                    ' Eighteen blocks start at 36, so i = 17 covers 801-845.
                    BataijyuInfo(i).SetData(bytData, 36 + BATAIJYU_INFO.SIZE * i)
                Next
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Rest = 847 - 27 = 820.
                Return RaceTableFields(LENGTH)
            End Function
        End Structure

#End Region

#Region "Images"

        ''' <summary>勝負服画像 FUKU_IMG: 服色標示 (60), then the image file bytes to the end.</summary>
        Public Structure FUKU_IMG
            Public Fukusyoku As String      '1 60
            Public ImageData() As Byte      '61 -

            Public Sub Initialize()
                ' Initialize passes an empty array, for which BytesFrom returns an empty
                ' ImageData.
                SetData(New Byte() {})
            End Sub

            Public Sub SetData(ByRef bytData() As Byte)
                Fukusyoku = MidB(bytData, 1, 60)
                ' ImageData receives every byte from 61 on, however long the buffer is. A buffer
                ' of 60 bytes or fewer gives an empty ImageData.
                ImageData = BytesFrom(bytData, 61)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' The definition is written out rather than built by TableFields because this
                ' record has no LENGTH. Rest is given 1 byte.
                Return {Fld("Fukusyoku", 60, True), Fld("Rest", 1)}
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
                ' The 16-byte key takes bytes 1-16, so the image starts at 17. A buffer of 16
                ' bytes or fewer gives an empty ImageData.
                ImageData = BytesFrom(bytData, 17)
            End Sub

            Public Shared Function GetFieldInfo() As AmsDb.AmsDb.DataFieldInfo()
                ' Course is the only key column, the whole 16-byte key kept as one string. Rest is
                ' a fixed 1 byte because the length varies.
                Return {Fld("Course", 16, True), Fld("Rest", 1)}
            End Function
        End Structure

#End Region

    End Module

End Namespace
