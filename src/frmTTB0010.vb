' Lists special-registration horse records read from the JV_TK_TOKUUMA table in a grid and opens
' form TTB0020 for the chosen row. On load, sbInit builds the DataTable columns and the sort
' combo, then fnInitForm calls fnGetData, repeating it while RetryFlag asks for another attempt.
' fnGetData reads records one after another starting at a key built from today's date, skips rows
' whose data kind is "0", fills MdtData, binds it to dgvList and calls GridSort. GridSort orders
' the grid by the combo's value, moves to the first row and has sbSetGridColor recolour rows.
' GfnReloadMain reruns the same load path.
Imports UmaJVData
Imports AMSControl.Cmn
Imports AMSBase.Cmn
Imports AmsDb
Imports AMSDatabase
Imports UmaJVData.JVData_IndexInf
Imports UmaJVData.JVLink_Stluct
Public Class frmTTB0010
    'データテーブル
    Private MdtData As New DataTable
    Private MCursor As System.Windows.Forms.Cursor

#Region "フォームメソッド"
    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmTTB0010_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' sbInit reports its error and rethrows, so this catch stops the exception from
            ' leaving the Load handler.
            Call sbInit()
        Catch exp As Exception
            Call GsbError(exp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' フォームが表示された時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmTTB0010_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        Try
            ' Reapplies the combo's order, first-row selection and row colours once the form is
            ' visible.
            Call GridSort()
        Catch exp As Exception
            Call GsbError(exp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' フォームキー押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmTTB0010_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter acts like Tab to move focus: Shift+Enter moves backward, and a multi-line
            ' TextBox keeps Enter for new lines.
            If e.KeyCode = Keys.Enter Then
                Dim blnMultiLine As Boolean = False

                If TypeOf Me.ActiveControl Is TextBox AndAlso CType(Me.ActiveControl, TextBox).Multiline Then
                    blnMultiLine = True
                End If

                If Not blnMultiLine Then
                    Dim bln As Boolean = If(e.Modifiers = Keys.Shift, False, True)
                    ' Arguments are forward direction, tab stops only, nested controls included,
                    ' and no wrap past the last control.
                    Me.SelectNextControl(Me.ActiveControl, bln, True, True, False)
                End If
            End If
        Catch exp As Exception
            Call GsbError(exp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ソート選択時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbSort_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSort.SelectedValueChanged
        Try
            Call GridSort()
        Catch exp As Exception
            Call GsbError(exp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' 選択ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>出力したいデータ行のボタンが押される</remarks>
    Private Sub cmdSentaku_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSentaku.Click
        Try
            If GfnIsCheckWatchEvent() Then Exit Sub

            ' An empty grid has no CurrentRow, so the method stops before reading one.
            If dgvList.Rows.Count = 0 Then Exit Sub

            ' NICHIJI was written by fnGetData as YYYY/MM/DD.
            Dim strCurrentDate As String = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("NICHIJI").Index).Value.ToString()
            ' Removing the slashes turns YYYY/MM/DD into YYYYMMDD, so fixed offsets can split it.
            strCurrentDate = strCurrentDate.Replace("/", "")
            ' The Finally block restores the default cursor, including on the early Exit Sub paths
            ' inside the Try.
            Me.Cursor = Cursors.WaitCursor

            ' Seven elements, indexes 0 to 6: year, month-day, track code, then the meeting count,
            ' day and race number with the padding and the 回/日/R suffixes added in fnGetData
            ' removed (empty when the source was zero), and finally the hidden DATA_KBN value.
            Dim strParam(6) As String
            '日付（ＹＹＹＹＭＭＤＤ）
            strParam(0) = strCurrentDate.Substring(0, 4)
            ' Characters 4 to 7 of YYYYMMDD are the MMDD part.
            strParam(1) = strCurrentDate.Substring(4, 4)
            '競馬場CD
            strParam(2) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("KEIBAJO_CD").Index).Value.ToString()
            '回数
            strParam(3) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("KAISU").Index).Value.ToString().Trim().Replace("回", "")
            '日数
            strParam(4) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("NISSU").Index).Value.ToString().Trim().Replace("日", "")
            'レース番号
            strParam(5) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("R").Index).Value.ToString().Trim().Replace("R", "")
            'データ区分
            strParam(6) = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("DATA_KBN").Index).Value.ToString()

            'MDIコントロールのインスタンス
            CType(Me.ParentForm, frmUmaMain).GsbOpenForm("TTB0020", strParam, Me)
        Catch exp As Exception
            Call GsbError(exp.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' セルダブルクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvList_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseDoubleClick
        Try
            If GfnIsCheckWatchEvent() Then Exit Sub

            ' Only a left double-click counts.
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            ' Row index -1 is the column header row.
            If e.RowIndex = -1 Then Exit Sub

            ' Goes through the button handler so double-click and button share one path for
            ' building parameters.
            Call cmdSentaku.PerformClick()
        Catch exp As Exception
            Call GsbError(exp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' マウスがグリッドに入った時のカーソル表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvList_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvList.MouseEnter
        Try
            ' The link cursor is shown only when there are rows to open.
            If dgvList.Rows.Count = 0 Then
                Call GsbSetLinkCursor(dgvList, False)
            Else
                Call GsbSetLinkCursor(dgvList, True)
            End If
        Catch exp As Exception
            Call GsbError(exp.ToString)
        End Try
    End Sub
#End Region

#Region "メソッド"
    ''' <summary>
    ''' フォームの初期化処理
    ''' </summary>
    ''' <returns>初期処理結果</returns>
    ''' <remarks></remarks>
    Private Function sbInit() As Boolean
        Try
            'データグリッドのスタイル設定
            dgvList.GridColor = Color.Gray
            ' With auto-generation off, binding MdtData adds no columns, so only the grid's
            ' predefined columns are shown.
            dgvList.AutoGenerateColumns = False

            ' Left-aligns the headers of the two long text columns.
            For i As Integer = 0 To dgvList.Columns.Count - 1
                Select Case dgvList.Columns(i).Name
                    Case "RACE_MEI", "JOKEN"
                        dgvList.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
            Next


            '*** データテーブル設定 ***
            MdtData.Columns.Add("NICHIJI", GetType(String))
            ' Holds the three-character key from fnstrGetGradeSort that sort options 3 and 4 use.
            MdtData.Columns.Add("GRADE_SORT", GetType(String))
            MdtData.Columns.Add("GRADE_CD", GetType(String))
            MdtData.Columns.Add("GRADE_MEI", GetType(String))
            MdtData.Columns.Add("KEIBAJO_CD", GetType(String))
            MdtData.Columns.Add("KEIBAJO_MEI", GetType(String))
            MdtData.Columns.Add("KAISU", GetType(String))
            MdtData.Columns.Add("NISSU", GetType(String))
            MdtData.Columns.Add("R", GetType(String))
            MdtData.Columns.Add("RACE_MEI", GetType(String))
            MdtData.Columns.Add("KYORI", GetType(String))
            MdtData.Columns.Add("BABA_CD", GetType(String))
            MdtData.Columns.Add("BABA_MEI", GetType(String))
            MdtData.Columns.Add("JOKEN", GetType(String))
            ' DATA_KBN is hidden in fnInitForm but still read for row colouring and passed to
            ' TTB0020.
            MdtData.Columns.Add("DATA_KBN", GetType(String))

            '並び順コンボ初期設定
            cmbSort.DataSource = GfnMakeCombo_Sort()
            cmbSort.DisplayMember = "NAME"
            cmbSort.ValueMember = "CODE"
            'ソート初期値
            cmbSort.SelectedValue = SearchSort

            ' False means the load ended without a retry being requested.
            If Not fnInitForm() Then Return False

            Return True
        Catch exp As Exception
            Call GsbError(exp.ToString)
            ' The error is reported here and rethrown to the Load handler.
            Throw exp
        End Try
    End Function

    ''' <summary>
    ''' 画面の初期表示データを取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function fnInitForm() As Boolean
        Try
            ' RetryFlag is cleared before each attempt; a failed fnGetData with RetryFlag set by
            ' GfnSetRetryFlag loops again, and a failure without it returns False.
            Do
                RetryFlag = False
                If Not fnGetData() Then
                    If Not RetryFlag Then
                        Return False
                    End If
                Else
                    'データが取得できた場合終了
                    Exit Do
                End If
            Loop

            ' Hidden after binding, since its values are needed only in code.
            dgvList.Columns("DATA_KBN").Visible = False

            Return True
        Catch exp As Exception
            Call GsbError(exp.ToString)
            Throw exp
        End Try
    End Function

    ''' <summary>
    ''' データ取得
    ''' </summary>
    ''' <returns>取得処理結果</returns>
    ''' <remarks></remarks>
    Private Function fnGetData() As Boolean

        Dim udtTokuUma As New JV_TK_TOKUUMA  '特別登録馬データ
        Dim udtTokuUmaKey As New JV_TK_TOKUUMA_INDEX_0
        Dim nextFlg As Boolean
        ' The connector is disposed in the Finally block on every exit.
        Dim DbConnector As AMSDatabase.AMSDatabase = New AMSDatabase.AMSDatabase(clsJvnDb)

        Try

            Dim strKey As String = ""
            Dim lngStatus As Integer
            Dim lngCnt As Integer
            Dim intMode As Integer
            '**********************************************
            '* 特別登録馬データ読み込み
            '**********************************************
            udtTokuUmaKey.Initialize()
            ' The starting key is today's year plus MMDD and is passed to the read with
            ' COMPPARE.IN_AND_OVER.
            udtTokuUmaKey.Year = Now.Year.ToString("0000")
            udtTokuUmaKey.MonthDay = Now.Month.ToString("00") & Now.Day.ToString("00")
            udtTokuUmaKey.SetIndex()

            ' The first read uses mode 0 and every later read mode 2.
            intMode = 0
            nextFlg = True

            'データ
            lngCnt = 0
            ' Clearing first makes a reload or retry replace the rows instead of adding to them.
            MdtData.Rows.Clear()
            ' The grid stays disabled while loading; the Finally block enables it again.
            dgvList.Enabled = False

            Me.Cursor = Cursors.WaitCursor
            Do

                ' On status 0, strKey receives the record text that SetData parses.
                lngStatus = GfnDataSelect(DbConnector, "JV_TK_TOKUUMA", 0, udtTokuUmaKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.IN_AND_OVER, intMode, strKey, Nothing)

                ' Any nonzero status ends reading: GfnSetRetryFlag decides on a retry. Without
                ' one, the rows read so far are bound and the method returns True; with one, it
                ' returns False so fnInitForm calls it again.
                If lngStatus = 0 Then
                    nextFlg = True
                    udtTokuUma.Initialize()
                    udtTokuUma.SetData(strKey)

                    'データ区分が0の場合、取得対象外とする
                    If udtTokuUma.head.DataKubun = "0" Then
                        nextFlg = False
                    End If
                Else
                    Call GfnSetRetryFlag(Me, lngStatus)
                    If Not RetryFlag Then Exit Do
                    Return False
                End If

                If nextFlg Then

                    ' A row is appended and then filled through its index lngCnt.
                    MdtData.Rows.Add()
                    lngCnt = MdtData.Rows.Count - 1
                    ' MonthDay MMDD gets a slash after two characters, so the stored form is
                    ' YYYY/MM/DD. Fixed width lets string sorting follow date order.
                    MdtData.Rows(lngCnt)("NICHIJI") = String.Concat(udtTokuUma.id.Year, "/", udtTokuUma.id.MonthDay.Insert(2, "/"))  '開催年月日
                    MdtData.Rows(lngCnt)("GRADE_SORT") = fnstrGetGradeSort(udtTokuUma.GradeCD, udtTokuUma.head.DataKubun) '種別ソート順
                    MdtData.Rows(lngCnt)("GRADE_CD") = udtTokuUma.GradeCD    '種別CD
                    MdtData.Rows(lngCnt)("GRADE_MEI") = GfnChkJapanGrade(udtTokuUma.id.Year, udtTokuUma.RaceInfo.TokuNum, udtTokuUma.GradeCD, udtTokuUma.RaceInfo.Hondai) '種別
                    MdtData.Rows(lngCnt)("KEIBAJO_CD") = udtTokuUma.id.JyoCD '競馬場CD
                    MdtData.Rows(lngCnt)("KEIBAJO_MEI") = JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(udtTokuUma.id.JyoCD)   '競馬場名
                    ' A zero count gives an empty cell; otherwise the number is right-aligned to
                    ' width 2 with a suffix, for example 3 becomes " 3回". Days and race numbers
                    ' follow the same rule.
                    MdtData.Rows(lngCnt)("KAISU") = IIf(udtTokuUma.id.Kaiji = 0, "", GfnCDec(udtTokuUma.id.Kaiji).ToString.PadLeft(2) & "回")  '回数
                    MdtData.Rows(lngCnt)("NISSU") = IIf(udtTokuUma.id.Nichiji = 0, "", GfnCDec(udtTokuUma.id.Nichiji).ToString.PadLeft(2) & "日") '日目
                    ' RaceNum is converted with GfnCDec before the zero test.
                    MdtData.Rows(lngCnt)("R") = IIf(GfnCDec(udtTokuUma.id.RaceNum) = 0, "", GfnCDec(udtTokuUma.id.RaceNum).ToString.PadLeft(2) & "R") 'Ｒ
                    MdtData.Rows(lngCnt)("RACE_MEI") = GsbSetRaceName(udtTokuUma.RaceInfo.Hondai, udtTokuUma.RaceInfo.Fukudai, udtTokuUma.RaceInfo.Kakko, CInt(udtTokuUma.RaceInfo.Kubun), CInt(udtTokuUma.RaceInfo.Nkai))

                    MdtData.Rows(lngCnt)("KYORI") = String.Concat(udtTokuUma.Kyori, "ｍ") '距離

                    MdtData.Rows(lngCnt)("BABA_CD") = udtTokuUma.TrackCD '馬場CD
                    MdtData.Rows(lngCnt)("BABA_MEI") = JVData_CodeInf.GfnGetRyaku3Name_Track(udtTokuUma.TrackCD)  '馬場名
                    MdtData.Rows(lngCnt)("DATA_KBN") = udtTokuUma.head.DataKubun    'データ区分

                    '条件
                    MdtData.Rows(lngCnt)("JOKEN") = GfnGetKyosoJoken(udtTokuUma.head.DataKubun,
                                                                    udtTokuUma.JyokenInfo.SyubetuCD,
                                                                    udtTokuUma.JyokenInfo.JyokenCD,
                                                                    udtTokuUma.JyokenInfo.KigoCD,
                                                                    udtTokuUma.JyokenInfo.JyuryoCD,
                                                                    "", udtTokuUma.id.Year, udtTokuUma.id.MonthDay)
                End If

                intMode = 2
            Loop

            ' Bound after the loop so the grid sees the finished table.
            dgvList.DataSource = MdtData

            ' Switching scroll bars off and on again makes the grid rebuild them for the new row
            ' count.
            dgvList.ScrollBars = ScrollBars.None
            dgvList.ScrollBars = ScrollBars.Both

            'ソート
            Call GridSort()

            Return True
        Catch exp As Exception
            ' The error is logged and rethrown; the Finally block still re-enables the grid and
            ' restores the cursor.
            GsbOutputLogError(exp.ToString)
            Throw exp
        Finally
            dgvList.Enabled = True
            ' After any load with rows, focus goes to the grid and the first cell is made current.
            If dgvList.Rows.Count > 0 Then
                Call dgvList.Select()
                dgvList.CurrentCell = dgvList(0, 0)
            End If

            'データベースの切断
            DbConnector.Dispose()
            ' udtTokuUma is cleared after the connector is disposed.
            udtTokuUma = Nothing

            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' 表示用並び順を取得する
    ''' </summary>
    ''' <param name="pstrGradeCd">種別コード</param>
    ''' <param name="pstrDataKbn">データ区分</param>
    ''' <returns>表示用並び順</returns>
    ''' <remarks></remarks>
    Private Function fnstrGetGradeSort(ByVal pstrGradeCd As String, ByVal pstrDataKbn As String) As String
        ' Builds a three-character sort key: two digits from the grade code, then one digit from
        ' the data kind. Grades rank A, F, B, G, C, H, D, L, E, with any other code last. Example:
        ' grade "F" with kind "B" gives "20" & "2" = "202"; an unknown grade with kind "7" gives
        ' "900". Equal length keeps the string order right.
        Try
            Dim strSort As String = ""

            Select Case pstrGradeCd
                Case "A"
                    strSort = "10"
                Case "B"
                    strSort = "30"
                Case "C"
                    strSort = "50"
                Case "D"
                    strSort = "70"
                Case "E"
                    strSort = "80"
                Case "F"
                    strSort = "20"
                Case "G"
                    strSort = "40"
                Case "H"
                    strSort = "60"
                Case "L"
                    strSort = "75"
                Case Else
                    strSort = "90"
            End Select

            Select Case pstrDataKbn
                Case "A"
                    strSort &= "1"
                Case "B"
                    strSort &= "2"
                Case Else
                    strSort &= "0"
            End Select

            Return strSort
        Catch exp As Exception
            GsbOutputLogError(exp.ToString)
            Throw exp
        End Try
    End Function

    ''' <summary>
    ''' データグリッドをコンボボックスの選択された並び順に合わせてソートする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GridSort()
        ' ValueMember is empty until sbInit sets it to "CODE", so this test catches calls made
        ' while the combo is still being set up.
        Try
            'ソート順が未選択の場合、年月日の降順にソート
            If cmbSort.ValueMember = "" Then
                dgvList.Sort(dgvList.Columns("NICHIJI"), System.ComponentModel.ListSortDirection.Descending)
                Exit Sub
            Else
                ' Combo values 0 and 1 both sort by date ascending; a value outside 0 to 8 leaves
                ' the current order.
                Select Case cmbSort.SelectedValue
                    Case 0 '開催年月日  昇順
                        dgvList.Sort(dgvList.Columns("NICHIJI"), System.ComponentModel.ListSortDirection.Ascending)
                    Case 1 '開催年月日  昇順
                        dgvList.Sort(dgvList.Columns("NICHIJI"), System.ComponentModel.ListSortDirection.Ascending)
                    Case 2  '開催年月日  降順
                        dgvList.Sort(dgvList.Columns("NICHIJI"), System.ComponentModel.ListSortDirection.Descending)
                    Case 3  '種別 昇順
                        dgvList.Sort(dgvList.Columns("GRADE_SORT"), System.ComponentModel.ListSortDirection.Ascending)
                    Case 4  '種別 降順
                        dgvList.Sort(dgvList.Columns("GRADE_SORT"), System.ComponentModel.ListSortDirection.Descending)
                    Case 5  '競馬場コード 昇順
                        dgvList.Sort(dgvList.Columns("KEIBAJO_CD"), System.ComponentModel.ListSortDirection.Ascending)
                    Case 6  '競馬場コード 降順
                        dgvList.Sort(dgvList.Columns("KEIBAJO_CD"), System.ComponentModel.ListSortDirection.Descending)
                    Case 7  'レース名 昇順
                        dgvList.Sort(dgvList.Columns("RACE_MEI"), System.ComponentModel.ListSortDirection.Ascending)
                    Case 8  'レース名 降順
                        dgvList.Sort(dgvList.Columns("RACE_MEI"), System.ComponentModel.ListSortDirection.Descending)
                End Select
            End If

            ' After sorting, the first row is made current and scrolled to the top.
            If dgvList.Rows.Count > 0 Then
                dgvList.CurrentCell = dgvList(0, 0)
                dgvList.FirstDisplayedScrollingRowIndex = 0
            End If

            ' Colours are set on grid rows, so they are applied again after each sort.
            Call sbSetGridColor()
        Catch exp As Exception
            GsbError(exp.ToString)
            Throw exp
        End Try
    End Sub

    ''' <summary>
    ''' グリッドの文字色を種別、データ区分によって設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub sbSetGridColor()
        Try
            ' Rows with data kind "9" get grey text. Other rows get the default background and a
            ' GRADE_MEI text colour that GfnGetGradeColor chooses from GRADE_CD.
            For i As Integer = 0 To dgvList.Rows.Count - 1
                'データ区分が削除の場合文字色を変更する
                If dgvList.Rows(i).Cells("DATA_KBN").Value = "9" Then
                    dgvList.Rows(i).DefaultCellStyle.ForeColor = Color.Gray
                Else
                    '背景色をデフォルトに変更
                    dgvList.Rows(i).DefaultCellStyle.BackColor = Color.Empty

                    '重賞の場合、文字色を変更する
                    dgvList.Rows(i).Cells("GRADE_MEI").Style.ForeColor = GfnGetGradeColor(CStr(dgvList.Rows(i).Cells("GRADE_CD").Value), False)
                End If
            Next
        Catch exp As Exception
            GsbError(exp.ToString)
            Throw exp
        End Try
    End Sub

    ''' <summary>
    ''' 対象日更新処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GfnReloadMain() As Boolean
        ' Reloads through fnInitForm, which clears and refills MdtData. ReloadFlag is cleared only
        ' when the reload returns True.
        Try
            If Not fnInitForm() Then Return False

            If ReloadFlag Then
                ReloadFlag = False
            End If

            Return True
        Catch exp As Exception
            GsbError(exp.ToString)
            Throw exp
        End Try
    End Function
#End Region


End Class
