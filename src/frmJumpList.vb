' A picker dialog that lists jump targets of several kinds (race, horse, jockey, trainer, owner,
' breeder, broodmare, lineage) in a grid and hands the chosen one back through its properties. The
' caller adds rows with GsbListDataAdd (or assigns JumpList), shows the form, then reads
' MasterSyubetu, MasterCode, and for races RACE_ID and RaceDataKbn after it closes. Load binds the
' table and resets the results to "nothing chosen". The select button and a left double-click
' share one path that copies the current row into the result fields and closes. A list with
' exactly one row is chosen automatically without the form being seen.
Imports UmaJVData

Public Class frmJumpList

    '------------------------------------------------------------------------------
    ' プロパティ定義する
    '------------------------------------------------------------------------------
    Private MdtJumpList As DataTable
    ''' <summary>
    ''' Kind of the chosen item as the integer value of clsMasterCom.eSyubetsu; Load sets it to -1,
    ''' so it stays -1 when the form is closed without a pick.
    ''' </summary>
    Private MintSyubetu As Integer
    ''' <summary>
    ''' Filled only when the chosen row is a race; for other kinds it keeps whatever value it had
    ''' before.
    ''' </summary>
    Private MstcRACE_ID As JVLink_Stluct.RACE_ID
    Private MstrCode As String
    ''' <summary>
    ''' Like the race ID, set only for race picks from the row's RACE_DATAKBN cell.
    ''' </summary>
    Private MstrDataKbn As String


#Region "プロパティ"

    ''' <summary>飛び先一覧データ</summary>
    Public Property JumpList() As DataTable
        Get
            JumpList = MdtJumpList
        End Get
        Set(value As DataTable)
            MdtJumpList = value
        End Set
    End Property

    ''' <summary>マスター種別</summary>
    Public Property MasterSyubetu() As Integer
        Get
            MasterSyubetu = MintSyubetu
        End Get
        Set(value As Integer)
            MintSyubetu = value
        End Set
    End Property

    ''' <summary>選択したコード</summary>
    Public Property MasterCode() As String
        Get
            MasterCode = MstrCode
        End Get
        Set(value As String)
            MstrCode = value
        End Set
    End Property

    ''' <summary>退避レースID</summary>
    Public Property RACE_ID() As JVLink_Stluct.RACE_ID
        Get
            RACE_ID = MstcRACE_ID
        End Get
        Set(value As JVLink_Stluct.RACE_ID)
            MstcRACE_ID = value
        End Set
    End Property

    ''' <summary>データ区分（レース検索用）</summary>
    Public Property RaceDataKbn() As String
        Get
            RaceDataKbn = MstrDataKbn
        End Get
        Set(value As String)
            MstrDataKbn = value
        End Set
    End Property
