' Builds a ranking list of jockeys, trainers, breeders or owners from database records and shows
' it in dgvList. The caller sets GstrJoken1, GstrJoken2 and GstrJoken3 before the form loads. Load
' then lays out the grid columns and creates the Mdtdata schema. It calls MsbShowData, which reads
' each matching record and passes the ones it accepts to MsbDataGet, which adds one computed row
' per record. MsbdgvDataShow then filters and sorts a DataView over Mdtdata and assigns ranks. The
' region buttons and the status checkboxes only re-run MsbdgvDataShow on rows already loaded; they
' never read the database again.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Imports AMSControl
Imports AMSDatabase
Imports AMSLog

Imports UmaJVData
Imports AmsDb.AmsDb

Public Class frmSRH0020

#Region "フィールド"
    ''' <summary>
    ''' フォームに表示されているDataGridViewの内容を格納するDataTable
    ''' </summary>
    ''' <remarks></remarks>
    Private Mdtdata As New DataTable

    ''' <summary>
    ''' 最大表示件数
    ''' </summary>
    ''' <remarks></remarks>
    Private MintRowCnt As Integer = 10


    ''' <summary>
    ''' ツールチップ文字格納
    ''' </summary>
    ''' <remarks></remarks>
    Private MTipText As String = ""
#End Region

    ''' <summary>
    ''' Narrow-width copy of MstrJoken1, used as the caption of the button this form registers on
    ''' frmUmaMain.
    ''' </summary>
    Private McmdText As String = ""

    ''' <summary>
    ''' Index into the per-year arrays HonZenRuikei and HonRuikei, and the number of years
    ''' subtracted from MintHonYear for the tooltip. It is set only through the GstrJoken3 setter.
    ''' </summary>
    Private MintYear As Integer
    Private MstrJoken1 As String
    Private MstrJoken2 As String
    Private MstrJoken3 As String
    ''' <summary>
    ''' Current calendar year. It is set at the start of MsbShowData, so it is still 0 if Load never
    ''' calls that method.
    ''' </summary>
    Private MintHonYear As Integer
    Private MflgDgvScroll As Boolean = False
    Private MstrCode As String

    ''' <summary>
    ''' GstrJoken2 must be one of "騎手", "調教師", "生産者" or "馬主" for Load to read any data. Every
    ''' property must be set before Load runs, because Load reads the fields directly.
    ''' </summary>
    Public Property GstrJoken1() As String
        Get
            Return MstrJoken1
        End Get
        Set(ByVal Value As String)
            MstrJoken1 = Value
        End Set
    End Property

    Public Property GstrJoken2() As String
        Get
            Return MstrJoken2
        End Get
        Set(ByVal Value As String)
            MstrJoken2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Value must have the form "condition,index". For example, "通算勝利数,2" gives MstrJoken3 =
    ''' "通算勝利数" and MintYear = 2. If there is no comma, strJoken(1) is out of range; a non-numeric
    ''' second part fails the implicit Integer conversion.
    ''' </summary>
    Public Property GstrJoken3() As String
        Get
            Return MstrJoken3
        End Get
        Set(ByVal Value As String)
            Dim strJoken() As String
            strJoken = Split(Value, ",")
            MstrJoken3 = strJoken(0)
            MintYear = strJoken(1)
        End Set
    End Property

    ''' <summary>
    ''' Order matters here: the columns are configured, the table schema is created, the data is
    ''' loaded, the grid is shown, and only then is the tooltip built. The tooltip needs
    ''' MintHonYear, which MsbShowData sets.
    ''' </summary>
    Private Sub frmSRH0020_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The grid is hidden while it is set up and loaded, and the Finally block shows it
            ' again even if an exception occurs.
            dgvList.Visible = False
            Mdtdata.Clear()

            Dim i As Integer 'ループカウント用
            For i = 0 To dgvList.Columns.Count - 1
                Select Case dgvList.Columns(i).Name
                    Case "Namae"
                        'ヘッダーのテキスト位置を左にする
                        dgvList.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ' Breeders and owners have no status, so their Kubun column is hidden and
                        ' the name column is widened to take its space.
                        If MstrJoken2 = "生産者" Or MstrJoken2 = "馬主" Then
                            dgvList.Columns(i).Width = 168
                        End If
                    Case "Kubun"
                        If MstrJoken2 = "生産者" Or MstrJoken2 = "馬主" Then
                            dgvList.Columns(i).Visible = False
                        End If
                    Case "Kaisu"
                        If MstrJoken2 = "騎手" Then
                            ' Chr(13) & Chr(10) breaks each header into two lines.
                            dgvList.Columns(i).HeaderText = "騎乗" & Chr(13) & Chr(10) & "回数"
                        Else
                            dgvList.Columns(i).HeaderText = "出走" & Chr(13) & Chr(10) & "回数"
                        End If
                    Case "Win"
                        dgvList.Columns(i).HeaderText = "勝率" & Chr(13) & Chr(10) & "(%)"
                    Case "Rentai"
                        dgvList.Columns(i).HeaderText = "連対率" & Chr(13) & Chr(10) & "(%)"
                    Case "Fukusho"
                        dgvList.Columns(i).HeaderText = "複勝率" & Chr(13) & Chr(10) & "(%)"
                    Case "CareerWins"
                        ' The career-wins column appears only when ranking by a single year's
                        ' results; for the "通算勝利数" condition it is hidden. Other condition values
                        ' leave it unchanged.
                        Select Case MstrJoken3
                            Case "今年", "去年"
                                dgvList.Columns(i).Visible = True
                                dgvList.Columns(i).HeaderText = "通算" & Chr(13) & Chr(10) & "勝利数"
                            Case "通算勝利数"
                                dgvList.Columns(i).Visible = False
                        End Select
                    Case "SoSyokin"
                        dgvList.Columns(i).HeaderText = "総賞金" & Chr(13) & Chr(10) & "(本賞+付加賞)"
                    Case Else
                End Select
            Next

            'DataGridViewの設定
            '行の追加を禁止
            dgvList.AllowUserToAddRows = False
            '行の削除を禁止
            dgvList.AllowUserToDeleteRows = False
            '変更を禁止する
            dgvList.ReadOnly = True
            '行の高さを変更できるか　無し
            dgvList.AllowUserToResizeRows = False
            '表の部分の枠非表示
            dgvList.RowHeadersVisible = False
            '選択時の色を行全体にする
            dgvList.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            'フィールドからの自動生成を無効にする
            dgvList.AutoGenerateColumns = False

            '各カラムをソート不可能にする
            For Each clm As DataGridViewColumn In dgvList.Columns
                clm.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            '取得データを溜めておくDataTable作成
            Mdtdata.Columns.Add("Rank", GetType(Integer))
            ' The Namae, Kubun and Kaisu names match the grid columns handled above. MsbDataGet
            ' and the filter and sort strings refer to these names as text, so renaming a column
            ' means changing those strings too.
            Mdtdata.Columns.Add("Namae", GetType(String))
            Mdtdata.Columns.Add("Kubun", GetType(String))
            Mdtdata.Columns.Add("Shozoku", GetType(String))
            Mdtdata.Columns.Add("1Chaku", GetType(Integer))
            Mdtdata.Columns.Add("2Chaku", GetType(Integer))
            Mdtdata.Columns.Add("3Chaku", GetType(Integer))
            Mdtdata.Columns.Add("4Chaku", GetType(Integer))
            Mdtdata.Columns.Add("5Chaku", GetType(Integer))
            Mdtdata.Columns.Add("Chakugai", GetType(Integer))
            Mdtdata.Columns.Add("Kaisu", GetType(Integer))
            Mdtdata.Columns.Add("Win", GetType(String))
            Mdtdata.Columns.Add("Rentai", GetType(String))
            Mdtdata.Columns.Add("Fukusho", GetType(String))
            Mdtdata.Columns.Add("CareerWins", GetType(Integer))
            Mdtdata.Columns.Add("SoSyokin", GetType(String))
            Mdtdata.Columns.Add("DispKubun", GetType(String))

            ' Each case passes the record layout, its index layout and the index number to
            ' MsbShowData. MsbShowData uses late binding on both objects, so the structures only
            ' need the members it calls. Any other GstrJoken2 value loads no rows.
            Select Case MstrJoken2
                Case "騎手"
                    Dim udtKSInfo As JVLink_Stluct.JV_KS_KISYU
                    Dim udtKSInfoIndex As JVData_IndexInf.JV_KS_KISYU_INDEX_1

                    '-----------------------
                    '騎手
                    udtKSInfoIndex.KisyuName = ""
                    MsbShowData("JV_KS_KISYU", 1, udtKSInfo, udtKSInfoIndex)

                Case "調教師"
                    Dim udtCHInfo As JVLink_Stluct.JV_CH_CHOKYOSI
                    Dim udtCHInfoIndex As JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_1

                    '-----------------------
                    '調教師
                    udtCHInfoIndex.ChokyosiName = ""
                    MsbShowData("JV_CH_CHOKYOSI", 1, udtCHInfo, udtCHInfoIndex)

                Case "生産者"
                    Dim udtBRInfo As JVLink_Stluct.JV_BR_BREEDER
                    Dim udtBRInfoIndex As JVData_IndexInf.JV_BR_BREEDER_INDEX_2

                    '-----------------------
                    '生産者
                    udtBRInfoIndex.BreederName = ""
                    MsbShowData("JV_BR_BREEDER", 2, udtBRInfo, udtBRInfoIndex)

                Case "馬主"
                    Dim udtBNInfo As JVLink_Stluct.JV_BN_BANUSI
                    Dim udtBNInfoIndex As JVData_IndexInf.JV_BN_BANUSI_INDEX_2

                    '-----------------------
                    '馬主
                    udtBNInfoIndex.BanusiName = ""
                    MsbShowData("JV_BN_BANUSI", 2, udtBNInfo, udtBNInfoIndex)

            End Select

            'データをDataGridViewに表示
            Call MsbdgvDataShow()

            ' Region selection starts at nationwide (cmdZenkoku), and the 現役 checkbox starts
            ' checked. If checking it changes its state, its CheckedChanged event refreshes the
            ' grid a second time.
            lblTitleKubetsu.Visible = True
            pnlCategory.Visible = True

            Call GsbChngAMSButton(cmdZenkoku, True)
            chkGenneki.Checked = True

            ' add start 2014/02/01 -------------------------------------------------------------
            If MstrJoken2 = "生産者" Or MstrJoken2 = "馬主" Then
                ' Breeder and owner rows get no Shozoku value, so filtering by region could not
                ' match them; the region buttons and category panel are therefore disabled.
                cmdMiho.Enabled = False
                cmdRittou.Enabled = False
                lblTitleKubetsu.Enabled = False
                pnlCategory.Enabled = False
            End If
            ' add end 2014/02/01 ---------------------------------------------------------------

            McmdText = StrConv(MstrJoken1, VbStrConv.Narrow)
            Dim strJokenText As String = ""
            ' For a yearly condition the tooltip shows the year as MintHonYear minus MintYear.
            ' With MintYear 1 this is the year before the current one. For the career condition it
            ' shows the condition text itself.
            Select Case MstrJoken3
                Case "今年", "去年"
                    strJokenText = CStr(MintHonYear - MintYear) & "年"
                Case "通算勝利数"
                    strJokenText = MstrJoken3
                Case Else

            End Select

            MTipText = MstrJoken2 & "（" & strJokenText & "）"

            ' ParentForm must be a frmUmaMain, or the cast throws and GsbError handles it. This
            ' registers a button for this form, using the narrow caption and the tooltip.
            CType(Me.ParentForm, frmUmaMain).GbsAddFormBtn(Me.Name, McmdText, MTipText)
        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            dgvList.Visible = True
        End Try

    End Sub

    ''' <summary>
    ''' Shared handler for the three region buttons. A button whose ForeColor is White is treated as
    ''' the selected one, so clicking the region that is already selected does nothing.
    ''' </summary>
    Private Sub cmdCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZenkoku.Click, cmdMiho.Click, cmdRittou.Click
        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            If CType(sender, Button).ForeColor = Color.White Then Exit Sub
            Cursor.Current = Cursors.WaitCursor

            ' Exactly one button is set to selected and the other two are cleared. MsbdgvDataShow
            ' reads this state back through ForeColor.
            Select Case CType(sender, Button).Name
                Case "cmdZenkoku"
                    Call GsbChngAMSButton(cmdZenkoku, True)
                    Call GsbChngAMSButton(cmdMiho, False)
                    Call GsbChngAMSButton(cmdRittou, False)

                Case "cmdMiho"
                    Call GsbChngAMSButton(cmdZenkoku, False)
                    Call GsbChngAMSButton(cmdMiho, True)
                    Call GsbChngAMSButton(cmdRittou, False)

                Case "cmdRittou"
                    Call GsbChngAMSButton(cmdZenkoku, False)
                    Call GsbChngAMSButton(cmdMiho, False)
                    Call GsbChngAMSButton(cmdRittou, True)

            End Select

            'データをDataGridViewに表示
            Call MsbdgvDataShow()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Any status checkbox change rebuilds the filter from all three checkboxes at once, so this
    ''' one handler serves all of them.
    ''' </summary>
    Private Sub chkKubun_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInntai.CheckedChanged, chkSyoutai.CheckedChanged, chkGenneki.CheckedChanged
        Try
            Cursor.Current = Cursors.WaitCursor

            'データをDataGridViewに表示
            Call MsbdgvDataShow()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' データセット
    ''' </summary>
    ''' <param name="strDBName">データベース名</param>
    ''' <param name="intIndexNo">インデックス番号</param>
    ''' <param name="stcJVData">データ構造</param>
    ''' <param name="stcJVData_INDEX">一致キー</param>
    ''' <remarks></remarks>
    Private Sub MsbShowData(ByVal strDBName As String, ByVal intIndexNo As UInt16, ByVal stcJVData As Object, ByVal stcJVData_INDEX As Object)
        ' The database object is disposed in the Finally block, so the Exit Sub at the end of the
        ' records still releases it.
        Dim clsDB As AMSDatabase.AMSDatabase = Nothing
        Dim intDataCD As Integer
        Dim intRtn As Integer
        Dim strRec As String
        Dim CompKey As String
        ' Six counts per record: first to fifth place, then finishes outside the top five.
        Dim ChakuKaisuHeichi(5) As Integer
        Dim intLoop As Integer
        Dim wkChakuKaisu As Integer
        Try
            ' データベースクラスのインスタンス作成
            clsDB = New AMSDatabase.AMSDatabase(clsJvnDb)
            strRec = ""
            CompKey = ""
            intLoop = 0

            ' The index is reset, its name key is set to the empty CompKey, and the index is
            ' rebuilt by SetIndex before the first read. The read then compares this key as a
            ' prefix.
            stcJVData_INDEX.Initialize()
            Select Case MstrJoken2
                Case "騎手"
                    stcJVData_INDEX.KisyuName = CompKey
                Case "調教師"
                    stcJVData_INDEX.ChokyosiName = CompKey
                Case "生産者"
                    stcJVData_INDEX.BreederName = CompKey
                Case "馬主"
                    stcJVData_INDEX.BanusiName = CompKey
            End Select
            stcJVData_INDEX.SetIndex()

            intDataCD = 0

            ' Set before the loop because the year filter below, and MsbDataGet, compare SetYear
            ' values against it.
            MintHonYear = Year(Now)
            intDataCD = 0

            Do While True
                ' The first call uses read mode 0, and every later call uses READMODE.NEXT. A
                ' nonzero return ends the method.
                intRtn = clsDB.GfnDataSelect(strDBName, intIndexNo, stcJVData_INDEX.stcIndexInfo, _
                                             COMPPARE.prefix, CType(intDataCD, READMODE), strRec)
                ' レコードがない場合は終了
                If intRtn <> 0 Then
                    Exit Sub
                End If

                ' One record object is reused for every row. Initialize clears it before SetData
                ' parses the next raw record string.
                stcJVData.Initialize()
                stcJVData.SetData(strRec)

                ' Records whose header DataKubun is "0" are skipped.
                If stcJVData.head.DataKubun.Trim.ToString <> "0" Then
                    Select Case MstrJoken3
                        Case "今年", "去年"

                            ' Reset for each record, because both branches below add to the same
                            ' total.
                            wkChakuKaisu = 0
                            Dim strfield As String = stcJVData.head.RecordSpec.Trim().ToString
                            Select Case strfield
                                Case "KS", "CH"
                                    For i As Integer = 0 To 5
                                        ChakuKaisuHeichi(i) = CInt(stcJVData.HonZenRuikei(MintYear).ChakuKaisuHeichi.Chakukaisu(i)) + CInt(stcJVData.HonZenRuikei(MintYear).ChakuKaisuSyogai.Chakukaisu(i))

                                        wkChakuKaisu = wkChakuKaisu + ChakuKaisuHeichi(i)

                                    Next

                                    ' Jockeys and trainers count both the ChakuKaisuHeichi and
                                    ' ChakuKaisuSyogai place counts. A record is kept only when
                                    ' the six counts add up to at least 2 and the SetYear of entry
                                    ' 0 is the current year. For example, counts adding up to 1
                                    ' are dropped.
                                    If wkChakuKaisu > 1 And stcJVData.HonZenRuikei(0).SetYear = MintHonYear Then
                                        MsbDataGet(stcJVData)
                                    End If
                                Case "BR", "BN"
                                    For i As Integer = 0 To 5
                                        ChakuKaisuHeichi(i) = stcJVData.HonRuikei(MintYear).Chakukaisu(i)

                                        wkChakuKaisu = wkChakuKaisu + ChakuKaisuHeichi(i)

                                    Next

                                    ' Breeders and owners use the single HonRuikei count set. The
                                    ' same rule applies: at least 2 in total and entry 0 dated
                                    ' this year.
                                    If wkChakuKaisu > 1 And stcJVData.HonRuikei(0).SetYear = MintHonYear Then
                                        MsbDataGet(stcJVData)
                                    End If
                            End Select
                        Case "通算勝利数"
                            ' For the career condition every non-skipped record is kept, with no
                            ' start-count or year check.
                            MsbDataGet(stcJVData)
                    End Select

                End If

                intDataCD = READMODE.NEXT


            Loop

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            clsDB.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' 各種データ取得処理
    ''' </summary>
    ''' <param name="stcJVData">JVレコード</param>
    ''' <remarks></remarks>
    Private Sub MsbDataGet(ByVal stcJVData As Object)
        ' Adds one row to Mdtdata per call, so calling it twice for the same record gives
        ' duplicate rows. The row is added before any value is set. If a later step throws, the
        ' row stays with the remaining columns unset.
        Dim i As Integer
        Dim intChakuKaisu(5) As Integer '処理中の成績レコードから算出する為の着回数格納用
        Dim wkKaisu As Integer
        Dim intRow As Integer
        Dim lngSyokin As Long

        Try
            'データテーブルへのデータセットは条件に関わらず行う
            '--------------------------------------------
            'データテーブルを１行追加してからデータをセット
            Mdtdata.Rows.Add()
            ' The new row is always the last one, and every assignment below goes through this
            ' index.
            intRow = Mdtdata.Rows.Count - 1

            Select Case stcJVData.head.RecordSpec.Trim.ToString
                Case "KS"
                    Mdtdata.Rows(intRow)("Namae") = stcJVData.KisyuName.Trim.ToString
                Case "CH"
                    Mdtdata.Rows(intRow)("Namae") = stcJVData.ChokyosiName.Trim.ToString
                Case "BR"
                    Mdtdata.Rows(intRow)("Namae") = stcJVData.BreederName.Trim.ToString
                Case "BN"
                    Mdtdata.Rows(intRow)("Namae") = stcJVData.BanusiName.Trim.ToString
            End Select

            Select Case stcJVData.head.RecordSpec.Trim.ToString
                Case "KS", "CH"

                    ' Status for jockeys and trainers comes from DelKubun and Syotai. A DelKubun
                    ' other than "0" or "1" leaves both Kubun and DispKubun unset. Kubun is the
                    ' value shown in the grid; DispKubun is the value the status filter matches
                    ' against.
                    If stcJVData.DelKubun = "0" Then

                        ' A Syotai made of ten ChrW(12288) characters (full-width spaces) counts
                        ' as blank, meaning not invited. Any other value marks the row as invited.
                        If stcJVData.Syotai = ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) Then
                            Mdtdata.Rows(intRow)("Kubun") = ""
                            Mdtdata.Rows(intRow)("DispKubun") = "現役"
                        Else
                            Mdtdata.Rows(intRow)("Kubun") = "招待"
                            Mdtdata.Rows(intRow)("DispKubun") = "招待"
                        End If

                    ElseIf stcJVData.DelKubun = "1" Then

                        If stcJVData.Syotai = ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) & ChrW(12288) Then
                            ' Even with DelKubun "1", a person whose entry for MintYear has a
                            ' SetYear of last year (MintHonYear − 1) is still shown as active;
                            ' otherwise the row is shown as retired.
                            If stcJVData.HonZenRuikei(MintYear).SetYear = MintHonYear - 1 Then
                                Mdtdata.Rows(intRow)("Kubun") = ""
                                Mdtdata.Rows(intRow)("DispKubun") = "現役"
                            Else
                                Mdtdata.Rows(intRow)("Kubun") = "引退"
                                Mdtdata.Rows(intRow)("DispKubun") = "引退"
                            End If
                        Else
                            Mdtdata.Rows(intRow)("Kubun") = "招待"
                            Mdtdata.Rows(intRow)("DispKubun") = "招待"
                        End If
                    End If
                ' Breeders and owners are always active, with an empty Kubun.
                Case "BR", "BN"
                    Mdtdata.Rows(intRow)("Kubun") = ""
                    Mdtdata.Rows(intRow)("DispKubun") = "現役"
            End Select

            If stcJVData.head.RecordSpec.Trim.ToString = "KS" Or stcJVData.head.RecordSpec.Trim.ToString = "CH" Then
                ' Only TozaiCD "1" or "2" is turned into a name by GfnGetName2_Tozai. Every other
                ' code, blank included, is shown as "特別地域". The region filter later matches on
                ' this text.
                If stcJVData.TozaiCD.Trim.ToString = "1" OrElse stcJVData.TozaiCD.Trim.ToString = "2" Then
                    Mdtdata.Rows(intRow)("Shozoku") = JVData_CodeInf.GfnGetName2_Tozai(stcJVData.TozaiCD.Trim.ToString)
                Else
                    Mdtdata.Rows(intRow)("Shozoku") = "特別地域"
                End If
            End If

            'データを取り出したら成績順位のために着回数等を算出
            'すべてを集計してからでないと順位がだせない

            wkKaisu = 0
            ' Same count rules as the filter in MsbShowData: jockeys and trainers add the two
            ' place-count sets, while breeders and owners use HonRuikei. Kaisu is the sum of all
            ' six counts.
            Select Case stcJVData.head.RecordSpec.Trim.ToString
                Case "KS", "CH"
                    For i = 0 To 5
                        intChakuKaisu(i) = CInt(stcJVData.HonZenRuikei(MintYear).ChakuKaisuHeichi.Chakukaisu(i)) + CInt(stcJVData.HonZenRuikei(MintYear).ChakuKaisuSyogai.Chakukaisu(i))
                        wkKaisu = wkKaisu + intChakuKaisu(i)
                    Next
                Case "BR", "BN"
                    For i = 0 To 5
                        intChakuKaisu(i) = stcJVData.HonRuikei(MintYear).Chakukaisu(i)
                        wkKaisu = wkKaisu + intChakuKaisu(i)
                    Next
            End Select

            'データをテーブルに格納
            Mdtdata.Rows(intRow)("1Chaku") = intChakuKaisu(0)
            Mdtdata.Rows(intRow)("2Chaku") = intChakuKaisu(1)
            Mdtdata.Rows(intRow)("3Chaku") = intChakuKaisu(2)
            Mdtdata.Rows(intRow)("4Chaku") = intChakuKaisu(3)
            Mdtdata.Rows(intRow)("5Chaku") = intChakuKaisu(4)
            Mdtdata.Rows(intRow)("Chakugai") = intChakuKaisu(5)
            Mdtdata.Rows(intRow)("Kaisu") = wkKaisu

            '勝率連帯率の算出
            If wkKaisu <> 0 Then
                ' Rates are percentages with two decimals. For example, 3 wins, 2 seconds and 1
                ' third in 12 starts give 25.00, 41.67 and 50.00.
                Mdtdata.Rows(intRow)("Win") = Format((intChakuKaisu(0) / wkKaisu) * 100, "#0.00")
                Mdtdata.Rows(intRow)("Rentai") = Format(((intChakuKaisu(0) + intChakuKaisu(1)) / wkKaisu) * 100, "#0.00")
                Mdtdata.Rows(intRow)("Fukusho") = Format(((intChakuKaisu(0) + intChakuKaisu(1) + intChakuKaisu(2)) / wkKaisu) * 100, "#0.00")

            Else
                ' With zero starts the rates are not divided; they show a dash followed by a
                ' full-width space.
                Mdtdata.Rows(intRow)("Win") = "－" & ChrW(12288)
                Mdtdata.Rows(intRow)("Rentai") = "－" & ChrW(12288)
                Mdtdata.Rows(intRow)("Fukusho") = "－" & ChrW(12288)

            End If

            '------------------------------------------------------------------------------------
            Select Case stcJVData.head.RecordSpec.Trim.ToString
                Case "KS", "CH"
                    ' Career wins always use fixed entries (HonZenRuikei(2) or HonRuikei(1)), not
                    ' MintYear, so this value does not change with the selected year.
                    Mdtdata.Rows(intRow)("CareerWins") = CInt(stcJVData.HonZenRuikei(2).ChakuKaisuHeichi.Chakukaisu(0)) + CInt(stcJVData.HonZenRuikei(2).ChakuKaisuSyogai.Chakukaisu(0))
                Case "BR", "BN"
                    Mdtdata.Rows(intRow)("CareerWins") = CInt(stcJVData.HonRuikei(1).Chakukaisu(0))
            End Select


            '賞金
            '------------------------------------
            Select Case stcJVData.head.RecordSpec.Trim.ToString
                Case "KS", "CH"
                    ' Total prize money adds the main prize and the added prize. Jockeys and
                    ' trainers also add both the Heichi and Syogai amounts.
                    lngSyokin = CLng(stcJVData.HonZenRuikei(MintYear).HonSyokinHeichi) + CLng(stcJVData.HonZenRuikei(MintYear).HonSyokinSyogai) _
                              + CLng(stcJVData.HonZenRuikei(MintYear).FukaSyokinHeichi) + CLng(stcJVData.HonZenRuikei(MintYear).FukaSyokinSyogai)
                Case "BR", "BN"
                    lngSyokin = CLng(stcJVData.HonRuikei(MintYear).HonSyokinTotal) + CLng(stcJVData.HonRuikei(MintYear).FukaSyokin)
            End Select
            ' Stored as preformatted text, so this column holds strings, not numbers, and the grid
            ' sort does not use it.
            Mdtdata.Rows(intRow)("SoSyokin") = mdlUmaCmn.GfnSetFormatGaku(lngSyokin.ToString)

        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' メインのDataGridViewにデータを表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbdgvDataShow()
        ' Builds a new DataView over Mdtdata on every call, so the filter and sort always reflect
        ' the current button and checkbox state. When GfnIsCheckWatchEvent returns True, the grid
        ' is left as it is.
        Dim dv As New DataView(Mdtdata)
        Dim strJoken1 As String = ""
        Dim strJoken2 As String = ""

        Try
            If GfnIsCheckWatchEvent() Then
                Exit Sub
            End If

            'フィルター実行
            If cmdMiho.ForeColor = Color.White Then
                ' The region filter does a substring match of the selected button's caption
                ' against Shozoku. The nationwide button adds no region condition.
                strJoken1 = "Shozoku LIKE '%" & cmdMiho.Text & "%'"
            ElseIf cmdRittou.ForeColor = Color.White Then
                strJoken1 = "Shozoku LIKE '%" & cmdRittou.Text & "%'"

            End If

            ' The status clauses are joined with OR, so they are wrapped in parentheses below;
            ' otherwise AND would bind only to the first clause.
            strJoken2 = MfngetDispItem()

            dv.RowFilter = Nothing
            If strJoken1 = "" Then
                dv.RowFilter = strJoken2
            ElseIf strJoken2 = "" Then
                dv.RowFilter = strJoken1
            Else
                dv.RowFilter = strJoken1 & " AND (" & strJoken2 & ")"
            End If

            ' Rows are ordered by more first places, then second to fifth places, then career
            ' wins, all descending. Remaining ties go to fewer outside finishes.
            dv.Sort = "1Chaku DESC," & _
                    "2Chaku DESC," & _
                    "3Chaku DESC," & _
                    "4Chaku DESC," & _
                    "5Chaku DESC," & _
                    "CareerWins DESC" & "," & _
                   "Chakugai"

            ' AutoGenerateColumns is off, so only the columns defined in the designer are shown.
            dgvList.DataSource = dv

            If dgvList.Rows.Count > 0 Then
                ' The rank and the Kubun colour are written into the grid cells after binding, row
                ' by row in display order.
                dgvList.Rows(0).Cells("Rank").Value = 1

                Select Case dgvList.Rows(0).Cells("Kubun").Value
                    Case "招待"
                        dgvList.Rows(0).Cells("Kubun").Style.ForeColor = System.Drawing.Color.Blue
                    Case "引退"
                        dgvList.Rows(0).Cells("Kubun").Style.ForeColor = System.Drawing.Color.Red
                End Select

                For i As Integer = 1 To dgvList.Rows.Count - 1
                    ' The tie test compares only the grid cells Chaku1 to Chaku5. Career wins and
                    ' outside finishes can change the order without changing the rank.
                    If _
                    dgvList.Rows(i).Cells("Chaku1").Value = dgvList.Rows(i - 1).Cells("Chaku1").Value And _
                    dgvList.Rows(i).Cells("Chaku2").Value = dgvList.Rows(i - 1).Cells("Chaku2").Value And _
                    dgvList.Rows(i).Cells("Chaku3").Value = dgvList.Rows(i - 1).Cells("Chaku3").Value And _
                    dgvList.Rows(i).Cells("Chaku4").Value = dgvList.Rows(i - 1).Cells("Chaku4").Value And _
                    dgvList.Rows(i).Cells("Chaku5").Value = dgvList.Rows(i - 1).Cells("Chaku5").Value Then

                        ' A row whose five place counts equal those of the row above gets the same
                        ' rank.
                        dgvList.Rows(i).Cells("Rank").Value = dgvList.Rows(i - 1).Cells("Rank").Value

                    Else
                        ' Otherwise the rank is the 1-based position, so ranks skip after a tie.
                        ' For example, two tied leaders are both 1 and the next row is 3.
                        dgvList.Rows(i).Cells("Rank").Value = i + 1

                    End If

                    Select Case dgvList.Rows(i).Cells("Kubun").Value
                        Case "招待"
                            dgvList.Rows(i).Cells("Kubun").Style.ForeColor = System.Drawing.Color.Blue
                        Case "引退"
                            dgvList.Rows(i).Cells("Kubun").Style.ForeColor = System.Drawing.Color.Red
                        Case Else
                            dgvList.Rows(i).Cells("Kubun").Style.ForeColor = System.Drawing.Color.Black
                    End Select

                Next


            End If

        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' フィルター用の区分用文字列生成
    ''' </summary>
    ''' <returns>区分用文字列</returns>
    ''' <remarks></remarks>
    Private Function MfngetDispItem() As String
        ' Returns a RowFilter clause with one LIKE test on DispKubun for each checked box. The
        ' test uses the checkbox caption, so each caption must contain the matching status word
        ' that MsbDataGet writes. On an exception it returns an empty string, which MsbdgvDataShow
        ' treats as no status filter.
        Dim strJoken As String = ""
        Try
            If chkGenneki.Checked = True Then
                strJoken = "DispKubun LIKE '%" & chkGenneki.Text & "%'"
            End If

            If chkInntai.Checked = True Then
                If strJoken <> "" Then
                    strJoken = strJoken & " OR "
                End If

                ' " OR " is added only after an earlier clause, so the result never starts with an
                ' operator.
                strJoken = strJoken & "DispKubun LIKE '%" & chkInntai.Text & "%'"
            End If

            If chkSyoutai.Checked = True Then
                If strJoken <> "" Then
                    strJoken = strJoken & " OR "
                End If

                strJoken = strJoken & "DispKubun LIKE '%" & chkSyoutai.Text & "%'"
            End If

            If chkGenneki.Checked = False And chkInntai.Checked = False And chkSyoutai.Checked = False Then
                ' With nothing checked, this clause matches no row filled by MsbDataGet, because
                ' DispKubun only ever holds 現役, 引退, 招待 or nothing. The grid is therefore empty.
                strJoken = "DispKubun LIKE '%なし%'"
            End If

            MfngetDispItem = strJoken
        Catch ex As Exception
            Call GsbError(ex.ToString)
            MfngetDispItem = ""
        End Try

    End Function

End Class
