' Index structures of the masters (UM, KS, CH, BN, BR, HN, BT, HY), the real-time change records
' (AV, JC, TC, CC, WE, WH) and the image tables. Helper B's part of JVData_IndexInf, to be merged into
' that module. INDEX_0 is the table's primary key (JVLink_Stluct GetFieldInfo); INDEX_n (n >= 1) are
' the added indexes, whose SetFieldInfo gives their fields in key order. A read's key is made of the
' values of the leading fields up to the first empty one, so the name indexes start with the name
' (prefix searches of frmDBS0010) and the race indexes go race, then time, then horse number.
Namespace UmaJVData

    Public Module JVData_IndexInf_B

        Private ReadOnly RACE_KEY() As String = {"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum"}

        ''' <summary>SelectInfo of the named fields with their values, in key order.</summary>
        Private Function MakeSelectInfo(ByVal VstrNames() As String, ByVal ParamArray VstrValues() As String) As AmsDb.AmsDb.SelectInfo()
            Dim stcInfo(VstrNames.Length - 1) As AmsDb.AmsDb.SelectInfo
            For i As Integer = 0 To VstrNames.Length - 1
                stcInfo(i).strFiledName = VstrNames(i)
                stcInfo(i).strFindStr = VstrValues(i)
            Next
            Return stcInfo
        End Function

        ''' <summary>FieldInfo of an added index, in key order.</summary>
        Private Function MakeFieldInfo(ByVal ParamArray VstrNames() As String) As AmsDb.AmsDb.FieldInfo()
            Return VstrNames.Select(Function(s) New AmsDb.AmsDb.FieldInfo With {.strFiledName = s}).ToArray
        End Function

