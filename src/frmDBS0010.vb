''' <summary>
''' This is the master search screen. MdtData is bound to dgvList; the worker has each row added to
''' MdtData on the form's thread, and GsbRefreshdgvList updates the grid as each row arrives.
''' </summary>
Public Class frmDBS0010

    'メインデータセット
    Dim MdtData As New DataTable

    '進捗表示
    Dim objFrmWait As frmWait

    Dim RefreshdgvList As New GsbRefreshdgvListDelegate(AddressOf GsbRefreshdgvList)

#Region "　cmd処理　"

    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmDBS0010_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim blnDbInfoRet As Boolean
        Dim intRet As Integer
        Try
            ' Both result variables start at success values, so the check below only shows the
            ' error form when GfnInitDBInfo returns False or reports a nonzero code.
            blnDbInfoRet = True
            intRet = 0
            txtSearch.Text = ""

            'データベースファイルを初期化
            blnDbInfoRet = GfnInitDBInfo(clsUmaDb, "UmaViewNext", Application.StartupPath & "\UmaNextDb", "馬見NextDB", intRet)
            ' Either failure signal is enough: a False return or a nonzero intRet shows the
            ' database error form, owned by this form's owner, and loading then carries on with
            ' the rest of the setup.
            If blnDbInfoRet = False Or intRet <> 0 Then
                GsbErrUmaNextDb_Form(Me.Owner)
            End If

            '検索対象初期化
            MsbInitCategory()

            ' データグリッドビューの設定
            dgvList.GridColor = Color.Gray
            ' With automatic columns off, the grid shows only its own predefined columns, and a
            ' MdtData column reaches the screen only where a grid column is bound to it.
            ' cmdSentaku_Click finds cells by the grid column names CATEGORY_CD and MASTER_CD, so
            ' those grid columns must keep those names.
            dgvList.AutoGenerateColumns = False
            For intCnt As Integer = 0 To dgvList.Columns.Count - 1
                ' Header text is centred for every column except indexes 3 and 5, whose headers
                ' keep the alignment already set on the grid.
                If intCnt <> 3 And intCnt <> 5 Then
                    dgvList.Columns(intCnt).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
            Next intCnt

            'DataTableの設定
            MdtData.Columns.Add("CATEGORY_CD", GetType(String))
            ' All seven columns are strings. The search methods assign the numbers 1 to 7 to
            ' CATEGORY_CD, which are stored as text, and fill SORT_KEY with that number
            ' zero-padded, an underscore and the name. MASTER_NM2 is filled only for owners and
            ' breeders, and MASTER_NM_KANA is left blank for lineage rows.
            MdtData.Columns.Add("CATEGORY_NM", GetType(String))
            MdtData.Columns.Add("MASTER_CD", GetType(String))
            MdtData.Columns.Add("MASTER_NM", GetType(String))
            MdtData.Columns.Add("MASTER_NM2", GetType(String))
            MdtData.Columns.Add("MASTER_NM_KANA", GetType(String))
            MdtData.Columns.Add("SORT_KEY", GetType(String))
            ' Binding comes after the columns are defined, and from here on every row added to
            ' MdtData appears in dgvList.
            dgvList.DataSource = MdtData

            GsbSetLinkCursor(dgvList, True)
            ' The grid stays disabled until RunWorkerCompleted finds at least one result row, so
            ' nothing can be chosen from an empty list.
            dgvList.Enabled = False
            txtSearch.Focus()

        Catch ex As Exception
            ' A failure anywhere in setup is reported through GsbError, and the form stays open in
            ' whatever state it had reached.
            GsbError(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' 全選択
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdAllcheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllcheck.Click
        Try
            ' Only the seven check boxes change here; the settings store is written when the next
            ' search starts, in cmdHyoji_Click.
            MsbSetAllCategory(True)
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' 全解除
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdAllCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllCancel.Click
        Try
            ' As with select-all, only the boxes change; nothing is saved until a search is
            ' started.
            MsbSetAllCategory(False)
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' 検索ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdHyoji_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHyoji.Click
        Try
            ' When GfnIsCheckWatchEvent reports True the click is ignored. Otherwise watching is
            ' switched off for the whole search and switched back on in Finally, which also runs
            ' for the early Exit Sub paths below.
            If GfnIsCheckWatchEvent() Then Exit Sub
            GsbSwitchWatchEvent(False)

            ' データグリッドビューの再構築
            dgvList.ScrollBars = False
            MdtData.Rows.Clear()
            ' The previous results are cleared and the grid disabled before the input is checked,
            ' so an empty search text or no ticked category leaves an empty, disabled list.
            dgvList.Enabled = False

            '検索対象チェック
            MsbSetCategoryUMA_CONFIG("競走馬選択", chkKyousouba)
            ' These calls, starting with the racehorse call above, write each box's state to the
            ' settings store before validation. The chosen categories are therefore kept for the
            ' next time the form loads, even when no search runs. MsbGetCategoryUMA_CONFIG reads
            ' the same keys back.
            MsbSetCategoryUMA_CONFIG("騎手選択", chkKishu)
            MsbSetCategoryUMA_CONFIG("調教師選択", chkchoukyoushi)
            MsbSetCategoryUMA_CONFIG("馬主選択", chkBanushui)
            MsbSetCategoryUMA_CONFIG("生産者選択", chkSeisansha)
            MsbSetCategoryUMA_CONFIG("繁殖馬選択", chkHanShokuba)
            MsbSetCategoryUMA_CONFIG("血統系統選択", chkKeito)

            ' Trim removes surrounding spaces, so a text made only of spaces counts as empty. Each
            ' search method rereads the same trimmed text on the worker thread.
            If txtSearch.Text.Trim.ToString = "" Then
                Exit Sub
            ElseIf (chkKyousouba.Checked = False And chkKishu.Checked = False And chkchoukyoushi.Checked = False _
        And chkBanushui.Checked = False And chkSeisansha.Checked = False _
        And chkHanShokuba.Checked = False And chkKeito.Checked = False) Then
                ' A search with no ticked category also ends here, because DoWork calls a search
                ' method only for the boxes that are ticked.
                Exit Sub
            End If

            ' The wait cursor is set here, but it is restored in RunWorkerCompleted's Finally, not
            ' in this method.
            Me.Cursor = Cursors.WaitCursor

            '検索処理の実行
            Do

                '再読込フラグ初期化
                RetryFlag = False

                ' データグリッドビューの再構築
                dgvList.ScrollBars = False
                ' Each pass, including a retry, starts from an empty table, so rows from an
                ' interrupted pass are not kept. RetryFlag is cleared just above, so another pass
                ' happens only when a search method sets it again through GfnSetRetryFlag.
                MdtData.Rows.Clear()
                dgvList.Enabled = False
                ' pnlList is disabled along with the grid while the worker runs.
                ' RunWorkerCompleted enables it again only when rows were found.
                pnlList.Enabled = False

                ' The worker starts before the wait form exists. RunWorkerCompleted, which uses
                ' objFrmWait, is delivered through this form's message loop. It therefore cannot
                ' run until ShowDialog below is pumping messages, and by then objFrmWait has been
                ' assigned.
                BackgroundWorker1.RunWorkerAsync()
                objFrmWait = New frmWait
                objFrmWait.Cancel = False
                ' The wait form is given the worker and starts with Cancel set to False.
                ' RunWorkerCompleted later reads Cancel to decide whether to select the last row
                ' or the first.
                objFrmWait.BackWorker = BackgroundWorker1
                ' ShowDialog blocks this method until RunWorkerCompleted closes the wait form. Its
                ' modal message loop still runs the Me.Invoke calls from the worker that add rows
                ' and refresh the grid.
                objFrmWait.ShowDialog(Me)

                ' 一覧先頭にフォーカスを移す
                If dgvList.Rows.Count > 0 Then
                    ' Focus moves to the list only when the finished pass produced at least one
                    ' row.
                    dgvList.Focus()
                End If

            Loop While RetryFlag = True

        Catch ex As Exception
            ' Errors raised on this thread are reported here. The loop does not repeat after an
            ' error, because the Try block is left.
            GsbError(ex.ToString)
        Finally
            ' The three Collect calls run on every exit path, including the early ones. Memory use
            ' is then written to the log under this screen's label.
            GC.Collect(0)
            GC.Collect(1)
            GC.Collect(2)
            GsbOutputLogMemory("frmDBS0010:検索")
            ' Event watching is restored last, after the collection and logging.
            GsbSwitchWatchEvent(True)
        End Try

    End Sub

    ''' <summary>
    ''' 選択ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSentaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSentaku.Click
        Dim intCategory As Integer
        Dim strCode As String
        ' A newly created RACE_ID is passed to the jump call below, and this screen sets none of
        ' its fields.
        Dim P_udtRaceId As New UmaJVData.JVLink_Stluct.RACE_ID

        Try
            If GfnIsCheckWatchEvent() Then Exit Sub
            ' Without a current row there is nothing to open, and the click is ignored before
            ' event watching is switched off.
            If dgvList.CurrentRow Is Nothing Then Exit Sub
            If dgvList.CurrentRow.Index < 0 Then Exit Sub
            GsbSwitchWatchEvent(False)

            Me.Cursor = Cursors.WaitCursor

            ' CATEGORY_CD holds the number written by the search methods, from 1 for racehorses up
            ' to 7 for lineage. If the cell does not parse, TryParse leaves intCategory at 0.
            Integer.TryParse(dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("CATEGORY_CD").Index).Value, intCategory)
            ' MASTER_CD is the record's key within its category, such as KettoNum for racehorses
            ' or BanusiCode for owners, and it is passed on as the code to open.
            strCode = dgvList.Rows(dgvList.CurrentRow.Index).Cells(dgvList.Columns("MASTER_CD").Index).Value

            ' The category number and the code together tell GsbOpenFromJumpList which record to
            ' open. This form is passed as the caller, along with an empty string and the empty
            ' race id.
            GfrmUmaMain.GsbOpenFromJumpList(intCategory, strCode, Me, "", P_udtRaceId)
            ' Exit Sub still runs the Finally block, so the cursor and event watching are restored
            ' after the jump returns.
            Exit Sub

        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            Me.Cursor = Cursors.Default

            GsbSwitchWatchEvent(True)
        End Try
    End Sub

    ''' <summary>
    ''' datgrvilistのダブルクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvList_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseDoubleClick
        Try
            ' Only a left-button double click on a data row opens a record; a RowIndex of -1 is
            ' the header row.
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            If dgvList.CurrentRow Is Nothing Then Exit Sub
            If e.RowIndex = -1 Then Exit Sub
            If dgvList.CurrentRow.Index < 0 Then Exit Sub

            ' PerformClick routes the double click through cmdSentaku_Click, so both routes share
            ' the same checks and the same jump.
            cmdSentaku.PerformClick()

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub

