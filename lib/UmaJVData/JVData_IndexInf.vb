' Index structures (JVData_IndexInf) of every JV_* table and of the image tables. INDEX_0 is the table's primary key (the PRIMARY fields of the record's
' GetFieldInfo, same order); INDEX_n (n >= 1) are added indexes whose SetFieldInfo gives their
' fields in key order. The database reads with the values of the leading index fields up to the
' first empty one and sorts by the field bytes, so each added index starts with what its callers
' give and ends with the date they read on from.
Namespace UmaJVData

    ''' <summary>
    ''' Every structure follows the same steps. Initialize blanks each key field and sizes
    ''' stcIndexInfo to one slot per field. The caller then sets the fields, and SetIndex replaces
    ''' stcIndexInfo with a new array that pairs each field name with its current value in key
    ''' order. SetIndex copies the values when it runs, so a field changed afterwards is not seen
    ''' until SetIndex is called again. These are structures, so SetIndex on a copy, for example one
    ''' passed ByVal, updates only that copy's array.
    ''' </summary>
    Public Module JVData_IndexInf

        ''' <summary>Index numbers of the added indexes that mdlVerUp adds to older databases.</summary>
        Public Enum eIndexType
            ''' <summary>
            ''' Each value is the n of the table's INDEX_n structure, not a unique number.
            ''' INDEX_TRAINING_1_TY_HC and INDEX_RACE_1_TY_RC are both 1 (JV_HC_HANRO_INDEX_1 and
            ''' JV_RC_RECORD_INDEX_1). A value alone therefore cannot name its table, and turning 1
            ''' back into a name cannot tell the two apart.
            ''' </summary>
            INDEX_TRAINING_1_TY_HC = 1
            INDEX_RACE_1_TY_RC = 1
            ''' <summary>
            ''' This is JV_RC_RECORD_INDEX_2, the second added index of the same table as
            ''' INDEX_RACE_1_TY_RC.
            ''' </summary>
            INDEX_RACE_2_TY_RC = 2
        End Enum

        ''' <summary>SelectInfo of the named fields with their values, in key order.</summary>
        Friend Function MakeSelectInfo(ByVal VstrNames() As String, ByVal ParamArray VstrValues() As String) As AmsDb.AmsDb.SelectInfo()
            ' Slot i pairs VstrNames(i) with VstrValues(i), so the values must come in the same
            ' order as the names. Extra values are ignored, and fewer values than names throw
            ' IndexOutOfRangeException. An empty names array gives a zero-length result, because
            ' the upper bound is -1 and the loop never runs. Values are stored exactly as passed:
            ' no trimming, and Nothing stays Nothing.
            Dim stcInfo(VstrNames.Length - 1) As AmsDb.AmsDb.SelectInfo
            For i As Integer = 0 To VstrNames.Length - 1
                stcInfo(i).strFiledName = VstrNames(i)
                stcInfo(i).strFindStr = VstrValues(i)
            Next
            Return stcInfo
        End Function

        ''' <summary>FieldInfo of an added index, in key order.</summary>
        Friend Function MakeFieldInfo(ByVal ParamArray VstrNames() As String) As AmsDb.AmsDb.FieldInfo()
            ' The argument order is kept and becomes the key order of the added index. Only the
            ' field name is set on each FieldInfo; its other members keep their defaults.
            Return VstrNames.Select(Function(s) New AmsDb.AmsDb.FieldInfo With {.strFiledName = s}).ToArray
        End Function

        ''' <summary>
        ''' This is the key order of every race-keyed table here. SE and CK build their longer lists
        ''' with Concat, which makes a new array and leaves this shared one unchanged.
        ''' </summary>
        Private ReadOnly RACE_FIELDS() As String = {"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum"}

        ''' <summary>"" for a value of zeros only (callers give 0 for "from the start").</summary>
        Private Function NotZero(ByVal VstrValue As String) As String
            ' Trim removes the spaces, then Trim("0"c) strips zeros from both ends. If nothing is
            ' left, the value was blank or all zeros. For example "0" and "0000" give "". "2010"
            ' comes back unchanged as "2010", because non-zero digits remain, and the original
            ' value, not the trimmed one, is returned.
            If VstrValue Is Nothing OrElse VstrValue.Trim.Trim("0"c) = "" Then Return ""
            Return VstrValue
        End Function

#Region "Race records: key Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum"

        ''' <summary>JV_RA_RACE 主キー: レース</summary>
        Public Structure JV_RA_RACE_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            ''' <summary>
            ''' ReDim(5) gives six slots for the six key fields. SetIndex replaces the array as a
            ''' whole, so these slots matter only to code that reads stcIndexInfo before SetIndex
            ''' runs.
            ''' </summary>
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = ""
                ReDim stcIndexInfo(5)
            End Sub
            Public Sub SetIndex()
                ' With all six fields set, the key names one race. Leaving the trailing fields ""
                ' reads a range instead, for example Year and MonthDay alone for a whole day,
                ' because the read stops at the first empty value.
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_SE_RACE_UMA 主キー: レース, 馬番, 血統登録番号</summary>
        Public Structure JV_SE_RACE_UMA_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public Umaban As String
            Public KettoNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = ""
                Umaban = "" : KettoNum = ""
                ' Eight slots, one for each field of the longer key.
                ReDim stcIndexInfo(7)
            End Sub
            Public Sub SetIndex()
                ' The name list is RACE_FIELDS plus Umaban and KettoNum. Those eight names are
                ' matched by position to the eight values that follow, so both lists must keep the
                ' same order.
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS.Concat({"Umaban", "KettoNum"}).ToArray,
                                              Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum, Umaban, KettoNum)
            End Sub
        End Structure

        ''' <summary>
        ''' JV_SE_RACE_UMA index 1: 血統登録番号, 開催年, 開催月日 (one horse's runs by date). A Year or
        ''' MonthDay of zeros (frmDBS0015 gives 0) counts as not given, so the read takes all runs.
        ''' </summary>
        Public Structure JV_SE_RACE_UMA_INDEX_1
            Public KettoNum As String
            Public Year As String
            Public MonthDay As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KettoNum = "" : Year = "" : MonthDay = ""
                ReDim stcIndexInfo(2)
            End Sub
            Public Sub SetIndex()
                ' KettoNum is passed as is, while Year and MonthDay go through NotZero. KettoNum
                ' with Year "0" and MonthDay "0" gives the values KettoNum, "", "", so only
                ' KettoNum is used and every run is read. Year "2019" with MonthDay "0000" uses
                ' KettoNum and Year. Year "0" with MonthDay "0601" stops at the empty Year, so
                ' MonthDay is ignored.
                stcIndexInfo = MakeSelectInfo({"KettoNum", "Year", "MonthDay"}, KettoNum, NotZero(Year), NotZero(MonthDay))
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                ' This defines the added index itself. Its field order must equal the name list in
                ' SetIndex, because lookup values are matched by key position.
                fld = MakeFieldInfo("KettoNum", "Year", "MonthDay")
            End Sub
        End Structure

        ''' <summary>JV_HR_PAY 主キー: レース</summary>
        Public Structure JV_HR_PAY_INDEX_0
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
                ' Same six-field race key as JV_RA_RACE_INDEX_0, so one race's values read both
                ' its race record and its payout record.
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_O1_ODDS_TANFUKUWAKU 主キー: レース</summary>
        Public Structure JV_O1_ODDS_TANFUKUWAKU_INDEX_0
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
                ' O1 through O6 all use this same six-field race key. One set of race values
                ' therefore finds that race in each of the six odds tables.
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_O2_ODDS_UMAREN 主キー: レース</summary>
        Public Structure JV_O2_ODDS_UMAREN_INDEX_0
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
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_O3_ODDS_WIDE 主キー: レース</summary>
        Public Structure JV_O3_ODDS_WIDE_INDEX_0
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
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_O4_ODDS_UMATAN 主キー: レース</summary>
        Public Structure JV_O4_ODDS_UMATAN_INDEX_0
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
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_O5_ODDS_SANREN 主キー: レース</summary>
        Public Structure JV_O5_ODDS_SANREN_INDEX_0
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
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_O6_ODDS_SANRENTAN 主キー: レース</summary>
        Public Structure JV_O6_ODDS_SANRENTAN_INDEX_0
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
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_TK_TOKUUMA 主キー: レース</summary>
        Public Structure JV_TK_TOKUUMA_INDEX_0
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
                ' Same race key. Setting only Year and MonthDay reads every race of that day.
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_DM_INFO 主キー: レース</summary>
        Public Structure JV_DM_INFO_INDEX_0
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
                ' JV_DM_INFO and JV_TM_INFO share this race key, so one set of values reads both
                ' tables for a race.
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_TM_INFO 主キー: レース</summary>
        Public Structure JV_TM_INFO_INDEX_0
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
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
            End Sub
        End Structure

        ''' <summary>JV_CK_CHAKU 主キー: レース, 血統登録番号</summary>
        Public Structure JV_CK_CHAKU_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public KettoNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = "" : RaceNum = "" : KettoNum = ""
                ' Seven slots: the six race fields plus KettoNum.
                ReDim stcIndexInfo(6)
            End Sub
            Public Sub SetIndex()
                ' KettoNum comes last, so a race key alone reads every horse's record for that
                ' race, ordered by KettoNum.
                stcIndexInfo = MakeSelectInfo(RACE_FIELDS.Concat({"KettoNum"}).ToArray,
                                              Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum, KettoNum)
            End Sub
        End Structure

#End Region

#Region "WF, RC, CS, HC"

        ''' <summary>JV_WF_INFO 主キー: 開催年, 開催月日</summary>
        Public Structure JV_WF_INFO_INDEX_0
            Public Year As String
            Public MonthDay As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                Year = "" : MonthDay = ""
                ReDim stcIndexInfo(1)
            End Sub
            Public Sub SetIndex()
                ' This key has no course, only a date. A Year alone reads that whole year's
                ' records, in MonthDay order.
                stcIndexInfo = MakeSelectInfo({"Year", "MonthDay"}, Year, MonthDay)
            End Sub
        End Structure

        ''' <summary>
        ''' JV_RC_RECORD 主キー: レコード識別区分, レース, 特別競走番号, 競走種別, 距離, トラック
        ''' </summary>
        Public Structure JV_RC_RECORD_INDEX_0
            Public RecInfoKubun As String
            Public Year As String
            Public MonthDay As String
            Public JyoCD As String
            Public Kaiji As String
            Public Nichiji As String
            Public RaceNum As String
            Public TokuNum As String
            Public SyubetuCD As String
            Public Kyori As String
            Public TrackCD As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                RecInfoKubun = "" : Year = "" : MonthDay = "" : JyoCD = "" : Kaiji = "" : Nichiji = ""
                RaceNum = "" : TokuNum = "" : SyubetuCD = "" : Kyori = "" : TrackCD = ""
                ' Eleven slots, one for each of the eleven key fields.
                ReDim stcIndexInfo(10)
            End Sub
            Public Sub SetIndex()
                ' RecInfoKubun leads, so a read must give it before anything else. With only
                ' RecInfoKubun set, the read covers every record of that kind in race-key order.
                stcIndexInfo = MakeSelectInfo({"RecInfoKubun", "Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum",
                                               "TokuNum", "SyubetuCD", "Kyori", "TrackCD"},
                                              RecInfoKubun, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum,
                                              TokuNum, SyubetuCD, Kyori, TrackCD)
            End Sub
        End Structure

        ''' <summary>
        ''' JV_RC_RECORD index 1: レコード識別区分, 特別競走番号, 開催年, 開催月日 (G1 records of one special
        ''' race by date; frmRCE0010 reads backward from the race date).
        ''' </summary>
        Public Structure JV_RC_RECORD_INDEX_1
            Public RecInfoKubun As String
            Public TokuNum As String
            Public Year As String
            Public MonthDay As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                RecInfoKubun = "" : TokuNum = "" : Year = "" : MonthDay = ""
                ReDim stcIndexInfo(3)
            End Sub
            Public Sub SetIndex()
                ' The date comes last, so records of one special race sort from oldest to newest.
                ' With only RecInfoKubun and TokuNum set, the read covers all years.
                stcIndexInfo = MakeSelectInfo({"RecInfoKubun", "TokuNum", "Year", "MonthDay"}, RecInfoKubun, TokuNum, Year, MonthDay)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                ' This order must stay identical to the SetIndex name list.
                fld = MakeFieldInfo("RecInfoKubun", "TokuNum", "Year", "MonthDay")
            End Sub
        End Structure

        ''' <summary>
        ''' JV_RC_RECORD index 2: レコード識別区分, 競馬場, 距離, トラック, 開催年, 開催月日 (course records
        ''' of one course by date; frmRCE0010 reads backward from the race date).
        ''' </summary>
        Public Structure JV_RC_RECORD_INDEX_2
            Public RecInfoKubun As String
            Public JyoCD As String
            Public Kyori As String
            Public TrackCD As String
            Public Year As String
            Public MonthDay As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                RecInfoKubun = "" : JyoCD = "" : Kyori = "" : TrackCD = "" : Year = "" : MonthDay = ""
                ReDim stcIndexInfo(5)
            End Sub
            Public Sub SetIndex()
                ' The course fields come before the date, so each JyoCD/Kyori/TrackCD group sorts
                ' by date. Leaving TrackCD "" stops the read at Kyori and mixes every track of
                ' that distance.
                stcIndexInfo = MakeSelectInfo({"RecInfoKubun", "JyoCD", "Kyori", "TrackCD", "Year", "MonthDay"},
                                              RecInfoKubun, JyoCD, Kyori, TrackCD, Year, MonthDay)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("RecInfoKubun", "JyoCD", "Kyori", "TrackCD", "Year", "MonthDay")
            End Sub
        End Structure

        ''' <summary>JV_CS_COURSE 主キー: 競馬場, 距離, トラック, コース改修年月日</summary>
        Public Structure JV_CS_COURSE_INDEX_0
            Public JyoCD As String
            Public Kyori As String
            Public TrackCD As String
            Public KaishuDate As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                JyoCD = "" : Kyori = "" : TrackCD = "" : KaishuDate = ""
                ReDim stcIndexInfo(3)
            End Sub
            Public Sub SetIndex()
                ' KaishuDate comes last, so a course's revisions sort by date within each JyoCD,
                ' Kyori and TrackCD.
                stcIndexInfo = MakeSelectInfo({"JyoCD", "Kyori", "TrackCD", "KaishuDate"}, JyoCD, Kyori, TrackCD, KaishuDate)
            End Sub
        End Structure

        ''' <summary>JV_HC_HANRO 主キー: トレセン区分, 調教年月日, 調教時刻, 血統登録番号</summary>
        Public Structure JV_HC_HANRO_INDEX_0
            Public TresenKubun As String
            Public ChokyoDate As String
            Public ChokyoTime As String
            Public KettoNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                TresenKubun = "" : ChokyoDate = "" : ChokyoTime = "" : KettoNum = ""
                ReDim stcIndexInfo(3)
            End Sub
            Public Sub SetIndex()
                ' TresenKubun leads, so this key reads one training centre's workouts by date and
                ' time across all horses. A read for one horse uses INDEX_1.
                stcIndexInfo = MakeSelectInfo({"TresenKubun", "ChokyoDate", "ChokyoTime", "KettoNum"}, TresenKubun, ChokyoDate, ChokyoTime, KettoNum)
            End Sub
        End Structure

        ''' <summary>
        ''' JV_HC_HANRO index 1: 血統登録番号, 調教年月日, 調教時刻, トレセン区分 (one horse's workouts in
        ''' date order; frmHNR0010 reads on from the start date).
        ''' </summary>
        Public Structure JV_HC_HANRO_INDEX_1
            Public KettoNum As String
            Public ChokyoDate As String
            Public ChokyoTime As String
            Public TresenKubun As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KettoNum = "" : ChokyoDate = "" : ChokyoTime = "" : TresenKubun = ""
                ReDim stcIndexInfo(3)
            End Sub
            Public Sub SetIndex()
                ' These are the primary key's four fields, reordered with KettoNum first and
                ' TresenKubun last. KettoNum with ChokyoDate set and ChokyoTime "" reads that
                ' horse from the given date. KettoNum with ChokyoDate "" reads the horse's whole
                ' history.
                stcIndexInfo = MakeSelectInfo({"KettoNum", "ChokyoDate", "ChokyoTime", "TresenKubun"}, KettoNum, ChokyoDate, ChokyoTime, TresenKubun)
            End Sub
            Public Shared Sub SetFieldInfo(ByRef fld() As AmsDb.AmsDb.FieldInfo)
                fld = MakeFieldInfo("KettoNum", "ChokyoDate", "ChokyoTime", "TresenKubun")
            End Sub
        End Structure

#End Region


#Region "Masters"

        ''' <summary>JV_UM_UMA 主キー: 血統登録番号</summary>
        Public Structure JV_UM_UMA_INDEX_0
            Public KettoNum As String
            Public stcIndexInfo() As AmsDb.AmsDb.SelectInfo
            Public Sub Initialize()
                KettoNum = ""
                ' One slot for the single key field.
                ReDim stcIndexInfo(0)
            End Sub
            Public Sub SetIndex()
                ' An empty KettoNum leaves no leading value, so the read is not limited to one
                ' horse.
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
                ' The name is the only field, so this index finds a horse by name where the
                ' primary key needs KettoNum.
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
            ''' <summary>
            ''' Like the other masters, the jockey table pairs a code primary key with a name index
            ''' 1, so a caller can look a jockey up by either.
            ''' </summary>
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
                ' Same pattern as the jockey name index: the name is the only field, and its
                ' values are sorted by their bytes.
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
            ''' <summary>
            ''' BANUSI and BREEDER each have two name indexes. Index 1 is on the name with the
            ''' corporate form and index 2 on the name without it, so a search can match either
            ''' spelling.
            ''' </summary>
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
                ' This is index 2 of the table. Its SetFieldInfo must give only BanusiName so that
                ' it stays separate from index 1.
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
                ' Same two-index layout as BANUSI. This is the name without the corporate form.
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
                ' JV_BT_KEITO_INDEX_0 uses the same key field, so a breeding number read here
                ' reads its lineage there directly.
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
                ' The same field name, Bamei, as JV_UM_UMA_INDEX_1, but this index searches the
                ' breeding records.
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
                ' Keyed by KettoNum like JV_UM_UMA_INDEX_0, so the values used for a horse also
                ' read its name origin.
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
                ' Umaban follows the race key, so a race key alone reads each of that race's
                ' entries by horse number.
                stcIndexInfo = MakeSelectInfo({"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum", "Umaban"}, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum, Umaban)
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
                ' HappyoTime comes before Umaban, so a race's changes come back in announcement
                ' order and, within one announcement, by horse number.
                stcIndexInfo = MakeSelectInfo({"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum", "HappyoTime", "Umaban"}, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum, HappyoTime, Umaban)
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
                ' The race names are written out here instead of taken from RACE_FIELDS. The order
                ' is the same and must stay so.
                stcIndexInfo = MakeSelectInfo({"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum"}, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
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
                stcIndexInfo = MakeSelectInfo({"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum"}, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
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
                ' There is no RaceNum: the key stops at the meeting day and then adds HappyoTime
                ' and HenkoID. The five day fields alone read a whole day's announcements in time
                ' order.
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
                ' Same six-field race key as the other real-time tables, so a race's values read
                ' its weight record directly.
                stcIndexInfo = MakeSelectInfo({"Year", "MonthDay", "JyoCD", "Kaiji", "Nichiji", "RaceNum"}, Year, MonthDay, JyoCD, Kaiji, Nichiji, RaceNum)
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
                ' Fukusyoku is the whole key, so each distinct 服色標示 text maps to exactly one
                ' image.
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
                ' The four course parts sit in one field, so there is no read by individual course
                ' fields. The caller joins the parts in the summary's order before setting Course.
                stcIndexInfo = MakeSelectInfo({"Course"}, Course)
            End Sub
        End Structure

#End Region

    End Module

End Namespace
