' Sorts the form's vertical odds grids, turns prediction-mark codes into symbols, and works out
' yyyyMMdd start dates from the race-entry records of the horses in MMainDtlData. sbDgvSort picks
' sort keys by comparing the passed grid's Name with each odds grid. It re-sorts the table's
' DefaultView, rebinds a sorted copy and keeps the header glyph in step. fnHanroDataCheck reads
' shared form state (row 0 of MMainRaceData, MMainDtlData, MYear, MMonthDay, RetryFlag) and hands
' its results back through ByRef parameters. Each routine logs any exception through GsbError and
' then rethrows it.
Option Explicit On

Imports AmsDb.AmsDb
Imports UmaJVData
Imports UmaJVData.JVLink_Stluct
Imports UmaJVData.JVData_IndexInf

Partial Public Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

#Region "定数定義 "

#End Region

#Region "データグリッドビュー ソート処理(複勝用) "
    ''' <summary>
    ''' データグリッドビュー ソート処理(複勝用)
    ''' </summary>
    ''' <param name="Rdgv"></param>
    ''' <param name="Vdt"></param>
    ''' <param name="VSortCol"></param>
    ''' <param name="VSort"></param>
    ''' <remarks></remarks>
    Private Sub sbDgvSort(ByRef Rdgv As DataGridView, ByVal Vdt As DataTable, ByVal VSortCol As Integer, Optional ByVal VSort As Integer = 0)
        ' The grid and column index choose a primary sort column and an optional secondary one,
        ' and the secondary column gets the same direction. A grid or column with no mapping
        ' leaves VSortCol1 empty. Because DefaultView belongs to Vdt, the sort string set here
        ' stays on that table's default view after the call.
        Dim VdView As DataView = Vdt.DefaultView
        Dim VSortCol1 As String = ""
        Dim VSortCol2 As String = ""
        Dim VSortKbn As String = ""

        Try
            '単勝
            If Rdgv.Name = dgvTateOddsTanFuku.Name Then
                ' Only columns 0, 2, 3, 5 and 7 are mapped for this grid. Every key except UMABAN
                ' itself uses UMABAN as a tie-breaker, so rows with equal values keep horse-number
                ' order.
                Select Case VSortCol
                    Case 0
                        VSortCol1 = "NINKI_SORT"
                        VSortCol2 = "UMABAN"
                    Case 2
                        VSortCol1 = "UMABAN"
                        VSortCol2 = ""
                    Case 3
                        VSortCol1 = "TANSYO_SORT"
                        VSortCol2 = "UMABAN"
                    Case 5
                        VSortCol1 = "FUKUSYO_MIN_SORT"
                        VSortCol2 = "UMABAN"
                    Case 7
                        VSortCol1 = "FUKUSYO_MAX_SORT"
                        VSortCol2 = "UMABAN"
                End Select
            End If
            '枠連
            If Rdgv.Name = dgvTateOddsWakuren.Name Then
                ' The combination grids all follow one pattern. Column 0 uses the NINKI_SORT key,
                ' column 2 uses the combination number alone and column 3 uses the odds key, each
                ' tie-broken by the combination number.
                Select Case VSortCol
                    Case 0
                        VSortCol1 = "WAKUREN_NINKI_SORT"
                        VSortCol2 = "WAKUREN_KUMIBAN"
                    Case 2
                        VSortCol1 = "WAKUREN_KUMIBAN"
                        VSortCol2 = ""
                    Case 3
                        VSortCol1 = "WAKUREN_ODDS_SORT"
                        VSortCol2 = "WAKUREN_KUMIBAN"
                End Select
            End If
            '馬連
            If Rdgv.Name = dgvTateOddsUmaren.Name Then
                Select Case VSortCol
                    Case 0
                        VSortCol1 = "UMAREN_NINKI_SORT"
                        VSortCol2 = "UMAREN_KUMIBAN"
                    Case 2
                        VSortCol1 = "UMAREN_KUMIBAN"
                        VSortCol2 = ""
                    Case 3
                        VSortCol1 = "UMAREN_ODDS_SORT"
                        VSortCol2 = "UMAREN_KUMIBAN"
                End Select
            End If
            'ワイド
            If Rdgv.Name = dgvTateOddsWide.Name Then
                ' The wide grid keeps separate minimum and maximum odds keys, so it is the only
                ' combination grid that also maps column 5.
                Select Case VSortCol
                    Case 0
                        VSortCol1 = "WIDE_NINKI_SORT"
                        VSortCol2 = "WIDE_KUMIBAN"
                    Case 2
                        VSortCol1 = "WIDE_KUMIBAN"
                        VSortCol2 = ""
                    Case 3
                        VSortCol1 = "WIDE_ODDS_MIN_SORT"
                        VSortCol2 = "WIDE_KUMIBAN"
                    Case 5
                        VSortCol1 = "WIDE_ODDS_MAX_SORT"
                        VSortCol2 = "WIDE_KUMIBAN"
                End Select
            End If
            '馬単
            If Rdgv.Name = dgvTateOddsUmatan.Name Then
                Select Case VSortCol
                    Case 0
                        VSortCol1 = "UMATAN_NINKI_SORT"
                        VSortCol2 = "UMATAN_KUMIBAN"
                    Case 2
                        VSortCol1 = "UMATAN_KUMIBAN"
                        VSortCol2 = ""
                    Case 3
                        VSortCol1 = "UMATAN_ODDS_SORT"
                        VSortCol2 = "UMATAN_KUMIBAN"
                End Select
            End If
            '3複
            If Rdgv.Name = dgvTateOdds3Renfuku.Name Then
                Select Case VSortCol
                    Case 0
                        VSortCol1 = "RENFUKU_NINKI_SORT"
                        VSortCol2 = "RENFUKU_KUMIBAN"
                    Case 2
                        VSortCol1 = "RENFUKU_KUMIBAN"
                        VSortCol2 = ""
                    Case 3
                        VSortCol1 = "RENFUKU_ODDS_SORT"
                        VSortCol2 = "RENFUKU_KUMIBAN"
                End Select
            End If
            '3単
            If Rdgv.Name = dgvTateOdds3rentan.Name Then
                Select Case VSortCol
                    Case 0
                        VSortCol1 = "RENTAN_NINKI_SORT"
                        VSortCol2 = "RENTAN_KUMIBAN"
                    Case 2
                        VSortCol1 = "RENTAN_KUMIBAN"
                        VSortCol2 = ""
                    Case 3
                        VSortCol1 = "RENTAN_ODDS_SORT"
                        VSortCol2 = "RENTAN_KUMIBAN"
                End Select
            End If

            '単純ソートする場合
            Select Case VSort
                ' VSort 0 toggles, with the clicked column's current glyph deciding the new
                ' direction. A column showing Ascending becomes Descending, and any other glyph
                ' state, including None on the first click, becomes Ascending.
                Case 0
                    'ダブルクリック時
                    '昇順降順はデータグリッドから判断
                    If Rdgv.Columns(VSortCol).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
                        '降順にする
                        VSortKbn = " DESC"
                        ' Example: the wakuren grid, column 3, with an Ascending glyph gives
                        ' "WAKUREN_ODDS_SORT DESC,WAKUREN_KUMIBAN DESC". Column 2 gives only
                        ' "WAKUREN_KUMIBAN DESC", because the empty secondary key adds nothing.
                        VdView.Sort = VSortCol1 & VSortKbn & IIf(VSortCol2 = "", "", "," & VSortCol2 & VSortKbn)
                        ' ToTable copies the view's rows, in their sorted order, into a new
                        ' DataTable. The grid is therefore bound to a sorted snapshot rather than
                        ' to Vdt, and later changes to Vdt do not appear until the next sort.
                        Rdgv.DataSource = VdView.ToTable

                        'ソートマークを下向きにする
                        Rdgv.Columns(VSortCol).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.Descending

                    Else
                        '昇順にする
                        VSortKbn = " ASC"
                        VdView.Sort = VSortCol1 & VSortKbn & IIf(VSortCol2 = "", "", "," & VSortCol2 & VSortKbn)
                        Rdgv.DataSource = VdView.ToTable

                        'ソートマークを上向きにする
                        Rdgv.Columns(VSortCol).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.Ascending

                    End If

                ' VSort 1 and 2 force ascending or descending whatever the current glyph shows.
                ' Any other VSort value leaves both the grid and the glyph unchanged.
                Case 1
                    '昇順
                    VSortKbn = " ASC"
                    VdView.Sort = VSortCol1 & VSortKbn & IIf(VSortCol2 = "", "", "," & VSortCol2 & VSortKbn)
                    Rdgv.DataSource = VdView.ToTable

                    'ソートマークを上向きにする
                    Rdgv.Columns(VSortCol).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.Ascending

                Case 2
                    '降順
                    VSortKbn = " DESC"
                    VdView.Sort = VSortCol1 & VSortKbn & IIf(VSortCol2 = "", "", "," & VSortCol2 & VSortKbn)
                    Rdgv.DataSource = VdView.ToTable

                    'ソートマークを下向きにする
                    Rdgv.Columns(VSortCol).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.Descending

            End Select

        Catch ex As Exception
            'ログ出力
            GsbError(ex.ToString)
            ' The exception is logged first and then rethrown, so the caller still receives the
            ' failure.
            Throw ex
        End Try

    End Sub