#End Region


    '------------------------------------------------------------------------------
    ' フォームロード処理
    ' 名称：Form_Load
    '------------------------------------------------------------------------------
    Private Sub frmCFG0010_Load(sender As Object, _
                                     e As EventArgs) _
                             Handles MyBase.Load

        Try


            dgvJumplist.DataSource = MdtJumpList
            ' Index 1 is the SYUBETSU (kind name) column when the table was built by sbCreateData.
            dgvJumplist.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            '終了時パラメータ設定
            MintSyubetu = -1
            ' These are reset before any selection so that closing via cmdClose leaves the "no
            ' selection" values (-1 and "") for the caller to test.
            MstrCode = ""
            ' With a single candidate there is nothing to choose: the form is made invisible, the
            ' select handler records that row, and the form closes without the user seeing it.
            If MdtJumpList.Rows.Count = 1 Then
                Me.Opacity = 0
                Call cmdSentaku_Click(Me.cmdSentaku, EventArgs.Empty)
                Me.Close()
            End If

        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try

    End Sub

    '------------------------------------------------------------------------------
    ' データグリッドビュー　ダブルクリック時処理
    ' 名称：dgvJumplist _CellMouseDoubleClick
    '------------------------------------------------------------------------------
    Private Sub dgvJumplist_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvJumplist.CellMouseDoubleClick

        Try

            'Watchイベントチェック
            If GfnIsCheckWatchEvent() = True Then
                Exit Sub
            End If

            '左ボタン以外を排除する
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            ' RowIndex -1 is the column header; double-clicking it must not select anything.
            If e.RowIndex = -1 Then Exit Sub

            ' Routes through the button so that the double-click and the button share the same
            ' checks and result handling.
            cmdSentaku.PerformClick()


        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try

    End Sub

    '------------------------------------------------------------------------------
    ' 選択ボタン押下処理()
    ' 名称：cmdSentaku_Click
    '------------------------------------------------------------------------------
    Private Sub cmdSentaku_Click(sender As Object, _
                                           e As EventArgs) _
                                           Handles cmdSentaku.Click

        Try

            'Watchイベントチェック
            If GfnIsCheckWatchEvent() = True Then
                Exit Sub
            End If

            '未選択（行なし）の場合は抜ける
            If dgvJumplist.Rows.Count = 0 Then
                ' An empty grid leaves the results at the -1 and "" set in Load.
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            '選択項目を取得
            MintSyubetu = Integer.Parse(dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("SYUBETSUCODE").Value)
            MstrCode = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("DISP_CD").Value

            ' Only race rows carry the extra RACE_* columns; other kinds are identified by the
            ' code alone.
            If MintSyubetu = clsMasterCom.eSyubetsu.RACE Then
                With MstcRACE_ID
                    ' Assignments go straight to the field rather than through the With target, so
                    ' the stored structure itself is updated.
                    MstcRACE_ID.Year = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("RACE_YEAR").Value
                    MstcRACE_ID.MonthDay = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("RACE_DAY").Value
                    MstcRACE_ID.JyoCD = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("RACE_JYOCD").Value
                    MstcRACE_ID.Kaiji = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("RACE_KAIJI").Value
                    MstcRACE_ID.Nichiji = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("RACE_NICHIJI").Value
                    MstcRACE_ID.RaceNum = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("RACE_NUMBER").Value
                    MstrDataKbn = dgvJumplist.Rows(dgvJumplist.CurrentRow.Index).Cells("RACE_DATAKBN").Value
                End With
            End If

            ' Closing ends the dialog; the caller then reads the result properties.
            Me.Close()

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            ' Runs even when reading the row fails, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '------------------------------------------------------------------------------
    ' 閉じるボタン押下処理()
    ' 名称：cmdClose_Click
    '------------------------------------------------------------------------------
    Private Sub cmdClose_Click(sender As Object, _
                                           e As EventArgs) _
                                           Handles cmdClose.Click

        Try
            Me.Close()
        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try

    End Sub

    '------------------------------------------------------------------------------
    ' データグリッドビュー上でマウスがポイントした時マウスカーソル変更(一覧)
    ' 名称：dgvList_MouseEnter
    '------------------------------------------------------------------------------
    Private Sub dgvList_MouseEnter(sender As Object, e As EventArgs) Handles dgvJumplist.MouseEnter

        Try

            ' The link-style cursor is shown only when there is a row to click.
            If dgvJumplist.Rows.Count = 0 Then

                GsbSetLinkCursor(dgvJumplist, False)

            Else
                GsbSetLinkCursor(dgvJumplist, True)
            End If


        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try

    End Sub

    '------------------------------------------------------------------------------
    ' DataTable作成処理
    '------------------------------------------------------------------------------
    Private Sub sbCreateData()

        'テーブル作成
        If MdtJumpList Is Nothing Then
            MdtJumpList = New DataTable
        End If

        ' Columns are added only to a table that has none, so a table assigned through JumpList
        ' with its own columns is left unchanged.
        If MdtJumpList.Columns.Count = 0 Then
            ' Added without a type, every column holds strings; the select handler relies on this
            ' when it parses SYUBETSUCODE.
            MdtJumpList.Columns.Add("SYUBETSUCODE")
            MdtJumpList.Columns.Add("SYUBETSU")
            MdtJumpList.Columns.Add("NM")
            MdtJumpList.Columns.Add("CD")

            MdtJumpList.Columns.Add("RACE_YEAR")
            MdtJumpList.Columns.Add("RACE_DAY")
            MdtJumpList.Columns.Add("RACE_JYOCD")
            MdtJumpList.Columns.Add("RACE_KAIJI")
            MdtJumpList.Columns.Add("RACE_NICHIJI")
            MdtJumpList.Columns.Add("RACE_NUMBER")
            MdtJumpList.Columns.Add("RACE_DATAKBN")
        End If

    End Sub

    '------------------------------------------------------------------------------
    '  データ追加処理
    '------------------------------------------------------------------------------
    Public Sub GsbListDataAdd(VeSyubetsu As clsMasterCom.eSyubetsu _
                                           , VNm As String _
                                           , VCd As String _
                                           , Optional VstrDataKbn As String = "" _
                                           , Optional VstcRACE_ID As JVLink_Stluct.RACE_ID = Nothing)

        Dim WstrSyubetsu As String = ""
        Dim WintRaceNum As Integer

        Try

            ' Lets a caller start adding rows without creating the table first.
            If MdtJumpList Is Nothing OrElse MdtJumpList.Columns.Count = 0 Then
                Call sbCreateData()
            End If

            '行追加
            MdtJumpList.Rows.Add()


            Select Case VeSyubetsu
                Case clsMasterCom.eSyubetsu.RACE
                    WstrSyubetsu = "レース"
                    MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("RACE_YEAR") = VstcRACE_ID.Year
                    MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("RACE_DAY") = VstcRACE_ID.MonthDay
                    MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("RACE_JYOCD") = VstcRACE_ID.JyoCD
                    MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("RACE_KAIJI") = VstcRACE_ID.Kaiji
                    MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("RACE_NICHIJI") = VstcRACE_ID.Nichiji
                    MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("RACE_NUMBER") = VstcRACE_ID.RaceNum
                    MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("RACE_DATAKBN") = VstrDataKbn

                    ' For races the passed-in name is ignored and a display name is built from the
                    ' race ID instead; it stays empty when the year is "0000" or the month-day is
                    ' blank.
                    VNm = ""
                    If VstcRACE_ID.Year.Trim.ToString <> "0000" AndAlso VstcRACE_ID.MonthDay.Trim <> "" Then

                        ' MonthDay must hold at least four characters after trimming; a value in
                        ' MMDD form yields YYYY/MM/DD, while a shorter value makes Substring
                        ' throw, which is passed on to the caller.
                        VNm = VstcRACE_ID.Year.Trim.ToString _
                             & "/" & VstcRACE_ID.MonthDay.Trim.Substring(0, 2) _
                             & "/" & VstcRACE_ID.MonthDay.Trim.Substring(2, 2)

                        ' Appends the racecourse name looked up from the course code.
                        VNm = VNm & " " & JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(VstcRACE_ID.JyoCD)

                        ' A non-numeric race number or one that is not above zero adds no suffix.
                        If Integer.TryParse(VstcRACE_ID.RaceNum, WintRaceNum) AndAlso WintRaceNum > 0 Then
                            ' The number is right-aligned to width 2: "5" becomes " 5R" and "12"
                            ' stays "12R".
                            VNm = VNm & " " & String.Format("{0, 2}", WintRaceNum) & "R"
                        End If

                    End If

                Case clsMasterCom.eSyubetsu.UMA
                    WstrSyubetsu = "競走馬"
                Case clsMasterCom.eSyubetsu.KISYU
                    WstrSyubetsu = "騎手"
                Case clsMasterCom.eSyubetsu.CHOKYOSHI
                    WstrSyubetsu = "調教師"
                Case clsMasterCom.eSyubetsu.BANUSHI
                    WstrSyubetsu = "馬主"
                Case clsMasterCom.eSyubetsu.SEISANSHA
                    WstrSyubetsu = "生産者"
                Case clsMasterCom.eSyubetsu.HANSHOKUBA
                    WstrSyubetsu = "繁殖馬"
                Case clsMasterCom.eSyubetsu.KEITO
                    WstrSyubetsu = "系統情報"
            End Select

            MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("SYUBETSUCODE") = CInt(VeSyubetsu)
            MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("SYUBETSU") = WstrSyubetsu
            MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("NM") = VNm
            MdtJumpList.Rows(MdtJumpList.Rows.Count - 1)("CD") = VCd

        Catch ex As Exception
            ' Errors are passed up to the caller instead of being reported through GsbError as the
            ' event handlers do.
            Throw ex
        End Try

    End Sub
End Class