#Region "Masters"

        ''' <summary>JV_UM_UMA 主キー: 血統登録番号</summary>
        Public Structure JV_UM_UMA_INDEX_0
            Public KettoNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KettoNum = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"KettoNum"}, KettoNum)
            End Sub
        End Structure

        ''' <summary>JV_UM_UMA index 1: 馬名</summary>
        Public Structure JV_UM_UMA_INDEX_1
            Public Bamei As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Bamei = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"Bamei"}, Bamei)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("Bamei")
            End Sub
        End Structure

        ''' <summary>JV_KS_KISYU 主キー: 騎手コード</summary>
        Public Structure JV_KS_KISYU_INDEX_0
            Public KisyuCode As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KisyuCode = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"KisyuCode"}, KisyuCode)
            End Sub
        End Structure

        ''' <summary>JV_KS_KISYU index 1: 騎手名</summary>
        Public Structure JV_KS_KISYU_INDEX_1
            Public KisyuName As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KisyuName = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"KisyuName"}, KisyuName)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("KisyuName")
            End Sub
        End Structure

        ''' <summary>JV_CH_CHOKYOSI 主キー: 調教師コード</summary>
        Public Structure JV_CH_CHOKYOSI_INDEX_0
            Public ChokyosiCode As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                ChokyosiCode = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"ChokyosiCode"}, ChokyosiCode)
            End Sub
        End Structure

        ''' <summary>JV_CH_CHOKYOSI index 1: 調教師名</summary>
        Public Structure JV_CH_CHOKYOSI_INDEX_1
            Public ChokyosiName As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                ChokyosiName = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"ChokyosiName"}, ChokyosiName)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("ChokyosiName")
            End Sub
        End Structure

        ''' <summary>JV_BN_BANUSI 主キー: 馬主コード</summary>
        Public Structure JV_BN_BANUSI_INDEX_0
            Public BanusiCode As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                BanusiCode = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"BanusiCode"}, BanusiCode)
            End Sub
        End Structure

        ''' <summary>JV_BN_BANUSI index 1: 馬主名(法人格有)</summary>
        Public Structure JV_BN_BANUSI_INDEX_1
            Public BanusiName_Co As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                BanusiName_Co = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"BanusiName_Co"}, BanusiName_Co)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("BanusiName_Co")
            End Sub
        End Structure

        ''' <summary>JV_BN_BANUSI index 2: 馬主名(法人格無)</summary>
        Public Structure JV_BN_BANUSI_INDEX_2
            Public BanusiName As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                BanusiName = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"BanusiName"}, BanusiName)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("BanusiName")
            End Sub
        End Structure

        ''' <summary>JV_BR_BREEDER 主キー: 生産者コード</summary>
        Public Structure JV_BR_BREEDER_INDEX_0
            Public BreederCode As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                BreederCode = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"BreederCode"}, BreederCode)
            End Sub
        End Structure

        ''' <summary>JV_BR_BREEDER index 1: 生産者名(法人格有)</summary>
        Public Structure JV_BR_BREEDER_INDEX_1
            Public BreederName_Co As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                BreederName_Co = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"BreederName_Co"}, BreederName_Co)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("BreederName_Co")
            End Sub
        End Structure

        ''' <summary>JV_BR_BREEDER index 2: 生産者名(法人格無)</summary>
        Public Structure JV_BR_BREEDER_INDEX_2
            Public BreederName As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                BreederName = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"BreederName"}, BreederName)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("BreederName")
            End Sub
        End Structure

        ''' <summary>JV_HN_HANSYOKU 主キー: 繁殖登録番号</summary>
        Public Structure JV_HN_HANSYOKU_INDEX_0
            Public HansyokuNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                HansyokuNum = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"HansyokuNum"}, HansyokuNum)
            End Sub
        End Structure

        ''' <summary>JV_HN_HANSYOKU index 1: 馬名</summary>
        Public Structure JV_HN_HANSYOKU_INDEX_1
            Public Bamei As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Bamei = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"Bamei"}, Bamei)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("Bamei")
            End Sub
        End Structure

        ''' <summary>JV_BT_KEITO 主キー: 繁殖登録番号</summary>
        Public Structure JV_BT_KEITO_INDEX_0
            Public HansyokuNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                HansyokuNum = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"HansyokuNum"}, HansyokuNum)
            End Sub
        End Structure

        ''' <summary>JV_BT_KEITO index 1: 系統名</summary>
        Public Structure JV_BT_KEITO_INDEX_1
            Public KeitoName As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KeitoName = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"KeitoName"}, KeitoName)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("KeitoName")
            End Sub
        End Structure

        ''' <summary>JV_HY_BAMEIORIGIN 主キー: 血統登録番号</summary>
        Public Structure JV_HY_BAMEIORIGIN_INDEX_0
            Public KettoNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KettoNum = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"KettoNum"}, KettoNum)
            End Sub
        End Structure

#End Region

#Region "Real-time changes"

        ''' <summary>JV_AV_INFO 主キー: レース, 馬番</summary>
        Public Structure JV_AV_INFO_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public Umaban As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = "" : Umaban = ""
                ReDim stcIndexInfo(6)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo(RACE_KEY.Concat({"Umaban"}).ToArray, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum, Umaban)
            End Sub
        End Structure

        ''' <summary>JV_JC_INFO 主キー: レース, 発表月日時分, 馬番 (a race's changes in time order)</summary>
        Public Structure JV_JC_INFO_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public HappyoTime As String
            Public Umaban As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = "" : HappyoTime = "" : Umaban = ""
                ReDim stcIndexInfo(7)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo(RACE_KEY.Concat({"HappyoTime", "Umaban"}).ToArray, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum, HappyoTime, Umaban)
            End Sub
        End Structure

        ''' <summary>JV_TC_INFO 主キー: レース</summary>
        Public Structure JV_TC_INFO_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = ""
                ReDim stcIndexInfo(5)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo(RACE_KEY, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_CC_INFO 主キー: レース</summary>
        Public Structure JV_CC_INFO_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = ""
                ReDim stcIndexInfo(5)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo(RACE_KEY, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_WE_WEATHER 主キー: 開催日 (レース番号なし), 発表月日時分, 変更識別</summary>
        Public Structure JV_WE_WEATHER_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public HappyoTime As String
            Public HenkoID As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : HappyoTime = "" : HenkoID = ""
                ReDim stcIndexInfo(6)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "HappyoTime", "HenkoID"},
                                              Year, MonthDay, JyoCD, Kaiji, Nichiji, HappyoTime, HenkoID)
            End Sub
        End Structure

        ''' <summary>JV_WH_BATAIJYU 主キー: レース</summary>
        Public Structure JV_WH_BATAIJYU_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = ""
                ReDim stcIndexInfo(5)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo(RACE_KEY, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

#End Region

#Region "Images"

        ''' <summary>FUKU_IMG 主キー: 服色標示 ("No_Image" is the placeholder's key)</summary>
        Public Structure FUKU_IMG_INDEX_0
            Public Fukusyoku As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Fukusyoku = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"Fukusyoku"}, Fukusyoku)
            End Sub
        End Structure

        ''' <summary>COURSE_IMG 主キー: コース改修年月日 + 競馬場コード + 距離 + トラックコード</summary>
        Public Structure COURSE_IMG_INDEX_0
            Public Course As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Course = ""
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                stcIndexInfo = MakeSelectInfo({"Course"}, Course)
            End Sub
        End Structure

#End Region

    End Module

End Namespace
