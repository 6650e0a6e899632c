' Shows one horse's hill-training records (坂路調教) for a date range in a grid. The caller sets the
' four write-only properties before the form loads. Load then calls fnInit, which reads
' JV_HC_HANRO records through GfnDataSelect, starting at the horse's number and start date. fnInit
' keeps the matching records up to the end date, sorts them newest first and binds a
' two-rows-per-record DataTable to dgvHanro. Failures are reported through GsbError, and the
' shared RetryFlag decides whether Load calls fnInit again or closes the form.
Option Explicit On

Imports AmsDb.AmsDb
Imports AMSDatabase
Imports UmaJVData.JVLink_Stluct
Imports UmaJVData.JVData_IndexInf
Imports UmaJVData.UmaConst

Public Class frmHNR0010

    ''' <summary>
    ''' Start date; it seeds the index key, so reading begins at this date for the horse.
    ''' </summary>
    Private mstrHanroStartDate As String = ""
    ''' <summary>
    ''' Upper date, inclusive. fnInit parses it as a Long, so it must be all digits in the same form
    ''' as a record's year, month and day joined; otherwise the parse throws and fnInit returns
    ''' False.
    ''' </summary>
    Private mstrHanroEndDate As String = ""
    ''' <summary>
    ''' Horse number; it is the index key, and reading stops once a record for another horse
    ''' appears.
    ''' </summary>
    Private mstrKettoNum As String = ""
    ''' <summary>
    ''' Shown only in lblName; the grid rows leave UmaName empty.
    ''' </summary>
    Private mstrBamei As String = ""

    ''' <summary>
    ''' 開始日のセット
    ''' </summary>
    ''' <remarks></remarks>
    Public WriteOnly Property HanroStartDate() As String
        Set(ByVal Value As String)
            mstrHanroStartDate = Value
        End Set
    End Property

    ''' <summary>
    ''' 終了日のセット
    ''' </summary>
    ''' <remarks></remarks>
    Public WriteOnly Property HanroEndDate() As String
        Set(ByVal Value As String)
            mstrHanroEndDate = Value
        End Set
    End Property
    ''' <summary>
    ''' 血統番号のセット
    ''' </summary>
    ''' <remarks></remarks>
    Public WriteOnly Property KettoNum() As String
        Set(ByVal Value As String)
            mstrKettoNum = Value
        End Set
    End Property
    ''' <summary>
    ''' 馬名のセット
    ''' </summary>
    ''' <remarks></remarks>
    Public WriteOnly Property Bamei() As String
        Set(ByVal Value As String)
            mstrBamei = Value
        End Set
    End Property
    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmCFG0010_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Do
                ' RetryFlag is reset before each attempt. fnInit can set it through
                ' GfnSetRetryFlag on a database error; if it is still False after a failure, the
                ' form closes instead of looping.
                RetryFlag = False
                If fnInit() Then
                    Exit Do
                End If
                If Not RetryFlag Then
                    Close()
                    Return
                End If
            Loop


        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' 閉じるボタンクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Try

            Close()

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' 画面項目の初期化
    ''' </summary>
    ''' <remarks></remarks>
    Public Function fnInit() As Boolean

        Dim dbJvn As New AMSDatabase.AMSDatabase(clsJvnDb)  ''2011/01/15

        Dim stcHanro As New JV_HC_HANRO
        Dim arystcHanro() As JV_HC_HANRO = Nothing
        Dim stcHanroIndex0 As New JV_HC_HANRO_INDEX_0
        Dim stcHanroIndex1 As New JV_HC_HANRO_INDEX_1
        Dim strRcvBuf As String = ""
        Dim strWhere As String = ""
        Dim udtCmpFlg As COMPPARE = COMPPARE.nullOp
        Dim udtReadMode As READMODE = READMODE.ReadMode_First
        Dim lngRet As Integer = 0
        Dim i As Integer = 0
        Dim lngReadCnt As Integer = 0
        Dim lngFor As Integer = 0
        Dim lngFor_2 As Integer = 0
        Dim strData As String = ""
        Dim strVal As String = ""
        Dim strVal_2 As String = ""
        Dim dtbList As New DataTable
        Dim lngRowCount As Integer = 0
        Dim drowList As DataRow = Nothing

        Try
            '-----------------------------------
            ' 坂路調教情報読込
            '-----------------------------------
            stcHanroIndex1.Initialize()
            ' The key is this horse, the start date, time 0000 and TresenKubun 0, so the first
            ' read positions at the lowest time slot of the start day.
            stcHanroIndex1.KettoNum = Me.mstrKettoNum
            stcHanroIndex1.ChokyoDate = Me.mstrHanroStartDate
            stcHanroIndex1.ChokyoTime = "0000"
            stcHanroIndex1.TresenKubun = "0"

            stcHanroIndex1.SetIndex()
            udtCmpFlg = 2   '<、<=
            ' Read mode 0 positions on the key for the first call; after each record the loop
            ' switches to mode 2 to step onward.
            udtReadMode = 0

            Do
                lngRet = GfnDataSelect(dbJvn, "JV_HC_HANRO", 1, stcHanroIndex1.stcIndexInfo, udtCmpFlg, udtReadMode, strRcvBuf, Nothing)

                Select Case lngRet
                    Case 0
                        GoTo JUMP_JVDat_Read
                    Case AmsDb.AmsDb.DB_KEY_NOTHING
                        'EOF
                        Exit Do
                    Case Else
                        ' On any other status, GfnSetRetryFlag decides whether to retry. If it
                        ' sets RetryFlag, fnInit returns False so Load calls it again; otherwise
                        ' reading stops and the records gathered so far are still shown.
                        GfnSetRetryFlag(Me, lngRet)
                        If RetryFlag Then
                            Return False
                        End If
                        Exit Do
                End Select

JUMP_JVDat_Read:
                stcHanro.SetData(strRcvBuf)
                ' Joins year, month and day into one string for a numeric comparison with the end
                ' date. A record past the end date, or one belonging to another horse, ends the
                ' scan.
                strVal_2 = stcHanro.ChokyoDate.Year & stcHanro.ChokyoDate.Month & stcHanro.ChokyoDate.Day
                If stcHanro.KettoNum.Trim = mstrKettoNum.Trim Then
                    If Long.Parse(strVal_2) > Long.Parse(mstrHanroEndDate) Then

                        Exit Do

                    Else
                        Dim strDKey As String() = {"1"}

                        ' Only records whose DataKubun is 1 are kept; other records are skipped,
                        ' but reading continues.
                        If (strDKey.Contains(stcHanro.head.DataKubun)) Then
                            ' Grows the array by one slot per kept record, with lngReadCnt as its
                            ' count. If nothing is kept, the array stays Nothing and every later
                            ' loop runs zero times.
                            ReDim Preserve arystcHanro(lngReadCnt)

                            arystcHanro(lngReadCnt) = CType(stcHanro, JV_HC_HANRO)

                            lngReadCnt = lngReadCnt + 1
                        End If

                    End If
                Else
                    Exit Do
                End If

                udtCmpFlg = 2   '<、<=
                udtReadMode = 2
            Loop

            ' Sorts newest first. For each position, the inner loop swaps in any later record
            ' whose date-and-time key compares greater as a string, and strVal tracks the largest
            ' key so far. For example, with keys 201101150600 and 201101160700, the first is less,
            ' so they swap and the second comes first.
            For lngFor = 0 To lngReadCnt - 1

                strVal = ""
                strVal = strVal & arystcHanro(lngFor).ChokyoDate.Year
                strVal = strVal & arystcHanro(lngFor).ChokyoDate.Month
                strVal = strVal & arystcHanro(lngFor).ChokyoDate.Day
                strVal = strVal & arystcHanro(lngFor).ChokyoTime

                For lngFor_2 = lngFor + 1 To lngReadCnt - 1
                    strVal_2 = ""
                    strVal_2 = strVal_2 & arystcHanro(lngFor_2).ChokyoDate.Year
                    strVal_2 = strVal_2 & arystcHanro(lngFor_2).ChokyoDate.Month
                    strVal_2 = strVal_2 & arystcHanro(lngFor_2).ChokyoDate.Day
                    strVal_2 = strVal_2 & arystcHanro(lngFor_2).ChokyoTime

                    If strVal < strVal_2 Then

                        stcHanro = arystcHanro(lngFor_2)

                        arystcHanro(lngFor_2) = arystcHanro(lngFor)

                        arystcHanro(lngFor) = stcHanro

                        strVal = strVal_2

                    End If

                Next
            Next


            ' Every column is a string holding already formatted text.
            dtbList.Columns.Add("ChokyoDate", GetType(String))
            dtbList.Columns.Add("ChokyoTime", GetType(String))
            dtbList.Columns.Add("TresenKubun", GetType(String))
            dtbList.Columns.Add("Kubun", GetType(String))
            dtbList.Columns.Add("Haron4", GetType(String))
            dtbList.Columns.Add("Haron3", GetType(String))
            dtbList.Columns.Add("Haron2", GetType(String))
            dtbList.Columns.Add("Haron1", GetType(String))
            dtbList.Columns.Add("UmaNo", GetType(String))
            dtbList.Columns.Add("UmaName", GetType(String))

            If 0 < lngReadCnt Then
                For i = 0 To lngReadCnt - 1

                    ' Each record yields two rows. The lap row (ラップ) uses LapTime4 to LapTime1.
                    ' The total row (合計) uses HaronTime4 to HaronTime2 and leaves Haron1, the
                    ' date, time and centre blank.
                    drowList = dtbList.NewRow

                    drowList("ChokyoDate") = arystcHanro(i).ChokyoDate.Year & "/" & arystcHanro(i).ChokyoDate.Month & "/" & arystcHanro(i).ChokyoDate.Day
                    ' ChokyoTime needs at least four characters; for example, 0615 becomes 06:15.
                    ' A shorter value throws, and fnInit returns False.
                    drowList("ChokyoTime") = arystcHanro(i).ChokyoTime.Substring(0, 2) & ":" & arystcHanro(i).ChokyoTime.Substring(2, 2)
                    drowList("Kubun") = "ラップ"
                    ' TresenKubun 0 shows 美浦; every other value shows 栗東.
                    If arystcHanro(i).TresenKubun.Trim = "0" Then
                        drowList("TresenKubun") = "美浦"
                    Else
                        drowList("TresenKubun") = "栗東"
                    End If
                    drowList("Haron4") = MstrHaronFormat(arystcHanro(i).LapTime4)
                    drowList("Haron3") = MstrHaronFormat(arystcHanro(i).LapTime3)
                    drowList("Haron2") = MstrHaronFormat(arystcHanro(i).LapTime2)
                    drowList("Haron1") = MstrHaronFormat(arystcHanro(i).LapTime1)
                    drowList("UmaNo") = mstrKettoNum
                    drowList("UmaName") = ""                                            '馬名

                    dtbList.Rows.Add(drowList)

                    drowList = dtbList.NewRow

                    drowList("ChokyoDate") = ""
                    drowList("ChokyoTime") = ""
                    drowList("TresenKubun") = ""
                    drowList("Kubun") = "合計"
                    drowList("Haron4") = MstrHaronFormat(arystcHanro(i).HaronTime4)
                    drowList("Haron3") = MstrHaronFormat(arystcHanro(i).HaronTime3)
                    drowList("Haron2") = MstrHaronFormat(arystcHanro(i).HaronTime2)
                    drowList("Haron1") = ""
                    drowList("UmaNo") = mstrKettoNum
                    drowList("UmaName") = ""                                            '馬名

                    dtbList.Rows.Add(drowList)
                Next

            End If

            Me.dgvHanro.DataSource = dtbList
            Me.dgvHanro.AlternatingRowsDefaultCellStyle.BackColor = Color.PowderBlue
            Me.lblName.Text = mstrBamei
            Return True

        Catch ex As Exception
            GsbError(ex.ToString)
            Return False

        Finally

            ' Runs on both success and failure, so the cursor is restored either way.
            Me.Cursor = Cursors.Default

        End Try
    End Function

    ''' <summary>
    ''' ハロンタイムフォーマット
    ''' </summary>
    ''' <param name="PstrData"></param>
    ''' <returns>フォーマット後文字列</returns>
    ''' <remarks></remarks>
    Private Function MstrHaronFormat(ByVal PstrData As String) As String
        Try

            ' Three- or four-digit zeros and blank values mean there is no time, and they display
            ' as empty.
            If PstrData = "0000" OrElse PstrData = "000" OrElse PstrData.Trim = "" Then
                MstrHaronFormat = ""
            Else
                ' The stored value is divided by 10 and shown with one decimal and a trailing
                ' space; for example, 0523 gives "52.3 ". Val yields 0 for text that is not
                ' numeric, which shows as "0.0 ".
                MstrHaronFormat = (Val(PstrData) / 10).ToString("0.0") & Space(1)
            End If

        Catch ex As Exception
            ' Any exception is reported, and the cell is left empty instead of aborting the grid
            ' fill.
            GsbError(ex.ToString)
            MstrHaronFormat = ""

        End Try
    End Function
End Class
