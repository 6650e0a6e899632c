Imports System.Reflection
Imports System.Text.RegularExpressions

Namespace JvLinkConnect

    ''' <summary>
    ''' The JRA-VAN database of the data folder: one table per record kind (JV_*), FUKU_IMG (silks
    ''' pictures) and COURSE_IMG (course pictures), made from UmaJVData's table definitions
    ''' (GetFieldInfo of each record structure) with every added index that UmaJVData defines
    ''' (SetFieldInfo of the *_INDEX_n structures, n ≥ 1).
    ''' </summary>
    Public Class clsDbCreate

        ''' <summary>Which program's message a conversion belongs to.</summary>
        Public Enum eDbConvertMsgType
            None = 0
            UMAVIEWNEXT = 1
        End Enum

        ''' <summary>Application name kept in the database information (src checks GfnCheckDBInfo("馬見Next")).</summary>
        Friend Const APL_NAME As String = "馬見Next"

        ''' <summary>Record kinds (first two bytes of a record) and the tables they go to.</summary>
        Friend Shared ReadOnly KindTables As New Dictionary(Of String, String) From {
            {"RA", "JV_RA_RACE"}, {"SE", "JV_SE_RACE_UMA"}, {"HR", "JV_HR_PAY"},
            {"O1", "JV_O1_ODDS_TANFUKUWAKU"}, {"O2", "JV_O2_ODDS_UMAREN"}, {"O3", "JV_O3_ODDS_WIDE"},
            {"O4", "JV_O4_ODDS_UMATAN"}, {"O5", "JV_O5_ODDS_SANREN"}, {"O6", "JV_O6_ODDS_SANRENTAN"},
            {"UM", "JV_UM_UMA"}, {"KS", "JV_KS_KISYU"}, {"CH", "JV_CH_CHOKYOSI"}, {"BN", "JV_BN_BANUSI"},
            {"BR", "JV_BR_BREEDER"}, {"HN", "JV_HN_HANSYOKU"}, {"BT", "JV_BT_KEITO"}, {"HY", "JV_HY_BAMEIORIGIN"},
            {"TK", "JV_TK_TOKUUMA"}, {"HC", "JV_HC_HANRO"}, {"WF", "JV_WF_INFO"}, {"RC", "JV_RC_RECORD"},
            {"CS", "JV_CS_COURSE"}, {"DM", "JV_DM_INFO"}, {"TM", "JV_TM_INFO"}, {"CK", "JV_CK_CHAKU"},
            {"AV", "JV_AV_INFO"}, {"JC", "JV_JC_INFO"}, {"TC", "JV_TC_INFO"}, {"CC", "JV_CC_INFO"},
            {"WE", "JV_WE_WEATHER"}, {"WH", "JV_WH_BATAIJYU"}}

        Friend Const TBL_FUKU_IMG As String = "FUKU_IMG"
        Friend Const TBL_COURSE_IMG As String = "COURSE_IMG"

        ''' <summary>A database object on the folder.</summary>
        Friend Shared Function GfnOpenDb(ByVal VstrDbPath As String) As AMSDatabase.AMSDatabase
            Dim clsDb As New AMSDatabase.AMSDatabase
            clsDb.ExeName = APL_NAME
            clsDb.FolderPath = VstrDbPath
            Return clsDb
        End Function

        ''' <summary>
        ''' Checks the database of the folder and makes it when there is none (then its tables and
        ''' indexes). False with RintErrCode 9 when it needs conversion, with the check's code
        ''' (-1 another application's, 5 unreadable) otherwise; True with 0 when usable.
        ''' </summary>
        Friend Shared Function GfnDatabaseCheck(ByVal VstrDbPath As String, ByRef RintErrCode As Integer) As Boolean
            Dim clsDb As AMSDatabase.AMSDatabase = GfnOpenDb(VstrDbPath)
            Dim blnRet As Boolean = clsDb.GfnCheckDBInfo(APL_NAME, RintErrCode)

            If Not blnRet AndAlso RintErrCode = AmsDb.AmsDb.DBERR_CODE_NOT_EXIST Then
                clsDb.GfnDBCreate(APL_NAME)
                RintErrCode = 0
                blnRet = True
            End If
            If RintErrCode = AmsDb.AmsDb.DBERR_CODE_CONVERT_DATA_FILE Then Return False
            If Not blnRet Then Return False

            Return GfnCreateTables(clsDb)
        End Function

        ''' <summary>
        ''' Brings the database to the current form: "" converts the data files; a later version
        ''' step ("JvLinkConnect Ver.1.1.0", "JraVan Ver.4.X.0") adds the tables and indexes that
        ''' it brings.
        ''' </summary>
        Friend Shared Function GfnDatabaseConvert(ByVal VstrDbPath As String, ByVal VstrVersion As String) As Boolean
            Dim clsDb As AMSDatabase.AMSDatabase = GfnOpenDb(VstrDbPath)
            If VstrVersion = "" AndAlso Not clsDb.GfnDataConvert() Then Return False
            Return GfnCreateTables(clsDb)
        End Function

        ''' <summary>Makes the missing tables (existing ones keep their records) and adds the indexes.</summary>
        Friend Shared Function GfnCreateTables(ByVal VclsDb As AMSDatabase.AMSDatabase) As Boolean
            Dim lstTables As New List(Of String)(KindTables.Values)
            lstTables.Add(TBL_FUKU_IMG)
            lstTables.Add(TBL_COURSE_IMG)

            For Each strTable As String In lstTables
                If Not VclsDb.GfnTableCreate(strTable, GfnFieldInfo(strTable)) Then Return False
            Next

            ' 追加インデックス: UmaJVData の <テーブル名>_INDEX_<n> (n >= 1) で SetFieldInfo を持つもの
            Dim regName As New Regex("^(.+)_INDEX_(\d+)$")
            For Each typIndex As Type In GetType(UmaJVData.JVLink_Stluct).Assembly.GetTypes()
                Dim mchName As Match = regName.Match(typIndex.Name)
                If Not mchName.Success OrElse Not lstTables.Contains(mchName.Groups(1).Value) Then Continue For
                Dim intNo As Integer = CInt(mchName.Groups(2).Value)
                Dim mthSet As MethodInfo = typIndex.GetMethod("SetFieldInfo", BindingFlags.Public Or BindingFlags.Static)
                If intNo < 1 OrElse mthSet Is Nothing Then Continue For

                Dim objArgs() As Object = {Nothing}
                mthSet.Invoke(Nothing, objArgs)
                If VclsDb.GfnTableAddIndex(mchName.Groups(1).Value, CUShort(intNo), CType(objArgs(0), AmsDb.AmsDb.FieldInfo())) <> 0 Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>The table definition: GetFieldInfo of UmaJVData's structure of the same name.</summary>
        Friend Shared Function GfnFieldInfo(ByVal VstrTable As String) As AmsDb.AmsDb.DataFieldInfo()
            For Each typRecord As Type In GetType(UmaJVData.JVLink_Stluct).Assembly.GetTypes()
                If typRecord.Name <> VstrTable Then Continue For
                Dim mthGet As MethodInfo = typRecord.GetMethod("GetFieldInfo", BindingFlags.Public Or BindingFlags.Static)
                If mthGet IsNot Nothing Then Return CType(mthGet.Invoke(Nothing, Nothing), AmsDb.AmsDb.DataFieldInfo())
            Next
            Throw New InvalidOperationException("UmaJVData has no table definition for " & VstrTable & ".")
        End Function

    End Class

End Namespace
