' Lists the races of one horse whose result record has data kubun "7", "A" or "B", and lets a
' double-click open the chosen race. The caller sets KettoNum and MeisaiRow, then calls
' GfnShowFormSubMain. That call rebuilds the bound DataTable and sizes the grid, fills it from
' JV_SE_RACE_UMA records for that key, and sorts the rows newest date first. On load, each row's
' grade and finishing-place cells are painted with the colours stored in that row's colour
' columns, and the first row is selected. A double-click builds a RACE_ID from the row's key
' columns and hands it to the main form's jump list.
Imports System.Data.OleDb
Imports AMSControl
Imports System.ComponentModel
Imports AmsDb
Imports AMSDatabase
Imports UmaJVData

Public Class frmDBS0015
    Inherits frmUmaBase

    ''' <summary>
    ''' Table bound to dgvRace. MsbInitForm rebuilds its columns on every call and the loader
    ''' appends one row per kept record, so its column names must match those read in the Load and
    ''' double-click handlers.
    ''' </summary>
    Private MdtRace As New DataTable

    ''' <summary>
    ''' Must be set before GfnShowFormSubMain. Trimmed, it seeds the index search and also ends the
    ''' read loop when a record's blood number differs.
    ''' </summary>
    Private MstrCode As String              'キーコード(血統番号)
    ''' <summary>
    ''' Used only to size the grid height in MsbInitForm, so it must be set before
    ''' GfnShowFormSubMain is called.
    ''' </summary>
    Private MintRow As Integer               '明細行数

    'プロパティ

    ''' <summary>
    ''' キーコード(血統番号)のGet,Set
    ''' </summary>
    Public Property KettoNum() As String
        Get
            Return MstrCode
        End Get
        Set(ByVal Value As String)
            MstrCode = Value
        End Set
    End Property

    ''' <summary>
    ''' 明細行数のGet,Set
    ''' </summary>
    Public Property MeisaiRow() As Integer
        Get
            Return MintRow
        End Get
        Set(ByVal Value As Integer)
            MintRow = Value
        End Set
    End Property

    ''' <summary>
    ''' フォームロードイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDBS0015_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRow As Integer
        ' The colours live in the bound table rather than in the grid style, so they are copied
        ' onto each cell's style here. With no rows, nothing is selected or focused.
        If Me.dgvRace.Rows.Count > 0 Then
            GsbSetLinkCursor(dgvRace, True)

            For intRow = 0 To dgvRace.Rows.Count - 1
                dgvRace.Rows(intRow).Cells("RACE_GRADE").Style.ForeColor = CType(dgvRace.Rows(intRow).Cells("RACE_GRADE_COLOR").Value, Color)
                dgvRace.Rows(intRow).Cells("RACE_CHAKUJUN").Style.ForeColor = CType(dgvRace.Rows(intRow).Cells("RACE_CHAKUJUN_COLOR").Value, Color)
            Next
            Me.dgvRace.FirstDisplayedScrollingRowIndex = 0
            Me.dgvRace.Rows(0).Selected = True
            Me.dgvRace.Focus()
        End If
    End Sub

    Private Sub dgvRace_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvRace.CellMouseDoubleClick
        Try
            'レース情報が表示されている時は実行しない
            If GfnIsCheckWatchEvent() = True Then Exit Sub

            '左クリック以外の場合終了
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            ' Keys are read from CurrentRow, not e.RowIndex. A double-click on the header row
            ' (RowIndex -1) is ignored.
            If dgvRace.CurrentRow Is Nothing Then Exit Sub 'カレント行がない場合は終了
            If e.RowIndex = -1 Then Exit Sub
            If dgvRace.CurrentRow.Index < 0 Then Exit Sub 'カレント行がない場合は終了

            Dim id As JVLink_Stluct.RACE_ID
            id = New JVLink_Stluct.RACE_ID
            ' Columns are found by name, so the grid's column order does not matter here.
            ' RACE_DATAKUBUN holds the race info's kubun, not the result record's.
            Dim datakubun As String = CStr(Me.dgvRace.Rows(Me.dgvRace.CurrentRow.Index).Cells(Me.dgvRace.Columns("RACE_DATAKUBUN").Index).Value)
            id.Year = CStr(Me.dgvRace.Rows(Me.dgvRace.CurrentRow.Index).Cells(Me.dgvRace.Columns("RACE_YEAR").Index).Value)
            id.MonthDay = CStr(Me.dgvRace.Rows(Me.dgvRace.CurrentRow.Index).Cells(Me.dgvRace.Columns("RACE_MONTHDAY").Index).Value)
            id.JyoCD = CStr(Me.dgvRace.Rows(Me.dgvRace.CurrentRow.Index).Cells(Me.dgvRace.Columns("RACE_JYOCODE").Index).Value)
            id.Kaiji = CStr(Me.dgvRace.Rows(Me.dgvRace.CurrentRow.Index).Cells(Me.dgvRace.Columns("RACE_KAIJI").Index).Value)
            id.Nichiji = CStr(Me.dgvRace.Rows(Me.dgvRace.CurrentRow.Index).Cells(Me.dgvRace.Columns("RACE_NICHIJI").Index).Value)
            id.RaceNum = CStr(Me.dgvRace.Rows(Me.dgvRace.CurrentRow.Index).Cells(Me.dgvRace.Columns("RACE_RACENUM").Index).Value)
            ' The jump list is reached through Owner.ParentForm. If that is not a frmUmaMain, the
            ' cast throws and the error is reported by GsbError below.
            CType(Me.Owner.ParentForm, frmUmaMain).GsbOpenFromJumpList(0, "", Me.Owner, datakubun, id)
        Catch ex As Exception
            GsbError(ex.ToString())
        End Try
    End Sub
    
    Public Function GfnShowFormSubMain() As Boolean
        Try
            ' The result is False only when the loader finds the retry flag set. Exceptions are
            ' passed up to the caller.
            GfnShowFormSubMain = True
            '画面項目初期化処理
            Call MsbInitForm()
            GfnShowFormSubMain = MfnSetJV_SE_RACE_UMA()

            If Me.dgvRace.RowCount > 0 Then
                Me.dgvRace.ScrollBars = ScrollBars.None
                Me.dgvRace.ScrollBars = ScrollBars.Both
                ' RACE_DATE is a String column, so the newest-first order follows the text of the
                ' date value.
                dgvRace.Sort(Me.dgvRace.Columns("RACE_DATE"), ComponentModel.ListSortDirection.Descending)
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' 画面初期化処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbInitForm()
        Try
            ' データグリッド初期化
            Call clsMasterCom.GfnInitAMSGrid_Common(dgvRace, True)
            '左詰に設定
            dgvRace.Columns(16).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            '行クリア
            MdtRace.Rows.Clear()
            '項目クリア
            MdtRace.Columns.Clear()
            ' The grid is detached while the columns are rebuilt and is rebound once they are in
            ' place.
            dgvRace.DataSource = Nothing

            'データテーブルの項目を設定
            MdtRace.Columns.Add("RACE_DATAKUBUN", GetType(String))
            MdtRace.Columns.Add("RACE_YEAR", GetType(String))
            MdtRace.Columns.Add("RACE_MONTHDAY", GetType(String))
            MdtRace.Columns.Add("RACE_JYOCODE", GetType(String))
            MdtRace.Columns.Add("RACE_KAIJI", GetType(String))
            MdtRace.Columns.Add("RACE_NICHIJI", GetType(String))
            MdtRace.Columns.Add("RACE_RACENUM", GetType(String))
            MdtRace.Columns.Add("RACE_DATE", GetType(String))
            MdtRace.Columns.Add("RACE_JYO", GetType(String))
            MdtRace.Columns.Add("RACE_KAISU", GetType(String))
            MdtRace.Columns.Add("RACE_NISSU", GetType(String))
            MdtRace.Columns.Add("RACE_ROUND", GetType(String))
            MdtRace.Columns.Add("RACE_GRADE_COLOR", GetType(Color))
            MdtRace.Columns.Add("RACE_GRADE", GetType(String))
            MdtRace.Columns.Add("RACE_CHAKUJUN_COLOR", GetType(Color))
            MdtRace.Columns.Add("RACE_CHAKUJUN", GetType(String))
            MdtRace.Columns.Add("RACE_NAME", GetType(String))
            ' Height is a fixed 25 plus MintRow template rows. For example, MintRow 10 with a
            ' 21-pixel row template gives 25 + 210 = 235.
            Me.dgvRace.Height = 25 + MintRow * dgvRace.RowTemplate.Height
            dgvRace.DataSource = MdtRace

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    Private Function MfnSetJV_SE_RACE_UMA() As Boolean
        Dim db As AMSDatabase.AMSDatabase = Nothing
        Dim index As Integer
        Dim iret As Integer
        Try
            MfnSetJV_SE_RACE_UMA = True
            Dim DBData As New MASTER_RACE_INF
            Dim Rdata As New JV_SE_RACE_UMA
            Dim RdataIndex As New JV_SE_RACE_UMA_INDEX_1
            Dim rstr As String
            Dim strRow As Integer
            Dim strMsg As String = ""
            ' Opened on clsJvnDb and disposed in Finally on every exit, including the retry exits
            ' and exceptions.
            db = New AMSDatabase.AMSDatabase(clsJvnDb)
            RdataIndex.Initialize()
            ' The index key is the trimmed blood number with Year and MonthDay set to 0.
            RdataIndex.KettoNum = Me.MstrCode.Trim.ToString()
            RdataIndex.Year = 0
            RdataIndex.MonthDay = 0
            RdataIndex.SetIndex()

            index = 0
            Do
                strMsg = ""
                ' The first call passes 0 and each later call passes 2, set at NEXT_DATA. Any
                ' nonzero return sets the retry flag through GfnSetRetryFlag and ends the loop.
                iret = GfnDataSelect(db, "JV_SE_RACE_UMA", 1, RdataIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Equal, index, strMsg)
                If iret = 0 Then
                    '初期化
                    Rdata.Initialize()
                    Rdata.SetData(strMsg)
                    ' Apart from errors, this is the loop's only exit: reading stops at the first
                    ' record whose blood number differs from MstrCode.
                    If Me.MstrCode.Trim.ToString <> Rdata.KettoNum.Trim.ToString Then
                        Exit Do
                    End If
                    '競走中止データ、打切り、多障害リタイアでない場合は次へ
                    If Rdata.head.DataKubun.Trim.ToString() <> "7" AndAlso Rdata.head.DataKubun.Trim.ToString() <> "A" AndAlso Rdata.head.DataKubun.Trim.ToString() <> "B" Then
                        GoTo NEXT_DATA
                    End If

                    'レース情報を取得
                    Call GsbSetMasterRaceInf(0, Rdata.id, DBData, "", "", "", Rdata.KakuteiJyuni, Rdata.IJyoCD, Me)
                    ' GsbSetMasterRaceInf fills the single DBData instance that is reused for
                    ' every record. If it sets RetryFlag, the load is abandoned and the function
                    ' returns False.
                    If Me.RetryFlag = True Then
                        MfnSetJV_SE_RACE_UMA = False
                        Exit Do
                    End If

                    '本題+副題+かっこ+区分+N回
                    rstr = GsbSetRaceName(DBData.Hondai, DBData.Fukudai, DBData.Kakko, DBData.Kubun, DBData.Nkai)
                    ' When the composed race name is empty, the race condition text is shown
                    ' instead.
                    If rstr = "" Then
                        rstr = DBData.Jyoken
                    End If
                    MdtRace.Rows.Add()
                    strRow = MdtRace.Rows.Count - 1
                    ' The row's key fields are trimmed copies of the result record's RACE_ID,
                    ' which the double-click handler reads back to open this race.
                    MdtRace.Rows(strRow).Item("RACE_DATAKUBUN") = DBData.DataKubun
                    MdtRace.Rows(strRow).Item("RACE_YEAR") = Rdata.id.Year.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_MONTHDAY") = Rdata.id.MonthDay.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_JYOCODE") = Rdata.id.JyoCD.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_KAIJI") = Rdata.id.Kaiji.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_NICHIJI") = Rdata.id.Nichiji.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_RACENUM") = Rdata.id.RaceNum.Trim.ToString


                    'データ内容をセット
                    MdtRace.Rows(strRow).Item("RACE_DATE") = DBData.Nichiji.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_JYO") = DBData.JyoNm.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_KAISU") = DBData.Kaiji.ToString
                    MdtRace.Rows(strRow).Item("RACE_NISSU") = DBData.Nichi.ToString
                    MdtRace.Rows(strRow).Item("RACE_ROUND") = DBData.Round.ToString
                    ' Colours are stored as Color values in the table and applied to the cells by
                    ' the Load handler.
                    MdtRace.Rows(strRow).Item("RACE_GRADE_COLOR") = DBData.GradeColor
                    MdtRace.Rows(strRow).Item("RACE_GRADE") = DBData.Grade.Trim.ToString
                    MdtRace.Rows(strRow).Item("RACE_CHAKUJUN_COLOR") = DBData.ChakujunColor
                    MdtRace.Rows(strRow).Item("RACE_CHAKUJUN") = DBData.Chakujun.ToString
                    MdtRace.Rows(strRow).Item("RACE_NAME") = rstr.Trim.ToString

                Else
                    Call GfnSetRetryFlag(Me, iret)
                    Exit Do
                End If
NEXT_DATA:
                index = 2
            Loop

            ' Checked again after the loop because GfnSetRetryFlag inside it may have set the
            ' flag.
            If Me.RetryFlag = True Then
                MfnSetJV_SE_RACE_UMA = False
                Exit Function
            End If
            MfnSetJV_SE_RACE_UMA = True

        Catch ex As Exception
            Throw (ex)
        Finally
            If db IsNot Nothing Then db.Dispose()
        End Try
    End Function
End Class