#End Region

#Region " スレッド処理 "

    ''' <summary>
    ''' メイン処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            ' intColor starts at 1 and is passed by reference through every search method, so the
            ' colour state carries from one category to the next. The first category with a read
            ' flips it to 0, so its rows are white. The next category's first read flips it back
            ' to 1, giving PowderBlue, and so on.
            Dim intColor As Integer = 1

            ' Categories are searched in a fixed order: racehorses, jockeys, trainers, owners,
            ' breeders, broodmares, lineage. This matches their CATEGORY_CD numbers 1 to 7 and the
            ' order of their rows in the list. Cancellation is checked after each category, and
            ' once it is pending e.Cancel is set and the rest are skipped.
            For intCnt As Integer = 0 To 6
                Select Case intCnt
                    Case 0
                        If chkKyousouba.Checked Then : MsbSelectJV_UM_UMA(intColor)
                        End If
                    Case 1
                        If chkKishu.Checked Then : MsbSelectJV_KS_KISYU(intColor)
                        End If
                    Case 2
                        If chkchoukyoushi.Checked Then : MsbSelectJV_CH_CHOKYOSI(intColor)
                        End If
                    Case 3
                        If chkBanushui.Checked Then : MsbSelectJV_BN_BANUSI(intColor)
                        End If
                    Case 4
                        If chkSeisansha.Checked Then : MsbSelectJV_BR_BREEDER(intColor)
                        End If
                    Case 5
                        If chkHanShokuba.Checked Then : MsbSelectJV_HN_HANSYOKU(intColor)
                        End If
                    Case 6
                        If chkKeito.Checked Then : MsbSelectJV_BT_KEITO(intColor)
                        End If
                End Select

                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then e.Cancel = True : Exit For
            Next

        Catch ex As Exception
            ' On an exception the worker records 999 as its result, asks for cancellation and
            ' reports the error. The rows already added stay in MdtData, and RunWorkerCompleted
            ' still runs.
            e.Result = 999
            BackgroundWorker1.CancelAsync()
            GsbError(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' 終了処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' This runs on the form's thread once DoWork has returned. Scroll bars, which
            ' cmdHyoji_Click turned off for the search, are turned back on first.
            Dim intFirstScrollingRowIndex As Integer

            ' データグリッドビューの設定
            dgvList.ScrollBars = ScrollBars.Both

            ' 一覧先頭にカーソルを移す
            If dgvList.Rows.Count > 0 Then
                ' The panel and the grid are enabled only when rows exist; with no results both
                ' stay disabled from cmdHyoji_Click.
                pnlList.Enabled = True
                dgvList.Enabled = True
                ' When the wait form reports Cancel, the list stays at the last row added: it
                ' scrolls there, selects that row and makes its column 1 the current cell.
                ' Otherwise the view returns to the top and the first row is selected, even though
                ' the rows were scrolled through one by one as they arrived.
                If objFrmWait.Cancel = True Then
                    dgvList.FirstDisplayedScrollingRowIndex = dgvList.Rows.Count - 1
                    intFirstScrollingRowIndex = dgvList.FirstDisplayedScrollingRowIndex
                    ' Scroll bars are switched off and on again, and then the first displayed row
                    ' saved just before is restored, so the view keeps its position after the
                    ' reset.
                    dgvList.ScrollBars = False
                    dgvList.ScrollBars = ScrollBars.Both
                    dgvList.FirstDisplayedScrollingRowIndex = intFirstScrollingRowIndex
                    dgvList.Rows(dgvList.Rows.Count - 1).Selected = True
                    ' Setting CurrentCell also moves the current row, which is the row
                    ' cmdSentaku_Click reads.
                    dgvList.CurrentCell = dgvList.Item(1, dgvList.Rows.Count - 1)
                Else
                    dgvList.FirstDisplayedScrollingRowIndex = 0
                    dgvList.Rows(0).Selected = True
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing the wait form ends ShowDialog in cmdHyoji_Click, which then tests RetryFlag.
            ' The form is disposed and the field cleared, so the next pass creates a new one. This
            ' runs even if the block above throws.
            objFrmWait.Close()
            objFrmWait.Dispose()
            objFrmWait = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Msb処理群"

    '----------------------------------------------------------
    ' 機能：初期処理
    ' 引数：なし
    '   戻値：なし
    '----------------------------------------------------------
    Private Sub MsbInitCategory()
        Try
            ' All boxes are cleared first, because MsbGetCategoryUMA_CONFIG can only tick a box,
            ' never clear it.
            MsbSetAllCategory(False)

            '検索対象
            MsbGetCategoryUMA_CONFIG("競走馬選択", chkKyousouba)
            MsbGetCategoryUMA_CONFIG("騎手選択", chkKishu)
            MsbGetCategoryUMA_CONFIG("調教師選択", chkchoukyoushi)
            MsbGetCategoryUMA_CONFIG("馬主選択", chkBanushui)
            MsbGetCategoryUMA_CONFIG("生産者選択", chkSeisansha)
            MsbGetCategoryUMA_CONFIG("繁殖馬選択", chkHanShokuba)
            MsbGetCategoryUMA_CONFIG("血統系統選択", chkKeito)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' 検索対象設定 取得処理
    ''' </summary>
    ''' <param name="VstrKey"></param>
    ''' <param name="RobjCheckBox"></param>
    ''' <remarks></remarks>
    Private Sub MsbGetCategoryUMA_CONFIG(ByVal VstrKey As String, ByRef RobjCheckBox As AMSControl.AMSCheckBox)

        Dim intRet As Integer

        Try
            ' This reads the integer stored for VstrKey under 'データベース' and '検索種別'. A False return
            ' shows the database error form, but intRet is still tested below.
            If clsUMA_CONFIG.GfnGetInteger(clsUmaDb, "データベース", _
                                           "検索種別", _
                                           VstrKey, _
                                           1, intRet) = False Then
                GsbErrUmaNextDb_Form(Me.Owner)
            End If

            ' Only a stored value of exactly 1 ticks the box; any other value leaves it as
            ' MsbInitCategory cleared it.
            If intRet = 1 Then : RobjCheckBox.Checked = True : End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 検索対象設定 設定処理
    ''' </summary>
    ''' <param name="VstrKey"></param>
    ''' <param name="RobjCheckBox"></param>
    ''' <remarks></remarks>
    Private Sub MsbSetCategoryUMA_CONFIG(ByVal VstrKey As String, ByRef RobjCheckBox As AMSControl.AMSCheckBox)

        Try
            Dim strData As String = "0"
            ' A ticked box is stored as "1" and a cleared one as "0", which are the values
            ' MsbGetCategoryUMA_CONFIG tests for.
            If RobjCheckBox.Checked = True Then : strData = "1" : End If

            ' The value is written under the same names that MsbGetCategoryUMA_CONFIG reads. A
            ' failed write shows the database error form, and the caller carries on.
            If clsUMA_CONFIG.GfnSetData(clsUmaDb, "データベース", "検索種別", VstrKey, strData) = False Then
                GsbErrUmaNextDb_Form(Me.Owner)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 検索対象セット処理
    ''' </summary>
    ''' <param name="VblnChecked"></param>
    ''' <remarks></remarks>
    Private Sub MsbSetAllCategory(ByVal VblnChecked As Boolean)

        Try
            ' All seven boxes are set to the same value. This is used to clear them before loading
            ' the settings, and by the select-all and clear-all buttons.
            chkKyousouba.Checked = VblnChecked
            chkKishu.Checked = VblnChecked
            chkchoukyoushi.Checked = VblnChecked
            chkBanushui.Checked = VblnChecked
            chkSeisansha.Checked = VblnChecked
            chkHanShokuba.Checked = VblnChecked
            chkKeito.Checked = VblnChecked

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 競争馬マスタ DB検索処理
    ''' </summary>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub MsbSelectJV_UM_UMA(ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recUM As UmaJVData.JVLink_Stluct.JV_UM_UMA
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_UM_UMA_INDEX_1
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        ' intColor keeps the colour state as it was when this category started. GsbSetColor
        ' compares it with RintColor, so only the category's first read flips the shared colour.
        Dim intColor As Integer
        Dim intCnt As Integer

        Try
            recUM = New UmaJVData.JVLink_Stluct.JV_UM_UMA
            recIndex = New UmaJVData.JVData_IndexInf.JV_UM_UMA_INDEX_1
            ' A new database object over clsJvnDb is created for each call of a search method.
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理
            intColor = RintColor
            strDbBuf = ""
            intCtr = 0
            ' The same trimmed text serves as the index key and as the prefix that every listed
            ' name must begin with.
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            recIndex.Bamei = strSearch
            ' SetIndex is called after the key field is filled, and its stcIndexInfo is what
            ' GfnDataSelect receives as the key.
            recIndex.SetIndex()

            ' intCnt is 0 only for the first GfnDataSelect call; every pass that reaches the end
            ' of the loop sets it to 2.
            intCnt = 0
            While (1)
                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit Sub

                ' The table name, index number 1 and the key are passed in. A result of 0 means
                ' strDbBuf holds a record; any other result goes to GfnSetRetryFlag below.
                intRslt = GfnDataSelect(ClsDbJvn, "JV_UM_UMA", 1, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    ' GsbSetColor is called for every record read, before the prefix and DataKubun
                    ' tests. The colour therefore flips on the category's first read even if that
                    ' record is not listed.
                    GsbSetColor(intColor, RintColor)

                    '結果を取得
                    recUM.Initialize()
                    recUM.SetData(strDbBuf)

                    ' This is the normal end of the loop: the first record whose name does not
                    ' start with the search text stops the category. Ordinal comparison matches
                    ' characters exactly, with no culture, case or width folding.
                    If recUM.Bamei.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recUM.head.DataKubun.Trim.ToString <> "0" Then
                        ' MdtData is bound to dgvList, so its rows are added on the form's thread,
                        ' where the grid reads them.
                        Me.Invoke(New MethodInvoker(Sub()
                            ' Me.Invoke waits for this block to finish on the form's thread, so
                            ' intCtr holds the new row's index when GsbRefreshdgvList is called
                            ' after it.
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            ' CATEGORY_CD 1 marks a racehorse row; cmdSentaku_Click passes it to
                            ' GsbOpenFromJumpList together with MASTER_CD.
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 1
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "競走馬"
                            MdtData.Rows(intCtr)("MASTER_CD") = recUM.KettoNum.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recUM.Bamei.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = recUM.BameiKana.Trim.ToString
                            ' Putting '01_' before the name orders SORT_KEY by category first and
                            ' by name second; for example, the name 'Alpha' becomes '01_Alpha'.
                            MdtData.Rows(intCtr)("SORT_KEY") = "01_" & recUM.Bamei.Trim.ToString
                        End Sub))
                        ' This is called from the worker thread. GsbRefreshdgvList moves itself to
                        ' the form's thread, then colours, scrolls to and selects the new row
                        ' using the colour just set.
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    ' GfnSetRetryFlag decides from intRslt whether the shared RetryFlag is set. If
                    ' it is not set, the nonzero result just ends this category. If it is set,
                    ' cancellation is requested and the method returns; DoWork then stops at its
                    ' cancellation check, and cmdHyoji_Click runs the whole search again.
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                ' This is reached at the end of every pass that does not exit, so from the second
                ' call on GfnDataSelect receives 2.
                intCnt = 2
            End While

        Catch ex As Exception
            Throw ex
        Finally
            recUM = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 騎手マスタ DB検索処理
    ''' </summary>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub MsbSelectJV_KS_KISYU(ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recKS As UmaJVData.JVLink_Stluct.JV_KS_KISYU
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_KS_KISYU_INDEX_1
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer
        Try

            recKS = New UmaJVData.JVLink_Stluct.JV_KS_KISYU
            recIndex = New UmaJVData.JVData_IndexInf.JV_KS_KISYU_INDEX_1
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理

            intColor = RintColor
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            ' Jockeys are keyed by KisyuName, so the search text is matched against the jockey's
            ' name.
            recIndex.KisyuName = strSearch
            recIndex.SetIndex()

            intCnt = 0
            While (1)
                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit Sub

                ' This is the same read as the racehorse search, but on JV_KS_KISYU with index 1.
                intRslt = GfnDataSelect(ClsDbJvn, "JV_KS_KISYU", 1, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    GsbSetColor(intColor, RintColor)
                    '結果を取得
                    recKS.Initialize()
                    recKS.SetData(strDbBuf)

                    If recKS.KisyuName.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recKS.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            ' Jockey rows get CATEGORY_CD 2 and the SORT_KEY prefix '02_'.
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 2
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "騎手"
                            MdtData.Rows(intCtr)("MASTER_CD") = recKS.KisyuCode.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recKS.KisyuName.Trim.ToString
                            ' Unlike the racehorse row, the kana name passes through
                            ' GfnReplaceSpaceOne before it is stored.
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = GfnReplaceSpaceOne(recKS.KisyuNameKana.Trim.ToString)
                            MdtData.Rows(intCtr)("SORT_KEY") = "02_" & recKS.KisyuName.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    ' A retry is handled as in the racehorse search: cancellation is requested and
                    ' the method returns, without reading further.
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                intCnt = 2
            End While

        Catch ex As Exception
            Throw ex
        Finally
            recKS = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 調教師マスタ DB検索処理
    ''' </summary>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub MsbSelectJV_CH_CHOKYOSI(ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recCH As UmaJVData.JVLink_Stluct.JV_CH_CHOKYOSI
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_1
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer

        Try

            recCH = New UmaJVData.JVLink_Stluct.JV_CH_CHOKYOSI
            recIndex = New UmaJVData.JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_1
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理
            intColor = RintColor
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            ' Trainers are keyed by ChokyosiName, read through index 1 of JV_CH_CHOKYOSI.
            recIndex.ChokyosiName = strSearch
            recIndex.SetIndex()

            intCnt = 0
            While (1)

                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit Sub

                intRslt = GfnDataSelect(ClsDbJvn, "JV_CH_CHOKYOSI", 1, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    GsbSetColor(intColor, RintColor)
                    '結果を取得
                    recCH.Initialize()
                    recCH.SetData(strDbBuf)

                    If recCH.ChokyosiName.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recCH.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            ' Trainer rows get CATEGORY_CD 3 and the SORT_KEY prefix '03_', and
                            ' their kana passes through GfnReplaceSpaceOne as for jockeys.
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 3
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "調教師"
                            MdtData.Rows(intCtr)("MASTER_CD") = recCH.ChokyosiCode.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recCH.ChokyosiName.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = GfnReplaceSpaceOne(recCH.ChokyosiNameKana.Trim.ToString)
                            MdtData.Rows(intCtr)("SORT_KEY") = "03_" & recCH.ChokyosiName.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                intCnt = 2
            End While

        Catch ex As Exception
            Throw ex
        Finally
            recCH = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 馬主マスタ DB検索処理
    ''' </summary>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub MsbSelectJV_BN_BANUSI(ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recBN As UmaJVData.JVLink_Stluct.JV_BN_BANUSI
        ' Owners are searched twice: first here through index 2 on BanusiName, then in
        ' MsbSelectJV_BN_BANUSI_CO through index 1 on BanusiName_Co.
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_BN_BANUSI_INDEX_2
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer

        Try

            recBN = New UmaJVData.JVLink_Stluct.JV_BN_BANUSI
            recIndex = New UmaJVData.JVData_IndexInf.JV_BN_BANUSI_INDEX_2
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理

            intColor = RintColor
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            recIndex.BanusiName = strSearch
            recIndex.SetIndex()

            intCnt = 0
            ' Here a pending cancellation leaves only the loop, so the call to
            ' MsbSelectJV_BN_BANUSI_CO below still runs; that method checks the same flag before
            ' its first read.
            While (1)

                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit While

                ' Index number 2 is used here, matching the INDEX_2 record that built the key.
                intRslt = GfnDataSelect(ClsDbJvn, "JV_BN_BANUSI", 2, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    GsbSetColor(intColor, RintColor)

                    '結果を取得
                    recBN.Initialize()
                    recBN.SetData(strDbBuf)

                    If recBN.BanusiName.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recBN.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 4
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "馬主"
                            MdtData.Rows(intCtr)("MASTER_CD") = recBN.BanusiCode.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recBN.BanusiName.Trim.ToString
                            ' MASTER_NM holds the matched BanusiName and MASTER_NM2 holds
                            ' BanusiName_Co; the second owner search fills these two the other way
                            ' round.
                            MdtData.Rows(intCtr)("MASTER_NM2") = recBN.BanusiName_Co.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = GfnReplaceSpaceOne(recBN.BanusiNameKana.Trim.ToString)
                            MdtData.Rows(intCtr)("SORT_KEY") = "04_" & recBN.BanusiName.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                intCnt = 2
            End While

            ' This runs after the name loop ends for any reason except a retry, which returns
            ' before this line. intColor, the colour state from before this category, is passed so
            ' the second search does not flip the colour again if the first one already did.
            MsbSelectJV_BN_BANUSI_CO(intColor, RintColor)

        Catch ex As Exception
            Throw ex
        Finally
            recBN = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 馬主マスタ DB検索処理
    ''' </summary>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub MsbSelectJV_BN_BANUSI_CO(ByVal VintColor As Integer, ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recBN As UmaJVData.JVLink_Stluct.JV_BN_BANUSI
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_BN_BANUSI_INDEX_1
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer

        Try
            recBN = New UmaJVData.JVLink_Stluct.JV_BN_BANUSI
            recIndex = New UmaJVData.JVData_IndexInf.JV_BN_BANUSI_INDEX_1
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            ' The search text goes into the BanusiName_Co key, so this pass finds owners by that
            ' other name.
            recIndex.BanusiName_Co = strSearch
            recIndex.SetIndex()

            intCnt = 0
            While (1)
                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit While

                ' This reads the same table as the first owner search, but with index number 1.
                intRslt = GfnDataSelect(ClsDbJvn, "JV_BN_BANUSI", 1, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    ' VintColor is the state from before the owner category began. This call flips
                    ' RintColor only if MsbSelectJV_BN_BANUSI had no successful read at all, so
                    ' owner rows from both searches share one colour.
                    GsbSetColor(VintColor, RintColor)

                    '結果を取得
                    recBN.Initialize()
                    recBN.SetData(strDbBuf)

                    ' The loop ends at the first record whose BanusiName_Co does not start with
                    ' the text, as in the other searches.
                    If recBN.BanusiName_Co.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    Else
                        ' A record whose BanusiName also starts with the text is left to the first
                        ' owner search and skipped here, so the same owner does not get a second
                        ' row. intCnt is set to 2 because Continue While bypasses the assignment
                        ' at the bottom. For example, searching 'Ka' skips a record with
                        ' BanusiName 'Kato' and BanusiName_Co 'Kato Farm'.
                        If recBN.BanusiName.IndexOf(strSearch, StringComparison.Ordinal) = 0 Then
                            intCnt = 2
                            Continue While
                        End If
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recBN.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            ' These rows use the same category 4 and '04_' prefix as the first
                            ' owner search, so both sets sort together. Here BanusiName_Co is the
                            ' main name and BanusiName goes in MASTER_NM2.
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 4
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "馬主"
                            MdtData.Rows(intCtr)("MASTER_CD") = recBN.BanusiCode.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recBN.BanusiName_Co.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM2") = recBN.BanusiName.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = GfnReplaceSpaceOne(recBN.BanusiNameKana.Trim.ToString)
                            MdtData.Rows(intCtr)("SORT_KEY") = "04_" & recBN.BanusiName_Co.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                intCnt = 2
            End While

        Catch ex As Exception
            Throw ex
        Finally
            recBN = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 生産者マスタ DB検索処理
    ''' </summary>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub MsbSelectJV_BR_BREEDER(ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recBR As UmaJVData.JVLink_Stluct.JV_BR_BREEDER
        ' Breeders follow the owner pattern: index 2 on BreederName here, then index 1 on
        ' BreederName_Co in MsbSelectJV_BR_BREEDER_CO.
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_BR_BREEDER_INDEX_2
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer
        Try
            recBR = New UmaJVData.JVLink_Stluct.JV_BR_BREEDER
            recIndex = New UmaJVData.JVData_IndexInf.JV_BR_BREEDER_INDEX_2
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理
            intColor = RintColor
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            recIndex.BreederName = strSearch
            recIndex.SetIndex()

            intCnt = 0
            While (1)
                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit While

                ' Index number 2 is used, matching the INDEX_2 key record.
                intRslt = GfnDataSelect(ClsDbJvn, "JV_BR_BREEDER", 2, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    GsbSetColor(intColor, RintColor)

                    '結果を取得
                    recBR.Initialize()
                    recBR.SetData(strDbBuf)

                    If recBR.BreederName.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recBR.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            ' Breeder rows get CATEGORY_CD 5 and the prefix '05_', with
                            ' BreederName_Co in MASTER_NM2.
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 5
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "生産者"
                            MdtData.Rows(intCtr)("MASTER_CD") = recBR.BreederCode.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recBR.BreederName.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM2") = recBR.BreederName_Co.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = GfnReplaceSpaceOne(recBR.BreederNameKana.Trim.ToString)
                            MdtData.Rows(intCtr)("SORT_KEY") = "05_" & recBR.BreederName.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    ' Unlike the other searches, a retry here leaves the loop with Exit While
                    ' instead of returning. MsbSelectJV_BR_BREEDER_CO is therefore still called,
                    ' and it stops at its first cancellation check while the cancel request is
                    ' pending.
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit While
                    End If
                End If

                intCnt = 2
            End While

            ' The colour state from before this category is passed, so breeder rows from both
            ' searches share one colour, as with owners.
            MsbSelectJV_BR_BREEDER_CO(intColor, RintColor)

        Catch ex As Exception
            Throw ex
        Finally
            recBR = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 生産者マスタ DB検索処理
    ''' </summary>
    ''' <param name="VintColor"></param>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub MsbSelectJV_BR_BREEDER_CO(ByVal VintColor As Integer, ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recBR As UmaJVData.JVLink_Stluct.JV_BR_BREEDER
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_BR_BREEDER_INDEX_1
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer
        Try
            recBR = New UmaJVData.JVLink_Stluct.JV_BR_BREEDER
            recIndex = New UmaJVData.JVData_IndexInf.JV_BR_BREEDER_INDEX_1
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            ' The search text goes into the BreederName_Co key, so this pass finds breeders by
            ' that other name.
            recIndex.BreederName_Co = strSearch
            recIndex.SetIndex()

            intCnt = 0
            While (1)
                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit Sub

                intRslt = GfnDataSelect(ClsDbJvn, "JV_BR_BREEDER", 1, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    ' This flips RintColor only if the first breeder search made no successful
                    ' read.
                    GsbSetColor(VintColor, RintColor)

                    '結果を取得
                    recBR.Initialize()
                    recBR.SetData(strDbBuf)

                    If recBR.BreederName_Co.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    Else
                        ' A record whose BreederName also starts with the text is skipped, because
                        ' the first breeder search covers it. intCnt is set to 2 here because
                        ' Continue While bypasses the end of the loop.
                        If recBR.BreederName.IndexOf(strSearch, StringComparison.Ordinal) = 0 Then
                            intCnt = 2
                            Continue While
                        End If
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recBR.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            ' These rows keep category 5 and the '05_' prefix, with BreederName_Co
                            ' as the main name and BreederName in MASTER_NM2.
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 5
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "生産者"
                            MdtData.Rows(intCtr)("MASTER_CD") = recBR.BreederCode.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recBR.BreederName_Co.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM2") = recBR.BreederName.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = GfnReplaceSpaceOne(recBR.BreederNameKana.Trim.ToString)
                            MdtData.Rows(intCtr)("SORT_KEY") = "05_" & recBR.BreederName_Co.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                intCnt = 2
            End While

        Catch ex As Exception
            Throw ex
        Finally
            recBR = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Searches broodmares by Bamei through index 1 of JV_HN_HANSYOKU and lists the matches as
    ''' category 6, with the same read, prefix-stop, colour and retry steps as the racehorse search.
    ''' </summary>
    Private Sub MsbSelectJV_HN_HANSYOKU(ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recHN As UmaJVData.JVLink_Stluct.JV_HN_HANSYOKU
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_HN_HANSYOKU_INDEX_1
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer
        Try

            recHN = New UmaJVData.JVLink_Stluct.JV_HN_HANSYOKU
            recIndex = New UmaJVData.JVData_IndexInf.JV_HN_HANSYOKU_INDEX_1
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理

            intColor = RintColor
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            recIndex.Bamei = strSearch
            recIndex.SetIndex()

            intCnt = 0
            While (1)
                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit Sub

                intRslt = GfnDataSelect(ClsDbJvn, "JV_HN_HANSYOKU", 1, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    GsbSetColor(intColor, RintColor)

                    '結果を取得　（検索でデータ区分を持っていなため）
                    recHN.SetData(strDbBuf)

                    If recHN.Bamei.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recHN.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            ' Broodmare rows are keyed by HansyokuNum and get the SORT_KEY prefix
                            ' '06_'. The kana is stored as read, without GfnReplaceSpaceOne.
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 6
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "繁殖馬"
                            MdtData.Rows(intCtr)("MASTER_CD") = recHN.HansyokuNum.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recHN.Bamei.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = recHN.BameiKana.Trim.ToString
                            MdtData.Rows(intCtr)("SORT_KEY") = "06_" & recHN.Bamei.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                intCnt = 2
            End While

        Catch ex As Exception
            Throw ex
        Finally
            recHN = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Searches lineage records by KeitoName through index 1 of JV_BT_KEITO and lists the matches
    ''' as category 7, using the same loop structure as the other single-index searches.
    ''' </summary>
    Private Sub MsbSelectJV_BT_KEITO(ByRef RintColor As Integer)
        Dim ClsDbJvn As AMSDatabase.AMSDatabase
        Dim recBT As UmaJVData.JVLink_Stluct.JV_BT_KEITO
        Dim recIndex As UmaJVData.JVData_IndexInf.JV_BT_KEITO_INDEX_1
        Dim strDbBuf As String
        Dim strSearch As String
        Dim intCtr As Integer
        Dim intRslt As Integer
        Dim intColor As Integer
        Dim intCnt As Integer
        Try

            recBT = New UmaJVData.JVLink_Stluct.JV_BT_KEITO
            recIndex = New UmaJVData.JVData_IndexInf.JV_BT_KEITO_INDEX_1
            ClsDbJvn = New AMSDatabase.AMSDatabase(clsJvnDb)

            'DB読究処理

            intColor = RintColor
            strDbBuf = ""
            intCtr = 0
            strSearch = txtSearch.Text.Trim.ToString

            recIndex.Initialize()
            recIndex.KeitoName = strSearch
            recIndex.SetIndex()

            intCnt = 0
            While (1)

                'キャンセルされたか調べる 
                If BackgroundWorker1.CancellationPending Then Exit Sub

                intRslt = GfnDataSelect(ClsDbJvn, "JV_BT_KEITO", 1, recIndex.stcIndexInfo, 2, intCnt, strDbBuf, BackgroundWorker1)

                If intRslt = 0 Then
                    GsbSetColor(intColor, RintColor)
                    '結果を取得
                    recBT.SetData(strDbBuf)

                    If recBT.KeitoName.StartsWith(strSearch, StringComparison.Ordinal) = False Then
                        Exit While
                    End If

                    'データ区分が0の場合、リストへを追加しない
                    If recBT.head.DataKubun.Trim.ToString <> "0" Then
                        Me.Invoke(New MethodInvoker(Sub()
                            MdtData.Rows.Add()
                            intCtr = MdtData.Rows.Count - 1
                            MdtData.Rows(intCtr)("CATEGORY_CD") = 7
                            MdtData.Rows(intCtr)("CATEGORY_NM") = "系統情報"
                            ' The row's code is the lineage record's HansyokuNum and its name is
                            ' KeitoName. The kana column is left empty, and SORT_KEY uses '07_'.
                            MdtData.Rows(intCtr)("MASTER_CD") = recBT.HansyokuNum.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM") = recBT.KeitoName.Trim.ToString
                            MdtData.Rows(intCtr)("MASTER_NM_KANA") = ""
                            MdtData.Rows(intCtr)("SORT_KEY") = "07_" & recBT.KeitoName.Trim.ToString
                        End Sub))
                        GsbRefreshdgvList(intCtr, RintColor)
                    End If
                Else
                    '再読込エラーの場合、読込を抜ける
                    GfnSetRetryFlag(Me, intRslt)
                    If RetryFlag = False Then
                        Exit While
                    Else
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                End If

                intCnt = 2
            End While

        Catch ex As Exception
            Throw ex
        Finally
            recBT = Nothing
            recIndex = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' 色判定処理
    ''' </summary>
    ''' <param name="VintColor"></param>
    ''' <param name="RintColor"></param>
    ''' <remarks></remarks>
    Private Sub GsbSetColor(VintColor As Integer, ByRef RintColor As Integer)

        Try
            ' RintColor flips between 0 and 1 only when it still equals VintColor. The search
            ' methods pass the value RintColor had when their category started, so only the first
            ' read of a category flips it. Starting at 1, the first read sets 0, and later reads
            ' leave it at 0.
            If VintColor = RintColor Then
                If RintColor = 0 Then
                    RintColor = 1
                Else
                    RintColor = 0
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' 一覧表示処理
    ''' </summary>
    ''' <param name="VintRow"></param>
    ''' <param name="VintColor"></param>
    ''' <remarks></remarks>
    Delegate Sub GsbRefreshdgvListDelegate(ByVal VintRow As Integer, ByVal VintColor As Integer)
    ''' <summary>
    ''' Colours the row just added, scrolls it to the top of the view and makes it the selected row,
    ''' so the list follows the results as they arrive.
    ''' </summary>
    Public Sub GsbRefreshdgvList(VintRow As Integer, VintColor As Integer)

        ' Any exception inside this method is swallowed, so a display problem never reaches the
        ' search methods or the worker.
        Try
            ' When called from the worker thread, the method calls itself again on the form's
            ' thread with the same arguments and waits for that call to finish.
            If Me.InvokeRequired Then
                Me.Invoke(New GsbRefreshdgvListDelegate(AddressOf GsbRefreshdgvList), VintRow, VintColor)
            Else
                ' The loop refreshes the grid and retests until the view is at row 0 or the row
                ' above the new one is selected, which is the state the previous call leaves.
                Do
                    dgvList.Refresh()

                    ' Trace for VintRow 5: the call for row 4 left row 4 selected and at the top,
                    ' so the test passes through its second part. Row 5 is coloured, row 4 is
                    ' deselected, the view scrolls so row 5 is first, and row 5 is selected.
                    ' Because of OrElse, Rows(VintRow - 1) is read only when the view is not at
                    ' row 0.
                    If dgvList.FirstDisplayedScrollingRowIndex = 0 OrElse dgvList.Rows(VintRow - 1).Selected = True Then
                        ' A VintColor of 0 gives white and any other value gives PowderBlue, so
                        ' the categories alternate between the two as GsbSetColor flips the
                        ' colour.
                        If VintColor = 0 Then
                            dgvList.Rows(VintRow).DefaultCellStyle.BackColor = Color.White
                        Else
                            dgvList.Rows(VintRow).DefaultCellStyle.BackColor = Color.PowderBlue
                        End If
                        dgvList.Rows(VintRow - 1).Selected = False
                        dgvList.FirstDisplayedScrollingRowIndex = VintRow
                        dgvList.Rows(VintRow).Selected = True
                        dgvList.Refresh()
                        Exit Do
                    End If
                Loop
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "再処理関連"

    ''' <summary>
    ''' 再処理
    ''' </summary>
    Public Overrides Function GfnReloadMain() As Boolean

        '検索ボタンを押下する
        cmdHyoji.PerformClick()

        '再読込フラグがONの場合、OFFに設定
        If ReloadFlag = True Then : ReloadFlag = False : End If

        ' PerformClick runs cmdHyoji_Click to the end, including its modal wait form, so the
        ' search has finished and ReloadFlag has been cleared before True is returned. The result
        ' is True however the search went.
        Return True
    End Function

#End Region

End Class
