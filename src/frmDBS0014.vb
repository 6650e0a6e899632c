''' <summary>
''' Shows, in five grids, data that callers hand in through the ChakuKai, KyoriChakuKai and
''' Kyakushitsu properties. These must be set before GfnShowFormSubMain runs. GfnShowFormSubMain
''' first gives every grid its table (MsbInitForm) and then fills the tables (MsbSetCHAKUKAISU3,
''' which ends with MsbSetKyakushitsu). Each CHAKUKAI_INFO array feeds two grids through shared
''' clsMasterCom helpers. The string array becomes one row of four normalized numbers.
''' </summary>
Public Class frmDBS0014 : Inherits frmUmaBase

#Region "'　フィールド定義"
    ''' <summary>
    ''' Each table is passed to a clsMasterCom init helper in MsbInitForm and again to a set helper
    ''' in MsbSetCHAKUKAISU3, so the same instance must live between the two calls.
    ''' </summary>
    Dim MdtChakukai As New DataTable
    Dim MdtShoritsu As New DataTable
    Dim MdtKyoriChakukai As New DataTable
    Dim MdtKyoriShoritsu As New DataTable
    Dim MdtKyakushistu As New DataTable

    ''' <summary>
    ''' Read only by MsbSetCHAKUKAISU3, and it supplies both dgvChakukai and dgvSyoritsu.
    ''' </summary>
    Dim MstcChakuKai() As clsMasterCom.CHAKUKAI_INFO        '//!< 基本条件
    Dim MstcKyoriChakuKai() As clsMasterCom.CHAKUKAI_INFO   '//!< 距離別ｶｽﾀﾑ条件
    ''' <summary>
    ''' Needs at least four entries. MsbSetKyakushitsu rewrites the entries in place, so the
    ''' caller's array sees the normalized text.
    ''' </summary>
    Dim MstrKyakushitsu() As String        '脚質
#End Region

#Region "'　プロパティ定義"
    Public Property ChakuKai As clsMasterCom.CHAKUKAI_INFO()
        Get
            Return MstcChakuKai
        End Get
        Set(value As clsMasterCom.CHAKUKAI_INFO())
            ' Stores the array reference itself, so later edits by either side are shared.
            MstcChakuKai = value
        End Set
    End Property
    Public Property KyoriChakuKai As clsMasterCom.CHAKUKAI_INFO()
        Get
            Return MstcKyoriChakuKai
        End Get
        Set(value As clsMasterCom.CHAKUKAI_INFO())
            MstcKyoriChakuKai = value
        End Set
    End Property
    Public Property Kyakushitsu As String()
        Get
            Return MstrKyakushitsu
        End Get
        Set(value As String())
            MstrKyakushitsu = value
        End Set
    End Property

#End Region

#Region "'　メソッド定義"
    ''' <summary> 画面表示</summary>
    Public Function GfnShowFormSubMain() As Boolean

        Try
            ' The result is set before any work is done, and failures leave as exceptions, so a
            ' normal return always yields True.
            GfnShowFormSubMain = True

            ' Initialization must come first, because the set helpers and MsbSetKyakushitsu write
            ' into the tables it prepares.
            Call MsbInitForm()
            Call MsbSetCHAKUKAISU3()

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary> 初期処理</summary>
    Private Sub MsbInitForm()

        Try
            Call clsMasterCom.GsbInitAMSGrid_Chakukai(dgvChakukai, MdtChakukai)
            Call clsMasterCom.GsbInitAMSGrid_Shoritsu(dgvSyoritsu, MdtShoritsu)
            Call clsMasterCom.GsbInitAMSGrid_Chakukai(dgvKyoriChakukai, MdtKyoriChakukai)
            Call clsMasterCom.GsbInitAMSGrid_Shoritsu(dgvKyoriSyoritsu, MdtKyoriShoritsu)

            Call clsMasterCom.GfnInitAMSGrid_Common(dgvKyakushitsu, False)

            MdtKyakushistu.Columns.Add("KYAKUSHITSU_TITLE", GetType(String))
            MdtKyakushistu.Columns.Add("KYAKUSHITSU_NIGE", GetType(String))
            MdtKyakushistu.Columns.Add("KYAKUSHITSU_SENKO", GetType(String))
            MdtKyakushistu.Columns.Add("KYAKUSHITSU_SASHI", GetType(String))
            MdtKyakushistu.Columns.Add("KYAKUSHITSU_OIKOMI", GetType(String))

            ' The table is bound only after its five columns exist, so the grid shows those
            ' columns.
            dgvKyakushitsu.DataSource = MdtKyakushistu

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary> 着回数画面にデータをセット </summary>
    Private Sub MsbSetCHAKUKAISU3()

        ' VB array bounds are upper indices, so these hold two and six titles.
        Dim strChakuKaiTitle(1) As String
        Dim strKyoriChakuKaiTitle(5) As String

        Try
            strChakuKaiTitle(0) = "総合着回数"
            strChakuKaiTitle(1) = "中央合計着回数"
            ' The titles go only to the count grid; the rate grid below is filled from the same
            ' array.
            Call clsMasterCom.GsbSetAMSGrid_Chakukai(MstcChakuKai, dgvChakukai, strChakuKaiTitle, MdtChakukai)
            Call clsMasterCom.GsbSetAMSGrid_Shoritsu(MstcChakuKai, dgvSyoritsu, MdtShoritsu)

            strKyoriChakuKaiTitle(0) = "芝1600ｍ以下"
            strKyoriChakuKaiTitle(1) = "芝2200ｍ以下"
            strKyoriChakuKaiTitle(2) = "芝2200ｍ超"
            strKyoriChakuKaiTitle(3) = "ダート1600ｍ以下"
            strKyoriChakuKaiTitle(4) = "ダート2200ｍ以下"
            strKyoriChakuKaiTitle(5) = "ダート2200ｍ超"
            Call clsMasterCom.GsbSetAMSGrid_Chakukai(MstcKyoriChakuKai, dgvKyoriChakukai, strKyoriChakuKaiTitle, MdtKyoriChakukai)
            Call clsMasterCom.GsbSetAMSGrid_Shoritsu(MstcKyoriChakuKai, dgvKyoriSyoritsu, MdtKyoriShoritsu)

            Call MsbSetKyakushitsu()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary> 脚質データをセットする</summary>
    Private Sub MsbSetKyakushitsu()

        Dim intRowIndex As Integer
        Dim i As Integer
        Dim lngNum As Long

        Try
            ' Clearing first keeps the table at exactly one row if this runs again.
            MdtKyakushistu.Rows.Clear()
            dgvKyakushitsu.Enabled = False

            '' バリデーションチェック
            For i = 0 To MstrKyakushitsu.Count - 1
                ' Example: " 007" parses to 7 and is stored as "7"; "abc", "1,000", an empty
                ' string or Nothing all become "0".
                If Not Long.TryParse(MstrKyakushitsu(i), lngNum) Then
                    MstrKyakushitsu(i) = "0"
                Else
                    MstrKyakushitsu(i) = lngNum.ToString
                End If
            Next

            MdtKyakushistu.Rows.Add()
            ' Because the rows were just cleared, this is always 0.
            intRowIndex = MdtKyakushistu.Rows.Count - 1

            '' 1Rowしかないので、やりかた汚いですが
            MdtKyakushistu.Rows(intRowIndex).Item("KYAKUSHITSU_TITLE") = "脚質傾向"
            ' Only indices 0 to 3 are shown. An array shorter than four makes this throw, and the
            ' exception is rethrown.
            MdtKyakushistu.Rows(intRowIndex).Item("KYAKUSHITSU_NIGE") = MstrKyakushitsu(0)
            MdtKyakushistu.Rows(intRowIndex).Item("KYAKUSHITSU_SENKO") = MstrKyakushitsu(1)
            MdtKyakushistu.Rows(intRowIndex).Item("KYAKUSHITSU_SASHI") = MstrKyakushitsu(2)
            MdtKyakushistu.Rows(intRowIndex).Item("KYAKUSHITSU_OIKOMI") = MstrKyakushitsu(3)

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success or failure, so the grid is never left disabled.
            dgvKyakushitsu.Enabled = True
        End Try

    End Sub

#End Region

End Class