#End Region

#Region "予想印取得(数値を文字に変換) "
    ''' <summary>
    ''' 予想印取得(数値を文字に変換)
    ''' </summary>
    ''' <param name="Vidx">予想印コード</param>
    ''' <returns>返却値(◎、○、▲、△、×)</returns>
    ''' <remarks></remarks>
    Private Function fnCnvYosoMark(ByVal Vidx As Integer) As String
        ' Codes 0 to 4 map to the five marks in order. Any other code, negatives included, returns
        ' the empty string instead of failing.
        Dim strRet As String = ""
        Try
            Select Case Vidx
                Case 0
                    strRet = "◎"
                Case 1
                    strRet = "○"
                Case 2
                    strRet = "▲"
                Case 3
                    strRet = "△"
                Case 4
                    strRet = "×"
            End Select

            Return strRet
        Catch ex As Exception
            'ログ出力
            GsbError(ex.ToString)
            Throw ex
        End Try
    End Function
#End Region

#Region "繁用馬データ存在チェック処理 2012/04/18"
    ''' <summary>
    ''' 繁用馬データ存在チェック処理
    ''' </summary>
    ''' <param name="PstrKettoNum">血統登録番号</param>
    ''' <param name="PstrStartDateKettouNum">開始日付</param>
    ''' <returns>
    ''' True:存在する
    ''' False:存在しない
    ''' </returns>
    ''' <remarks></remarks>
    Private Function fnHanroDataCheck(ByVal PstrKettoNum As String, _
                                      ByRef PstrStartDateKettouNum As String, _
                                      ByRef PstrStartDate As String, _
                                      ByRef PstrEndDate As String, _
                                      ByRef PstrSkipStartDate As String, _
                                      ByRef PstrSkipEndDate As String, _
                                      ByRef PblnExistFlg As Boolean, _
                                      ByRef PblnDelFlg As Boolean) As Boolean

        ' For each horse in MMainDtlData, the function reads that horse's JV_SE_RACE_UMA records
        ' through index 1. It starts at the key built from MYear and MMonthDay and walks forward
        ' until it finds a record whose DataKubun is 7, A or B. The day after that record's race
        ' becomes the candidate date. The earliest candidate goes to PstrStartDate, and for
        ' PstrKettoNum's horse also to PstrStartDateKettouNum. The function returns False only on
        ' the retry path; otherwise it returns True with both flags cleared.
        Dim objUmaJvn As New AMSDatabase.AMSDatabase(clsJvnDb)
        Dim objUmaSym As New AMSDatabase.AMSDatabase(clsJvnDb)
        Dim dtTmp As DateTime
        Dim dtNyusen As DateTime

        Dim intRtn As Integer
        Dim strEndDate As String = ""
        Dim intYear As Integer
        Dim COMPFLG As AmsDb.AmsDb.COMPPARE = AmsDb.AmsDb.COMPPARE.EQUAL
        Dim READFLG As AmsDb.AmsDb.READMODE = AmsDb.AmsDb.READMODE.CURRENT
        Dim IntKey As Integer = 0
        Dim IntCnt As Integer = 1
        Dim strLastRaceDate As String = ""
        Dim strBirthDate As String = ""
        Dim intIdx As Integer = 0

        Dim strKettoNum1 As String = "99999999"
        Dim strKettoNum2 As String = "00000000"
        Dim strKettoNum As String = ""

        Dim strDataSakuseiYMD As String = ""
        Dim strUmaData As String = ""

        Dim VIdxSE As Integer = 0

        '半労データ構造体  
        Dim vI_HC As JVLink_Stluct.JV_HC_HANRO
        Dim vIdx_HC_0 As JVData_IndexInf.JV_HC_HANRO_INDEX_0
        Dim vIdx_HC_1 As JVData_IndexInf.JV_HC_HANRO_INDEX_1

        '馬データ構造体
        Dim VI_SE As New JVLink_Stluct.JV_SE_RACE_UMA
        '馬データインデックス
        Dim vIdx_SE_1 As JVData_IndexInf.JV_SE_RACE_UMA_INDEX_1

        Dim dtHanroStartDate As Date

        Dim strHanroStartDate As String = ""

        Dim strSDate As String

        Dim strEDate As String

        Dim sql As String

        Dim yyyy As String

        Dim mm As String

        Dim dd As String

        Dim ret As Integer

        Try
            '開催年-1年設定
            intYear = Integer.Parse(MMainRaceData.Rows(0).Item("Year").ToString)
            intYear -= 1
            strHanroStartDate = intYear.ToString("0000") & MMainRaceData.Rows(0).Item("MonthDay")

            '半労データ開始年の設定
            '開催年月日-6ヶ月設定
            dtHanroStartDate = DateTime.Parse(MMainRaceData.Rows(0).Item("Year").ToString & "/" & _
                                                     MMainRaceData.Rows(0).Item("MonthDay").ToString.Substring(0, 2) & "/" & _
                                                     MMainRaceData.Rows(0).Item("MonthDay").ToString.Substring(2, 2))
            ' AddMonths keeps the day of month when it exists in the target month and otherwise
            ' clamps it to that month's last day. For example, MonthDay 0418 gives month 10, day
            ' 18 of the previous year, and 0831 gives the last day of February.
            dtHanroStartDate = dtHanroStartDate.AddMonths(-6)
            ' The zero-padded yyyyMMdd form lets these strings be compared later as integers in
            ' date order.
            strHanroStartDate = dtHanroStartDate.Year.ToString("0000") & dtHanroStartDate.Month.ToString("00") & dtHanroStartDate.Day.ToString("00")

            ' With zero rows the loop never runs, strDataSakuseiYMD stays empty, and the Finally
            ' block falls back to strHanroStartDate.
            For intIdx = 0 To (MMainDtlData.Rows.Count - 1)
                '繁用馬データ検索処理
                vIdx_SE_1.Initialize()
                vIdx_SE_1.KettoNum = MMainDtlData.Rows(intIdx).Item("KettoNum").ToString
                vIdx_SE_1.Year = MYear
                vIdx_SE_1.MonthDay = MMonthDay
                vIdx_SE_1.SetIndex()

                ' Each horse restarts with an EQUAL/CURRENT read positioned at its own key, which
                ' switches to NEXT at the bottom of the loop.
                COMPFLG = AmsDb.AmsDb.COMPPARE.EQUAL
                READFLG = AmsDb.AmsDb.READMODE.CURRENT
                IntCnt = 1

                Do While True
                    intRtn = GfnDataSelect(objUmaJvn, "JV_SE_RACE_UMA", 1, vIdx_SE_1.stcIndexInfo, COMPFLG, READFLG, _
                                                  strUmaData, Nothing)
                    ' DB_KEY_NOTHING ends the scan. The six-month fallback is taken only when this
                    ' happens on the first read; running out after NEXT reads keeps whatever
                    ' strDataSakuseiYMD already holds.
                    If intRtn <> 0 Then
                        If intRtn = AmsDb.AmsDb.DB_KEY_NOTHING Then
                            If READFLG = AmsDb.AmsDb.READMODE.CURRENT Then
                                strDataSakuseiYMD = strHanroStartDate
                            End If
                            Exit Do
                        End If

                        ' Other nonzero results are passed to GfnSetRetryFlag, and RetryFlag is
                        ' checked afterwards. On retry the function returns False, but the Finally
                        ' block still runs and fills any empty outputs.
                        Call GfnSetRetryFlag(Me, intRtn)
                        'リトライの場合は処理を終了します。 
                        If RetryFlag Then
                            Return False
                        End If
                    End If

                    VI_SE.Initialize()
                    VI_SE.SetData(strUmaData)

                    ' The index walk can move past this horse's own records. A record with a
                    ' different KettoNum therefore ends the scan without updating the date.
                    If VI_SE.KettoNum.Trim <> MMainDtlData.Rows(intIdx).Item("KettoNum").ToString.Trim Then
                        Exit Do
                    End If

                    If MMainDtlData.Rows(intIdx).Item("KettoNum").ToString.Trim = "0000000000" Then
                        Exit Do
                    End If

                    If {"7", "A", "B"}.Contains(VI_SE.head.DataKubun) Then
                        ' The record's race date plus one day becomes the candidate. AddDays
                        ' carries over month and year boundaries, so MonthDay 1231 becomes 0101 of
                        ' the following year.
                        dtNyusen = DateSerial(Integer.Parse(VI_SE.id.Year), Integer.Parse(VI_SE.id.MonthDay.Substring(0, 2)), Integer.Parse(VI_SE.id.MonthDay.Substring(2, 2)))
                        dtNyusen = dtNyusen.AddDays(1)
                        strDataSakuseiYMD = dtNyusen.Year.ToString("0000") & dtNyusen.Month.ToString("00") & dtNyusen.Day.ToString("00")

                        ' Only the horse named by PstrKettoNum updates PstrStartDateKettouNum, and
                        ' that value keeps the earliest date seen. An existing value is replaced
                        ' only when it is later than or equal to the new one.
                        If PstrKettoNum.Trim = VI_SE.KettoNum.Trim Then
                            If PstrStartDateKettouNum.Trim <> "" Then
                                If Integer.Parse(PstrStartDateKettouNum) >= Integer.Parse(strDataSakuseiYMD) Then
                                    PstrStartDateKettouNum = strDataSakuseiYMD
                                End If
                            Else
                                PstrStartDateKettouNum = strDataSakuseiYMD
                            End If
                        End If

                        Exit Do
                    End If

                    ' A record with any other DataKubun is skipped, and the next record for the
                    ' same key is read.
                    COMPFLG = AmsDb.AmsDb.COMPPARE.EQUAL
                    READFLG = AmsDb.AmsDb.READMODE.NEXT
                Loop
                ' strDataSakuseiYMD is not cleared between horses, so a horse whose scan ends
                ' without setting it contributes the previous horse's date here. Across all
                ' horses, PstrStartDate keeps the smallest value.
                If PstrStartDate.Trim <> "" Then
                    If Integer.Parse(PstrStartDate) >= Integer.Parse(strDataSakuseiYMD) Then
                        PstrStartDate = strDataSakuseiYMD
                    End If
                Else
                    PstrStartDate = strDataSakuseiYMD
                End If
            Next

            If PstrStartDate.Trim = "" Then
                PstrStartDate = strHanroStartDate
            End If
            ' Whenever the function returns True, both flags are set to False.
            PblnExistFlg = False
            PblnDelFlg = False
            Return True

        Catch ex As Exception
            'ログ出力
            GsbError(ex.ToString)
            Throw ex
        Finally
            ' The Finally block runs on the normal return, the retry return and on exceptions
            ' alike. If no date was ever found, it overwrites PstrStartDate with the six-month
            ' fallback, and an empty PstrStartDateKettouNum receives the same fallback.
            If strDataSakuseiYMD.Trim = "" Then
                PstrStartDate = strHanroStartDate
            End If

            If PstrStartDateKettouNum.Trim = "" Then
                PstrStartDateKettouNum = strHanroStartDate
            End If

        End Try
    End Function
#End Region

End Class
