' Shows the horses registered for one special race, chosen by the year, month-day, venue code,
' kaiji, nichiji and race number set through the properties before the form is loaded.
' GfnShowFormMain calls fnInitLoad, which formats the grid and then repeats fnGetData for as long
' as a retry is requested. fnGetData reads one JV_TK_TOKUUMA record, fills the header labels and
' the button and tooltip text, and builds one DataTable row per horse, looking up each trainer's
' name in JV_CH_CHOKYOSI. The Load handler registers the form on the parent main form with that
' button and tooltip text, which stays empty until fnGetData has read a record. Double-clicking a
' row goes through the select button, which lists the row's horse and trainer in a jump list and
' opens the chosen entry through the main form.
Imports AMSBase.Cmn
Imports UmaJVData

Public Class frmTTB0020
    Inherits frmUmaBase

    '*****************************************************************************
    'プロパティ定義
    '*****************************************************************************
    Private MYear As String
    Private MMonthDay As String
    Private MJyoCD As String
    Private MKaiji As String
    Private MNichiji As String
    Private MRaceNum As String
    Private MDataKbn As String
    ''' <summary>
    ''' Set from the fetched record's distance, with MTrackCD set from its track code, each time
    ''' fnGetData reads a race record.
    ''' </summary>
    Private MKyoriCD As String
    Private MTrackCD As String

    Public Property Year() As String
        Get
            Year = MYear
        End Get
        Set(ByVal Value As String)
            MYear = Value
        End Set
    End Property
    Public Property MonthDay() As String
        Get
            MonthDay = MMonthDay
        End Get
        Set(ByVal Value As String)
            MMonthDay = Value
        End Set
    End Property
    Public Property JyoCD() As String
        Get
            JyoCD = MJyoCD
        End Get
        Set(ByVal Value As String)
            MJyoCD = Value
        End Set
    End Property
    ''' <summary>
    ''' Kaiji, Nichiji and RaceNum are zero-padded to two characters when the search key is built,
    ''' so "3" and "03" select the same record.
    ''' </summary>
    Public Property Kaiji() As String
        Get
            Kaiji = MKaiji
        End Get
        Set(ByVal Value As String)
            MKaiji = Value
        End Set
    End Property
    Public Property Nichiji() As String
        Get
            Nichiji = MNichiji
        End Get
        Set(ByVal Value As String)
            MNichiji = Value
        End Set
    End Property
    Public Property RaceNum() As String
        Get
            RaceNum = MRaceNum
        End Get
        Set(ByVal Value As String)
            MRaceNum = Value
        End Set
    End Property
    Public Property DataKbn() As String
        Get
            DataKbn = MDataKbn
        End Get
        Set(ByVal Value As String)
            MDataKbn = Value
        End Set
    End Property

    'ﾂｰﾙﾁｯﾌﾟ
    Private MTipText As String = ""
    ''' <summary>
    ''' Built in fnGetData from the race record, and handed to the main form in the Load handler.
    ''' </summary>
    Private MbtnText As String = ""
    Private MCursor As Cursor

    '---------------------------------------------------------------------------------
    'Form_Load
    '---------------------------------------------------------------------------------
    Private Sub frmTTB0020_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ParentForm must be a frmUmaMain, or the cast throws and the error is reported
            ' through GsbError.
            CType(Me.ParentForm, frmUmaMain).GbsAddFormBtn(Me.Name, MbtnText, MTipText)
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub
    '----------------------------------------------------------------------------------
    '選択ボタンクリック
    '----------------------------------------------------------------------------------
    Private Sub cmdSentaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSentaku.Click
        Dim frmJumpList As UmaViewNext.frmJumpList = Nothing
        ' Left at its default value and passed unchanged to both the jump list and the main form.
        Dim raceId As JVLink_Stluct.RACE_ID

        Try
            If GfnIsCheckWatchEvent() = True Then Return

            ' An empty grid has no current row to read, so nothing is done.
            If Me.dgvList.Rows.Count = 0 Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor

            frmJumpList = New frmJumpList
            '馬
            If Me.dgvList.Rows(Me.dgvList.CurrentRow.Index).Cells("colUMA_CD").Value.ToString.Trim() <> "" Then
                frmJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.UMA, Me.dgvList.Rows(Me.dgvList.CurrentRow.Index).Cells("colBAMEI").Value, Me.dgvList.Rows(Me.dgvList.CurrentRow.Index).Cells("colUMA_CD").Value, "", raceId)
            End If
            '調教師
            If Me.dgvList.Rows(Me.dgvList.CurrentRow.Index).Cells("colCHOKYOSHI").Value.ToString.Trim <> "" Then
                frmJumpList.GsbListDataAdd(clsMasterCom.eSyubetsu.CHOKYOSHI, Me.dgvList.Rows(Me.dgvList.CurrentRow.Index).Cells("colCHOKYOSHI").Value, Me.dgvList.Rows(Me.dgvList.CurrentRow.Index).Cells("colCHOKYOSHI_CD").Value, "", raceId)
            End If

            frmJumpList.ShowDialog(Me)

            ' The dialog's MasterSyubetu and MasterCode are passed on whatever way the dialog was
            ' closed.
            CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(frmJumpList.MasterSyubetu, frmJumpList.MasterCode, Me, "", raceId)
            Exit Sub
        Catch ex As Exception
            GsbError(ex.ToString)
        Finally
            ' Runs on both the success path and the error path, so the dialog is disposed and the
            ' wait cursor is cleared either way.
            If Not frmJumpList Is Nothing Then
                frmJumpList.Dispose()
                frmJumpList = Nothing
            End If
            If Me.Cursor <> Cursors.Default Then
                Me.Cursor = Cursors.Default
            End If
        End Try
    End Sub

    '----------------------------------------------------------------------------------
    'データグリッドのダブルクリック
    '----------------------------------------------------------------------------------
    Private Sub dgvList_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvList.CellMouseDoubleClick
        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub '監視イベント排他

            ' Only left-button double clicks on data rows act. RowIndex -1 is the column header
            ' row.
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Return
            End If

            If e.RowIndex = -1 Then
                Return
            End If

            ' Reuses the select button's logic, including its empty-grid check.
            cmdSentaku.PerformClick()
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    Private Sub dgvList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.MouseEnter
        Try
            ' The link cursor is shown only while the grid has rows to open.
            If dgvList.Rows.Count = 0 Then
                GsbSetLinkCursor(dgvList, False)
            Else
                GsbSetLinkCursor(dgvList, True)
            End If
        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub
    '---------------------------------------------------------------------------------
    'メインの初期化＋取得処理実行(外部から呼ばれる初期処理)
    '---------------------------------------------------------------------------------
    Public Overrides Function GfnShowFormMain() As Boolean

        Try
            '初期処理
            If fnInitLoad() = False Then
                Return False
            End If

            ' fnGetData binds the grid only when at least one horse was found, so a race with no
            ' registered horses makes this return False.
            If dgvList.Rows.Count = 0 Then
                Return False
            End If

            GfnShowFormMain = True

        Catch ex As Exception
            GsbOutputLogError(ex.ToString)
            Throw ex
        End Try
    End Function
    '---------------------------------------------------------------------------------
    'メインの初期化＋取得処理実行(外部から呼ばれない初期処理)
    '---------------------------------------------------------------------------------
    Public Function fnInitLoad() As Boolean
        Try

            Me.dgvList.GridColor = System.Drawing.Color.Gray       'グリッドの色指定
            ' Only the columns defined on the grid are shown, and the DataTable does not add
            ' columns of its own.
            Me.dgvList.AutoGenerateColumns = False

            '負担重量等のヘッダー中央揃え指定
            For intCol As Integer = 0 To Me.dgvList.Columns.Count - 1

                Select Case Me.dgvList.Columns(intCol).Name
                    ' Only the headers of these columns are centered. All other headers keep their
                    ' default alignment.
                    Case "colFUTAN", "colNo", "colUMA_KIGO", "colSEIBETSU", "colSHOZOKU"
                        Me.dgvList.Columns(intCol).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End Select

            Next

            ' fnGetData returns False only after GfnSetRetryFlag has set RetryFlag. The whole read
            ' is then repeated, with no limit on attempts, until it succeeds.
            Do
                ' Cleared before each attempt so a flag left from an earlier attempt does not
                ' force another pass.
                RetryFlag = False
                '表示データ取得
                If fnGetData() = True Then
                    Exit Do
                Else
                    'リトライフラグONどうかで判定
                    If RetryFlag = False Then
                        Return False
                    End If
                End If
            Loop
            Return True
        Catch ex As Exception
            GsbOutputLogError(ex.ToString)
            Throw ex
        End Try
    End Function


    '----------------------------------------------------------------------------------
    'データグリッドに値をセット
    '----------------------------------------------------------------------------------
    Private Function fnGetData() As Boolean

        ' DbClass reads the race record and DbClass2 serves every trainer lookup. Both are
        ' disposed in the Finally block on every exit path.
        Dim DbClass As AMSDatabase.AMSDatabase
        Dim DbClass2 As AMSDatabase.AMSDatabase
        Dim dt As System.Data.DataTable
        Dim chokyoshi As UmaJVData.JVLink_Stluct.JV_CH_CHOKYOSI
        Dim chokyoshiKey As UmaJVData.JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_0
        Dim stcTokuUmaKey As UmaJVData.JVData_IndexInf.JV_TK_TOKUUMA_INDEX_0
        Dim intReadMode As Integer

        '初期化
        Dim strStream As String = ""
        chokyoshi = New UmaJVData.JVLink_Stluct.JV_CH_CHOKYOSI
        chokyoshiKey = New UmaJVData.JVData_IndexInf.JV_CH_CHOKYOSI_INDEX_0
        Dim strStream2 As String = ""

        Dim i As Integer = 0
        Dim RetStatus As Integer
        Dim strChokyoshi, strKoryu_kbn, strKoryu As String
        Dim strGrade, strRowGrade, strRowCourse As String

        DbClass = New AMSDatabase.AMSDatabase(clsJvnDb)
        DbClass2 = New AMSDatabase.AMSDatabase(clsJvnDb)

        dt = New System.Data.DataTable
        strGrade = ""
        strKoryu_kbn = ""
        strChokyoshi = ""
        strRowCourse = ""
        strRowGrade = ""
        Try
            fnGetData = True
            'dtへのコラム追加
            dt.Columns.Add("NO", GetType(Short))
            dt.Columns.Add("BAMEI")

            dt.Columns.Add("UMA_KIGO")
            dt.Columns.Add("SEIBETSU")
            dt.Columns.Add("SHOZOKU")

            dt.Columns.Add("CHOKYOSHI")
            dt.Columns.Add("FUTAN")
            dt.Columns.Add("KORYU_KBN")
            dt.Columns.Add("UMA_CD")
            dt.Columns.Add("CHOKYOSHI_CD")

            With stcTokuUmaKey
                .Initialize()
                .Year = MYear
                .MonthDay = MMonthDay
                .JyoCD = MJyoCD
                ' CStr leaves the string as is, and PadLeft turns a Kaiji of "3" into "03" to
                ' match the stored key.
                .Kaiji = CStr(MKaiji).PadLeft(2, "0"c)
                .Nichiji = CStr(MNichiji).PadLeft(2, "0"c)
                .RaceNum = CStr(MRaceNum).PadLeft(2, "0"c)

                .SetIndex()
            End With

            With stcTokuUmaKey

                '特別登録馬テーブル取得処理
                intReadMode = 0
                ' Read mode 0 is cast to the READMODE enum. The matching record comes back as one
                ' string in strStream, which SetData then splits into fields.
                RetStatus = GfnDataSelect(DbClass, "JV_TK_TOKUUMA", 0, .stcIndexInfo, 0, CType(CUShort(intReadMode), AmsDb.AmsDb.READMODE), strStream, Nothing)
            End With

            '***********************登録馬一覧***********************
            If RetStatus = 0 Then

                '特別登録馬情報初期化 & 取得値セット
                Dim stcTokuUma As UmaJVData.JVLink_Stluct.JV_TK_TOKUUMA
                stcTokuUma = New UmaJVData.JVLink_Stluct.JV_TK_TOKUUMA
                stcTokuUma.Initialize()

                stcTokuUma.SetData(strStream)

                'タイトル取得
                lblKikan.Text = stcTokuUma.id.Year & "/" & stcTokuUma.id.MonthDay.Insert(2, "/")
                ' The weekday abbreviation is added only when the record carries a positive
                ' weekday code.
                If stcTokuUma.RaceInfo.YoubiCD > 0 Then
                    lblKikan.Text = lblKikan.Text & "(" & UmaJVData.JVData_CodeInf.GfnGetRyaku1Name_Days(stcTokuUma.RaceInfo.YoubiCD) & ")"
                End If

                lblBasho.Text = GfnCDec(stcTokuUma.id.RaceNum) & "R "
                ' A Kaiji or Nichiji of 0 is left out of the venue line instead of being shown as
                ' "第0回" or "0日目".
                lblBasho.Text += IIf(stcTokuUma.id.Kaiji = 0, "", "第" & GfnCDec(stcTokuUma.id.Kaiji) & "回")
                lblBasho.Text = lblBasho.Text & UmaJVData.JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(stcTokuUma.id.JyoCD)
                lblBasho.Text += IIf(stcTokuUma.id.Nichiji = 0, "", GfnCDec(stcTokuUma.id.Nichiji) & "日目")

                MTrackCD = stcTokuUma.TrackCD
                MKyoriCD = stcTokuUma.Kyori

                lblKyori.Text = UmaJVData.JVData_CodeInf.GfnGetRyaku6Name_Track(stcTokuUma.TrackCD)
                lblKyori.Text = lblKyori.Text & " " & GfnCDec(stcTokuUma.Kyori) & "m"


                ' Grade text is produced only for codes A, B, C, D, F, G, H and L. The label
                ' colour is still taken from GradeCD for every code.
                If stcTokuUma.GradeCD = "A" OrElse stcTokuUma.GradeCD = "B" OrElse stcTokuUma.GradeCD = "C" OrElse stcTokuUma.GradeCD = "D" OrElse
                    stcTokuUma.GradeCD = "F" OrElse stcTokuUma.GradeCD = "G" OrElse stcTokuUma.GradeCD = "H" OrElse stcTokuUma.GradeCD = "L" Then

                    strGrade = GfnChkJapanGrade(stcTokuUma.id.Year, stcTokuUma.RaceInfo.TokuNum, stcTokuUma.GradeCD, stcTokuUma.RaceInfo.Hondai)
                Else
                    strGrade = ""
                End If
                lblGrade.Text = strGrade
                lblGrade.ForeColor = GfnGetGradeColor(stcTokuUma.GradeCD, False)
                lblJoken.Text = GfnGetKyosoJoken(stcTokuUma.head.DataKubun, stcTokuUma.JyokenInfo.SyubetuCD, stcTokuUma.JyokenInfo.JyokenCD, stcTokuUma.JyokenInfo.KigoCD, stcTokuUma.JyokenInfo.JyuryoCD, "", stcTokuUma.id.Year, stcTokuUma.id.MonthDay)
                lblCourse.Text = GsbSetRaceName(stcTokuUma.RaceInfo.Hondai, stcTokuUma.RaceInfo.Fukudai, stcTokuUma.RaceInfo.Kakko, stcTokuUma.RaceInfo.Kubun, stcTokuUma.RaceInfo.Nkai)

                ' The unmerged race name and condition are kept here for the tooltip, before the
                ' labels below are combined.
                strRowCourse = lblCourse.Text
                strRowGrade = lblJoken.Text
                If lblCourse.Text = "" Then
                    If lblJoken.Text <> "" Then
                        lblCourse.Text = lblJoken.Text
                        lblJoken.Text = ""
                    End If
                Else
                    If lblJoken.Text <> "" Then
                        lblCourse.Text = lblCourse.Text & "　[" & lblJoken.Text & "]"
                        lblJoken.Text = ""
                    End If
                End If

                ' Length is measured in bytes. Above 112 bytes, the full text goes into the
                ' tooltip and the label keeps its first 110 bytes plus "...".
                If GfnLenB(lblCourse.Text) > 112 Then
                    ToolTip1.SetToolTip(lblCourse, lblCourse.Text)
                    lblCourse.Text = GfnLeftB(lblCourse.Text, 110) & "..."
                End If

                'ツールチップ
                MTipText = lblKikan.Text
                MTipText &= " " & UmaJVData.JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(stcTokuUma.id.JyoCD)
                MTipText &= " " & strGrade
                ' A race number of "00" is left out of both the tooltip and the button text.
                MTipText &= " " & IIf(stcTokuUma.id.RaceNum = "00", "", GfnCDec(stcTokuUma.id.RaceNum) & "R")
                MTipText &= " " & IIf(strRowCourse = "", strRowGrade, strRowCourse)

                ' Gives "特 " plus the venue name, then a space and the two-character race number,
                ' for example "11".
                MbtnText = "特 " & UmaJVData.JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(stcTokuUma.id.JyoCD) & IIf(stcTokuUma.id.RaceNum = "00", "", " " & stcTokuUma.id.RaceNum)

                '特別登録馬情報を取得
                Do While stcTokuUma.TokuUmaInfo(i).Bamei.Trim <> ""
                    '登録馬が存在した場合
                    'dtに値を代入
                    dt.Rows.Add()


                    ' Row numbers start at 1, so the first horse, at index 0, gets NO = 1.
                    dt.Rows(i)("NO") = i + 1
                    dt.Rows(i)("BAMEI") = stcTokuUma.TokuUmaInfo(i).Bamei.Trim
                    dt.Rows(i)("UMA_KIGO") = UmaJVData.JVData_CodeInf.GfnGetName_UmaKigo(stcTokuUma.TokuUmaInfo(i).UmaKigoCD)
                    dt.Rows(i)("SEIBETSU") = UmaJVData.JVData_CodeInf.GfnGetName_Sex(stcTokuUma.TokuUmaInfo(i).SexCD)
                    dt.Rows(i)("SHOZOKU") = UmaJVData.JVData_CodeInf.GfnGetName3_Tozai(stcTokuUma.TokuUmaInfo(i).TozaiCD)

                    '調教師情報初期化 & Index
                    With chokyoshiKey
                        .Initialize()
                        .ChokyosiCode = stcTokuUma.TokuUmaInfo(i).ChokyosiCode

                        .SetIndex()
                    End With

                    With chokyoshiKey

                        ' One trainer lookup is made per horse, keyed by that horse's trainer
                        ' code.
                        RetStatus = GfnDataSelect(DbClass2, "JV_CH_CHOKYOSI", 0, .stcIndexInfo, 0, 0, strStream2, Nothing)

                        If RetStatus <> 0 Then
                            ' When the trainer is not in JV_CH_CHOKYOSI, the abbreviated trainer
                            ' name stored in the race record is shown instead.
                            If RetStatus = AmsDb.AmsDb.DB_KEY_NOTHING Then

                                chokyoshi = New UmaJVData.JVLink_Stluct.JV_CH_CHOKYOSI
                                chokyoshi.Initialize()
                                strChokyoshi = stcTokuUma.TokuUmaInfo(i).ChokyosiRyakusyo
                            Else
                                '-----------------------------------------------------------
                                '専用処理
                                '-----------------------------------------------------------
                                '処理に失敗した場合の専用処理を記述する
                                '-----------------------------------------------------------
                                GfnSetRetryFlag(Me, RetStatus)
                                ' Any other error goes through GfnSetRetryFlag. If it asks for a
                                ' retry, the read is abandoned so fnInitLoad can start it over;
                                ' otherwise the abbreviated name is used.
                                If RetryFlag Then
                                    Return False
                                Else
                                    strChokyoshi = stcTokuUma.TokuUmaInfo(i).ChokyosiRyakusyo
                                End If
                                '-----------------------------------------------------------
                            End If
                        Else
                            '調教師情報取得 & 取得値セット()
                            chokyoshi.Initialize()
                            ' The same structure is reused for every horse, and Initialize clears
                            ' the previous trainer's fields before the new data is set.
                            chokyoshi.SetData(strStream2)
                            strChokyoshi = chokyoshi.ChokyosiName.Trim
                        End If
                        dt.Rows(i)("CHOKYOSHI") = strChokyoshi

                        ' Futan is stored in tenths of a kilogram, so 570 becomes "57.0" and then
                        ' "57.0kg".
                        dt.Rows(i)("FUTAN") = Format(stcTokuUma.TokuUmaInfo(i).Futan / 10, "#,##0.0")
                        If dt.Rows(i)("FUTAN").ToString.Trim <> "" Then
                            dt.Rows(i)("FUTAN") &= "kg"
                        End If
                        strKoryu = stcTokuUma.TokuUmaInfo(i).Koryu
                        ' Koryu "1" is shown as 地方馬 and "2" as 外国馬. Any other value leaves the
                        ' column blank.
                        If strKoryu = "1" Then
                            strKoryu_kbn = "地方馬"
                        ElseIf strKoryu = "2" Then
                            strKoryu_kbn = "外国馬"
                        Else
                            strKoryu_kbn = ""
                        End If
                        dt.Rows(i)("KORYU_KBN") = strKoryu_kbn
                        ' The bloodline number is the horse code the select button checks and
                        ' passes to the jump list.
                        dt.Rows(i)("UMA_CD") = stcTokuUma.TokuUmaInfo(i).KettoNum
                        dt.Rows(i)("CHOKYOSHI_CD") = stcTokuUma.TokuUmaInfo(i).ChokyosiCode

                        i += 1
                    End With

                Loop


            Else
                ' A failed race read, including a record that was not found, returns False only
                ' when a retry is requested. Otherwise the labels stay unchanged and no rows are
                ' added.
                GfnSetRetryFlag(Me, RetStatus)
                If RetryFlag = True Then
                    Return False
                End If

            End If

            ' When no horse was read, the DataSource is not replaced. After a reload, the grid
            ' keeps whatever it showed before.
            If i > 0 Then
                'データグリッドにデータ源をセット
                dgvList.DataSource = dt
            End If

            Return True

        Catch ex As Exception
            GsbOutputLogError(ex.ToString)
            Throw ex
        Finally
            DbClass2.Dispose()
            DbClass.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Re-reads the data once, without the retry loop of fnInitLoad, so a requested retry makes
    ''' this return False. ReloadFlag is cleared only after a successful read.
    ''' </summary>
    Public Overrides Function GfnReloadMain() As Boolean

        Try
            If fnGetData() = False Then
                Return False
            End If

            If ReloadFlag = True Then
                ReloadFlag = False
            End If

            Return True

        Catch ex As Exception
            GsbOutputLogError(ex.ToString)
            Throw ex
        End Try
    End Function

End Class
