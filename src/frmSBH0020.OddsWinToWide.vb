' Builds the four "horizontal odds" grids for one race: win/place, bracket quinella, quinella and
' wide. fnSetOdds1 fills the shared form tables MdtOddsTanFuku, MdtOddsWakuren, MdtOddsUmaren and
' MdtOddsWide from three records: O1, which holds win, place and bracket odds; O2 for quinella; O3
' for wide. Each record is read with the same race key (MYear, MMonthDay, MJyoCD and the
' zero-padded MKaiji, MNichiji and MRaceNum). Its data replaces the previous rows, and the table
' is then bound and sorted into its dgvTateOdds grid, with a timestamp or status shown in the
' matching label. After all three reads, the method switches the bottom panel unless it runs in
' background mode, sets whether the odds update button is visible, and re-sorts every grid through
' sbDgvSort.
Imports AMSBase

Partial Public Class frmSBH0020
    Inherits frmUmaBase


#Region "   メソッド（Private）"

#Region "   横オッズ1（単勝・複勝）"
    ''' <summary>
    '''     横オッズ1（単勝・複勝）情報を設定する。
    ''' </summary>
    ''' <returns>True:正常、False:異常</returns>
    Private Function fnSetOdds1(Optional ByVal VBackGroundMode As Boolean = False) As Boolean

        ' Each of the three reads uses its own database handle, all built on clsJvnDb. The Finally
        ' block disposes all three, whether the method returns or throws.
        Dim cnRaceDB As AMSDatabase.AMSDatabase       'レースデータベースコントロール
        Dim cnHorseDB As AMSDatabase.AMSDatabase       '馬データベースコントロール
        Dim cnJyoStatsDB As AMSDatabase.AMSDatabase    '条件別成績データベースコントロール

        '■取得データ用    
        Dim udtOddsKey As New UmaJVData.JVLink_Stluct.JV_O1_ODDS_TANFUKUWAKU  '要素数取得用に使用
        ' Holds the key fields for the O1 read. SetIndex must run after the fields are assigned so
        ' that stcIndexInfo reflects them before GfnDataSelect is called.
        Dim udtOddsIdx As New UmaJVData.JVData_IndexInf.JV_O1_ODDS_TANFUKUWAKU_INDEX_0
        Dim udtOddsKey2 As New UmaJVData.JVLink_Stluct.JV_O2_ODDS_UMAREN  '要素数取得用に使用
        Dim udtOddsIdx2 As New UmaJVData.JVData_IndexInf.JV_O2_ODDS_UMAREN_INDEX_0
        Dim udtOddsKey3 As New UmaJVData.JVLink_Stluct.JV_O3_ODDS_WIDE  '要素数取得用に使用
        Dim udtOddsIdx3 As New UmaJVData.JVData_IndexInf.JV_O3_ODDS_WIDE_INDEX_0

        '■データ格納用 
        Dim strOdds As String
        Dim strOdds2 As String
        Dim strOdds3 As String
        ' These Decimal scratch values are reused through the method. In the bracket, quinella and
        ' wide blocks they also briefly hold the two halves of a combination number, so their
        ' names do not match that use.
        Dim dblTanOdds As Decimal
        Dim dblFukuOdds_min As Decimal
        Dim dblFukuOdds_max As Decimal


        ' Status of the last GfnDataSelect call. Only 0 is taken as success; any other value goes
        ' through GfnSetRetryFlag.
        Dim iRtn As Integer

        Dim strOddsData As String = ""
        Dim strOddsData2 As String = ""
        Dim strOddsData3 As String = ""

        Dim iCnt As Integer
        ' iTanCnt is the index of the next row to write. It is reset to 0 before the quinella and
        ' wide blocks and reused there. Rows(iTanCnt) only works because each branch calls
        ' Rows.Add just before writing, or writes into the row added for the win odds.
        Dim iTanCnt As Integer
        Dim iWakurenCnt As Integer
        Dim iMainCnt As Integer

        Dim i As Integer
        Dim w_Ninki As String
        Dim w_Tansyo As String
        Dim w_FukusyoMin As String

        Dim w_Ninki_Sort As String
        Dim w_Tansyo_Sort As String
        Dim w_FukusyoMin_Sort As String
        Dim w_Lose_Sort As String
        Dim w_Cancel_Sort As String
        Dim w_HatBan_Sort As String
        Dim w_HatBan2_Sort As String
        Dim w_HatBan3_Sort As String
        Dim w_HatBan4_Sort As String

        cnRaceDB = New AMSDatabase.AMSDatabase(clsJvnDb)
        cnHorseDB = New AMSDatabase.AMSDatabase(clsJvnDb)
        cnJyoStatsDB = New AMSDatabase.AMSDatabase(clsJvnDb)

        iTanCnt = 0
        iWakurenCnt = 0
        iMainCnt = 0

        ' Placeholders written into the NINKI_SORT columns when the odds field holds a code
        ' instead of a number. The mapping is "0000" to "AA", "----" to "BB" and "****" to "CC".
        ' Bracket rows use the same strings.
        w_Ninki_Sort = "AA"
        w_Lose_Sort = "BB"
        w_HatBan4_Sort = "CC"

        ' The three-character placeholders play the same role for quinella and wide popularity.
        ' Those blocks map all zeros to "AAA", the dash code to "BBB" and the asterisk code to
        ' "CCC".
        w_Tansyo_Sort = "AAA"
        w_Cancel_Sort = "BBB"
        w_HatBan3_Sort = "CCC"

        w_FukusyoMin_Sort = "AAAA"
        w_HatBan_Sort = "BBBB"
        w_HatBan2_Sort = "CCCC"

        ' Ten-character placeholders for the odds sort columns, the same width as a numeric odds
        ' string padded to 10. The mapping is all zeros to "AAAAAAAAAA", dashes to "BBBBBBBBBB"
        ' and asterisks to "CCCCCCCCCC".
        w_Ninki = "AAAAAAAAAA"
        w_Tansyo = "BBBBBBBBBB"
        w_FukusyoMin = "CCCCCCCCCC"

        Try
            ' Columns are created only on the first call, when the table has none. Later calls
            ' keep the schema and only clear the rows, so any grid already bound to the table
            ' keeps valid column names.
            If MdtOddsTanFuku.Columns.Count = 0 Then
                MdtOddsTanFuku.Columns.Add("NINKI", GetType(String))
                MdtOddsTanFuku.Columns.Add("NINKI_SORT", GetType(String))
                MdtOddsTanFuku.Columns.Add("UMABAN", GetType(Integer))
                MdtOddsTanFuku.Columns.Add("TANSYO", GetType(String))
                MdtOddsTanFuku.Columns.Add("TANSYO_SORT", GetType(String))
                MdtOddsTanFuku.Columns.Add("FUKUSYO_MIN", GetType(String))
                MdtOddsTanFuku.Columns.Add("FUKUSYO_MIN_SORT", GetType(String))
                MdtOddsTanFuku.Columns.Add("FUKUSYO_MAX", GetType(String))
                MdtOddsTanFuku.Columns.Add("FUKUSYO_MAX_SORT", GetType(String))
            Else
                MdtOddsTanFuku.Rows.Clear()
            End If

            If MdtOddsWakuren.Columns.Count = 0 Then
                MdtOddsWakuren.Columns.Add("WAKUREN_NINKI", GetType(String))
                MdtOddsWakuren.Columns.Add("WAKUREN_NINKI_SORT", GetType(String))
                ' A column added with only a name is a String column, so the combination text such
                ' as "1-2" is stored as typed.
                MdtOddsWakuren.Columns.Add("WAKUREN_KUMIBAN")
                MdtOddsWakuren.Columns.Add("WAKUREN_ODDS", GetType(String))
                MdtOddsWakuren.Columns.Add("WAKUREN_ODDS_SORT", GetType(String))
            Else
                MdtOddsWakuren.Rows.Clear()
            End If

            If MdtOddsUmaren.Columns.Count = 0 Then
                MdtOddsUmaren.Columns.Add("UMAREN_NINKI", GetType(String))
                MdtOddsUmaren.Columns.Add("UMAREN_NINKI_SORT", GetType(String))
                MdtOddsUmaren.Columns.Add("UMAREN_KUMIBAN")
                MdtOddsUmaren.Columns.Add("UMAREN_ODDS", GetType(String))
                MdtOddsUmaren.Columns.Add("UMAREN_ODDS_SORT", GetType(String))
            Else
                MdtOddsUmaren.Rows.Clear()
            End If

            If MdtOddsWide.Columns.Count = 0 Then
                MdtOddsWide.Columns.Add("WIDE_NINKI", GetType(String))
                MdtOddsWide.Columns.Add("WIDE_NINKI_SORT", GetType(String))
                MdtOddsWide.Columns.Add("WIDE_KUMIBAN")
                MdtOddsWide.Columns.Add("WIDE_ODDS_MIN", GetType(String))
                MdtOddsWide.Columns.Add("WIDE_ODDS_MIN_SORT", GetType(String))
                MdtOddsWide.Columns.Add("WIDE_ODDS_MAX", GetType(String))
                MdtOddsWide.Columns.Add("WIDE_ODDS_MAX_SORT", GetType(String))
            Else
                MdtOddsWide.Rows.Clear()
            End If


            ' 単複枠取得
            Call udtOddsIdx.Initialize()

            udtOddsIdx.Year = MYear
            udtOddsIdx.MonthDay = MMonthDay
            udtOddsIdx.JyoCD = MJyoCD
            ' Kaiji, Nichiji and RaceNum are left-padded with "0" to two characters, so a race
            ' number of "5" becomes "05" in the index key.
            udtOddsIdx.Kaiji = MKaiji.PadLeft(2, "0")
            udtOddsIdx.Nichiji = MNichiji.PadLeft(2, "0")
            udtOddsIdx.RaceNum = MRaceNum.PadLeft(2, "0")
            Call udtOddsIdx.SetIndex()

            ' Reads the single O1 record that exactly matches the race key into strOddsData. On a
            ' non-zero return the record text is not parsed, and the else branch at the end of
            ' this block runs instead.
            iRtn = mdlUmaCmn.GfnDataSelect(cnRaceDB,
                                           "JV_O1_ODDS_TANFUKUWAKU",
                                           0,
                                           udtOddsIdx.stcIndexInfo,
                                           AmsDb.AmsDb.COMPPARE.cpMatch,
                                           AmsDb.AmsDb.READMODE.rmLock,
                                           strOddsData, Nothing)

            If iRtn = 0 Then
                Call udtOddsKey.Initialize()
                ' Splits the raw record text into the struct's fields. The head, HappyoTime, flags
                ' and odds arrays used below are all read from it.
                Call udtOddsKey.SetData(strOddsData)

                iTanCnt = 0

                ' Data kind "1" shows the announcement time. Any other kind shows the name that
                ' GfnGetName_OddsDataKbn returns for that code.
                If udtOddsKey.head.DataKubun = "1" Then
                    ' A month of "00" means no announcement time was set, so the time labels are
                    ' hidden instead of showing "00/..".
                    If udtOddsKey.HappyoTime.Month <> "00" Then
                        ' Builds text such as "04/15 13:05時点" from the two-digit month, day, hour
                        ' and minute fields. The bracket label gets the same text because both
                        ' come from the same O1 record.
                        lblTanTime.Text = udtOddsKey.HappyoTime.Month & "/" & _
                                          udtOddsKey.HappyoTime.Day & " " & _
                                          udtOddsKey.HappyoTime.Hour & ":" & _
                                          udtOddsKey.HappyoTime.Minute & _
                                          "時点"
                        lblWakurenTime.Text = lblTanTime.Text
                        lblTanTime.Visible = True
                        lblWakurenTime.Visible = True
                    Else
                        lblTanTime.Visible = False
                        lblWakurenTime.Visible = False
                    End If
                Else
                    lblTanTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsDataKbn(udtOddsKey.head.DataKubun)
                    lblTanTime.Visible = True
                    lblWakurenTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsDataKbn(udtOddsKey.head.DataKubun)
                    lblWakurenTime.Visible = True
                End If


                '単勝・複勝情報を設定する。
                For iCnt = 0 To Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo.Length) - 1

                    ' The loop runs over the bracket array's length, and win and place slots are
                    ' handled only while iCnt is within the win array. A slot whose win odds are
                    ' blank produces no win/place row and does not move iTanCnt.
                    If iCnt < udtOddsKey.OddsTansyoInfo.Length AndAlso udtOddsKey.OddsTansyoInfo(iCnt).Odds.Trim <> "" Then
                        ' Only sale flag "7" produces win rows. Any other flag replaces the time
                        ' label with the name that GfnGetName_OddsHatsubaiFlg returns, and this is
                        ' repeated for every non-blank slot.
                        If udtOddsKey.TansyoFlag = "7" Then
                            strOdds = udtOddsKey.OddsTansyoInfo(iCnt).Odds
                            Select Case strOdds
                                ' An all-zero odds field writes 0 as the odds. The popularity
                                ' column keeps the raw Ninki text, and both sort columns get the
                                ' "A" placeholders.
                                Case "0000"
                                    MdtOddsTanFuku.Rows.Add()
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI") = udtOddsKey.OddsTansyoInfo(iCnt).Ninki
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI_SORT") = w_Ninki_Sort
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("UMABAN") = Cmn.GfnCDec(udtOddsKey.OddsTansyoInfo(iCnt).Umaban).ToString
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO") = 0
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO_SORT") = w_Ninki

                                ' An asterisk odds field is copied as is into TANSYO. Its sort
                                ' columns get the "C" placeholders, so these rows stay apart from
                                ' numeric odds when sorted.
                                Case "****"
                                    MdtOddsTanFuku.Rows.Add()
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI") = udtOddsKey.OddsTansyoInfo(iCnt).Ninki
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI_SORT") = w_HatBan4_Sort
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("UMABAN") = Cmn.GfnCDec(udtOddsKey.OddsTansyoInfo(iCnt).Umaban).ToString
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO") = udtOddsKey.OddsTansyoInfo(iCnt).Odds
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO_SORT") = w_FukusyoMin

                                Case "----"
                                    MdtOddsTanFuku.Rows.Add()
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI") = udtOddsKey.OddsTansyoInfo(iCnt).Ninki
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI_SORT") = w_Lose_Sort
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("UMABAN") = Cmn.GfnCDec(udtOddsKey.OddsTansyoInfo(iCnt).Umaban).ToString
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO") = udtOddsKey.OddsTansyoInfo(iCnt).Odds
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO_SORT") = w_Tansyo

                                ' Numeric odds are stored in tenths. "0123" becomes 12.3 and is
                                ' shown as "12.3"; "12345" shows as "1,234.5". NINKI strips the
                                ' value through GfnCDec, while NINKI_SORT keeps the raw padded
                                ' text.
                                Case Else
                                    MdtOddsTanFuku.Rows.Add()
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI") = Cmn.GfnCDec(udtOddsKey.OddsTansyoInfo(iCnt).Ninki).ToString
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("NINKI_SORT") = udtOddsKey.OddsTansyoInfo(iCnt).Ninki
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("UMABAN") = Cmn.GfnCDec(udtOddsKey.OddsTansyoInfo(iCnt).Umaban).ToString
                                    dblTanOdds = Cmn.GfnCDec(udtOddsKey.OddsTansyoInfo(iCnt).Odds) / 10
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO") = dblTanOdds.ToString("#,##0.0")
                                    ' The sort copy is right-aligned to width 10, e.g. "
                                    ' 12.3". Its length then matches the placeholders, and "9.5"
                                    ' lines up against "12.3" by column position instead of by
                                    ' first digit.
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("TANSYO_SORT") = dblTanOdds.ToString("#,##0.0").PadLeft(10)

                            End Select
                        Else
                            lblTanTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsHatsubaiFlg(udtOddsKey.TansyoFlag)
                            lblTanTime.Visible = True
                        End If

                        ' Place odds go into the same row as the win odds for this slot
                        ' (Rows(iTanCnt)). The row index moves forward only here, after both
                        ' halves are written.
                        If udtOddsKey.FukusyoFlag = "7" Then
                            ' Only the low place odds decide which case applies. For the "****"
                            ' and "----" codes the high value is copied unchanged next to the low
                            ' one.
                            strOdds = udtOddsKey.OddsFukusyoInfo(iCnt).OddsLow
                            Select Case strOdds
                                Case "0000"
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN") = 0
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN_SORT") = w_Ninki
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX") = 0
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX_SORT") = w_Ninki
                                    iTanCnt = iTanCnt + 1

                                Case "****"
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN") = udtOddsKey.OddsFukusyoInfo(iCnt).OddsLow
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN_SORT") = w_FukusyoMin
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX") = udtOddsKey.OddsFukusyoInfo(iCnt).OddsHigh
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX_SORT") = w_FukusyoMin
                                    iTanCnt = iTanCnt + 1

                                Case "----"
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN") = udtOddsKey.OddsFukusyoInfo(iCnt).OddsLow
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN_SORT") = w_Tansyo
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX") = udtOddsKey.OddsFukusyoInfo(iCnt).OddsHigh
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX_SORT") = w_Tansyo
                                    iTanCnt = iTanCnt + 1

                                Case Else
                                    ' Low and high place odds are also in tenths. With "0015" and
                                    ' "0032" the row shows 1.5 to 3.2, with sort copies padded to
                                    ' 10.
                                    dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey.OddsFukusyoInfo(iCnt).OddsLow) / 10
                                    dblFukuOdds_max = Cmn.GfnCDec(udtOddsKey.OddsFukusyoInfo(iCnt).OddsHigh) / 10
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN") = dblFukuOdds_min.ToString("#,##0.0")
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX") = dblFukuOdds_max.ToString("#,##0.0")
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MIN_SORT") = dblFukuOdds_min.ToString("#,##0.0").PadLeft(10)
                                    MdtOddsTanFuku.Rows(iTanCnt).Item("FUKUSYO_MAX_SORT") = dblFukuOdds_max.ToString("#,##0.0").PadLeft(10)

                                    iTanCnt = iTanCnt + 1

                            End Select
                        Else
                            ' The place flag overwrites lblTanTime after the win flag has written
                            ' it, so when both flags are not "7", the place status is the text
                            ' that remains.
                            lblTanTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsHatsubaiFlg(udtOddsKey.FukusyoFlag)
                            lblTanTime.Visible = True
                            ' When win rows are being written but place odds are not, the row
                            ' index still has to move past the win row just added, or the next
                            ' slot would overwrite it.
                            If udtOddsKey.TansyoFlag = "7" Then iTanCnt = iTanCnt + 1
                        End If


                    End If

                    ' The bracket flag is tested on every loop pass, including slots whose win
                    ' odds are blank. Bracket rows use their own counter, iWakurenCnt, because
                    ' bracket slots do not line up with horses.
                    If udtOddsKey.WakurenFlag = "7" Then
                        If udtOddsKey.OddsWakurenInfo(iCnt).Odds.Trim <> "" Then
                            strOdds2 = udtOddsKey.OddsWakurenInfo(iCnt).Odds
                            Select Case strOdds2
                                ' Bracket odds are five characters wide, so the zero and sign
                                ' codes checked here are five characters long.
                                Case "00000"
                                    MdtOddsWakuren.Rows.Add()
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI") = udtOddsKey.OddsWakurenInfo(iCnt).Ninki
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI_SORT") = w_Ninki_Sort
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS") = 0
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS_SORT") = w_Ninki
                                    ' The bracket combination is two single digits. Each is
                                    ' converted separately and joined with a dash, so Kumi "12"
                                    ' becomes "1-2".
                                    dblTanOdds = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(0, 1))
                                    dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(1, 1))
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_KUMIBAN") = dblTanOdds.ToString & "-" & dblFukuOdds_min.ToString
                                    iWakurenCnt = iWakurenCnt + 1

                                Case "*****"
                                    MdtOddsWakuren.Rows.Add()
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI") = udtOddsKey.OddsWakurenInfo(iCnt).Ninki
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI_SORT") = w_HatBan4_Sort
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS") = udtOddsKey.OddsWakurenInfo(iCnt).Odds
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS_SORT") = w_FukusyoMin
                                    dblTanOdds = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(0, 1))
                                    dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(1, 1))
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_KUMIBAN") = dblTanOdds.ToString & "-" & dblFukuOdds_min.ToString
                                    iWakurenCnt = iWakurenCnt + 1


                                Case "-----"
                                    MdtOddsWakuren.Rows.Add()
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI") = udtOddsKey.OddsWakurenInfo(iCnt).Ninki
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI_SORT") = w_Lose_Sort
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS") = udtOddsKey.OddsWakurenInfo(iCnt).Odds
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS_SORT") = w_Tansyo
                                    dblTanOdds = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(0, 1))
                                    dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(1, 1))
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_KUMIBAN") = dblTanOdds.ToString & "-" & dblFukuOdds_min.ToString
                                    iWakurenCnt = iWakurenCnt + 1


                                ' The numeric case writes the combination before the odds because
                                ' dblTanOdds is first used for the first bracket digit and then
                                ' reused for the odds value, e.g. "00185" becomes 18.5.
                                Case Else
                                    MdtOddsWakuren.Rows.Add()
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI") = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Ninki).ToString
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_NINKI_SORT") = udtOddsKey.OddsWakurenInfo(iCnt).Ninki
                                    dblTanOdds = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(0, 1))
                                    dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Kumi.Substring(1, 1))
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_KUMIBAN") = dblTanOdds.ToString & "-" & dblFukuOdds_min.ToString
                                    dblTanOdds = Cmn.GfnCDec(udtOddsKey.OddsWakurenInfo(iCnt).Odds) / 10
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS") = dblTanOdds.ToString("#,##0.0")
                                    MdtOddsWakuren.Rows(iWakurenCnt).Item("WAKUREN_ODDS_SORT") = dblTanOdds.ToString("#,##0.0").PadLeft(10)
                                    iWakurenCnt = iWakurenCnt + 1

                            End Select
                        End If
                    Else
                        ' When the bracket flag is not "7", the status name replaces the shared
                        ' timestamp that was copied into lblWakurenTime before the loop.
                        lblWakurenTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsHatsubaiFlg(udtOddsKey.WakurenFlag)
                        lblWakurenTime.Visible = True
                    End If

                Next

                ' Binding happens after both tables are filled. Each grid then shows whatever rows
                ' were written, possibly none.
                dgvTateOddsTanFuku.DataSource = MdtOddsTanFuku
                dgvTateOddsWakuren.DataSource = MdtOddsWakuren

                ' Sorting and setting CurrentCell to (0, 0) need at least one row, so an empty
                ' grid is only hidden.
                If dgvTateOddsTanFuku.Rows.Count = 0 Then
                    dgvTateOddsTanFuku.Visible = False
                Else
                    ' Sorts by the NINKI column ascending and then puts the current cell on the
                    ' first row, so the grid opens scrolled to the top.
                    dgvTateOddsTanFuku.Sort(dgvTateOddsTanFuku.Columns("NINKI"), System.ComponentModel.ListSortDirection.Ascending)
                    dgvTateOddsTanFuku.CurrentCell = dgvTateOddsTanFuku(0, 0)

                    dgvTateOddsTanFuku.Visible = True
                    lblTanFuku.Visible = True
                End If

                If dgvTateOddsWakuren.Rows.Count = 0 Then
                    dgvTateOddsWakuren.Visible = False
                Else
                    dgvTateOddsWakuren.Sort(dgvTateOddsWakuren.Columns("WAKUREN_NINKI"), System.ComponentModel.ListSortDirection.Ascending)
                    dgvTateOddsWakuren.CurrentCell = dgvTateOddsWakuren(0, 0)

                    dgvTateOddsWakuren.Visible = True
                    lblWakuren.Visible = True
                End If

            Else
                ' GfnSetRetryFlag decides from iRtn whether RetryFlag is set. When it is, the
                ' method stops here with False, and the quinella and wide reads do not run.
                Call GfnSetRetryFlag(Me, iRtn)
                If RetryFlag Then Return False

                ' The tables were cleared at the top, so a grid still bound to its table from an
                ' earlier call now has no rows and is hidden along with its heading label.
                If dgvTateOddsTanFuku.Rows.Count = 0 Then
                    dgvTateOddsTanFuku.Visible = False
                    lblTanFuku.Visible = False
                End If

                If dgvTateOddsWakuren.Rows.Count = 0 Then
                    dgvTateOddsWakuren.Visible = False
                    lblWakuren.Visible = False
                End If

                lblTanTime.Visible = False
                lblWakurenTime.Visible = False

            End If

            '馬連を設定する。
            Call udtOddsIdx2.Initialize()

            ' Same race key as the O1 read, built into the O2 index struct so that its own
            ' stcIndexInfo matches.
            udtOddsIdx2.Year = MYear
            udtOddsIdx2.MonthDay = MMonthDay
            udtOddsIdx2.JyoCD = MJyoCD
            udtOddsIdx2.Kaiji = MKaiji.PadLeft(2, "0")
            udtOddsIdx2.Nichiji = MNichiji.PadLeft(2, "0")
            udtOddsIdx2.RaceNum = MRaceNum.PadLeft(2, "0")
            Call udtOddsIdx2.SetIndex()

            ' The quinella record is read through its own handle, cnHorseDB. Success is again a
            ' return value of 0.
            iRtn = GfnDataSelect(cnHorseDB,
                                   "JV_O2_ODDS_UMAREN",
                                   0,
                                   udtOddsIdx2.stcIndexInfo,
                                   AmsDb.AmsDb.COMPPARE.cpMatch,
                                   AmsDb.AmsDb.READMODE.rmLock,
                                   strOddsData2, Nothing)

            If iRtn = 0 Then
                Call udtOddsKey2.Initialize()
                Call udtOddsKey2.SetData(strOddsData2)

                ' Same time and data-kind rule as for win odds. The label text is overwritten
                ' below if the quinella flag is not "7".
                If udtOddsKey2.head.DataKubun = "1" Then
                    If udtOddsKey2.HappyoTime.Month <> "00" Then
                        lblUmarenTime.Text = udtOddsKey2.HappyoTime.Month & "/" & _
                                                 udtOddsKey2.HappyoTime.Day & " " & _
                                                 udtOddsKey2.HappyoTime.Hour & ":" & _
                                                 udtOddsKey2.HappyoTime.Minute & _
                                                 "時点"
                        lblUmarenTime.Visible = True
                    Else
                        lblUmarenTime.Visible = False
                    End If
                Else
                    lblUmarenTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsDataKbn(udtOddsKey2.head.DataKubun)
                    lblUmarenTime.Visible = True
                End If

                ' The row counter restarts at 0 because quinella rows go into a different table.
                iTanCnt = 0

                ' A flag other than "7" writes no quinella rows at all. Only the status name from
                ' GfnGetName_OddsHatsubaiFlg is shown.
                If Not udtOddsKey2.UmarenFlag = "7" Then
                    lblUmarenTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsHatsubaiFlg(udtOddsKey2.UmarenFlag)
                    lblUmarenTime.Visible = True
                Else
                    For i = 0 To Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo.Length) - 1
                        ' Blank odds mark unused combinations and are skipped, so rows are created
                        ' only for combinations that have odds.
                        If udtOddsKey2.OddsUmarenInfo(i).Odds.Trim = "" Then Continue For
                        strOdds2 = udtOddsKey2.OddsUmarenInfo(i).Odds
                        Select Case strOdds2
                            ' Quinella odds are six characters. All zeros shows 0, and the
                            ' popularity sort gets the three-character "AAA" placeholder.
                            Case "000000"
                                MdtOddsUmaren.Rows.Add()
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI") = udtOddsKey2.OddsUmarenInfo(i).Ninki
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI_SORT") = w_Tansyo_Sort
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS") = 0
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS_SORT") = w_Ninki
                                ' The quinella combination is two two-digit horse numbers, each
                                ' converted and left-padded to width 2. Kumi "0312" becomes "
                                ' 3-12", so single-digit horses line up in the grid.
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(2, 2))
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                            Case "******"
                                MdtOddsUmaren.Rows.Add()
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI") = udtOddsKey2.OddsUmarenInfo(i).Ninki
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI_SORT") = w_HatBan3_Sort
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS") = udtOddsKey2.OddsUmarenInfo(i).Odds
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS_SORT") = w_FukusyoMin
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(2, 2))
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                            Case "------"
                                MdtOddsUmaren.Rows.Add()
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI") = udtOddsKey2.OddsUmarenInfo(i).Ninki
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI_SORT") = w_Cancel_Sort
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS") = udtOddsKey2.OddsUmarenInfo(i).Odds
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS_SORT") = w_Tansyo
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(2, 2))
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                            Case Else
                                MdtOddsUmaren.Rows.Add()
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI") = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Ninki).ToString
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_NINKI_SORT") = udtOddsKey2.OddsUmarenInfo(i).Ninki
                                ' Numeric quinella odds are in tenths, e.g. "001234" gives 123.4,
                                ' shown as "123.4". The sort copy is padded to width 10.
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Odds) / 10
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS") = dblTanOdds.ToString("#,##0.0")
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_ODDS_SORT") = dblTanOdds.ToString("#,##0.0").PadLeft(10)
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey2.OddsUmarenInfo(i).Kumi.Substring(2, 2))
                                MdtOddsUmaren.Rows(iTanCnt).Item("UMAREN_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                        End Select

                    Next
                End If


                dgvTateOddsUmaren.DataSource = MdtOddsUmaren

                If dgvTateOddsUmaren.Rows.Count = 0 Then
                    dgvTateOddsUmaren.Visible = False
                Else
                    ' The grid is sorted by UMAREN_NINKI and its first row made current, only when
                    ' at least one row was written.
                    dgvTateOddsUmaren.Sort(dgvTateOddsUmaren.Columns("UMAREN_NINKI"), System.ComponentModel.ListSortDirection.Ascending)
                    dgvTateOddsUmaren.CurrentCell = dgvTateOddsUmaren(0, 0)
                    dgvTateOddsUmaren.Visible = True
                    lblUmaren.Visible = True
                End If
            Else
                ' A failed read that does not ask for a retry leaves the quinella grid hidden if
                ' it has no rows. The method then goes on to the wide read.
                Call GfnSetRetryFlag(Me, iRtn)
                If RetryFlag Then Return False
                If dgvTateOddsUmaren.Rows.Count = 0 Then
                    dgvTateOddsUmaren.Visible = False
                    lblUmaren.Visible = False
                End If
                lblUmarenTime.Visible = False
            End If

            'ワイドを設定する。
            Call udtOddsIdx3.Initialize()

            udtOddsIdx3.Year = MYear
            udtOddsIdx3.MonthDay = MMonthDay
            udtOddsIdx3.JyoCD = MJyoCD
            udtOddsIdx3.Kaiji = MKaiji.PadLeft(2, "0")
            udtOddsIdx3.Nichiji = MNichiji.PadLeft(2, "0")
            udtOddsIdx3.RaceNum = MRaceNum.PadLeft(2, "0")
            Call udtOddsIdx3.SetIndex()

            ' The wide record is read through its third handle, cnJyoStatsDB, with the same race
            ' key and exact-match lookup.
            iRtn = GfnDataSelect(cnJyoStatsDB,
                                   "JV_O3_ODDS_WIDE",
                                   0,
                                   udtOddsIdx3.stcIndexInfo,
                                   AmsDb.AmsDb.COMPPARE.cpMatch,
                                   AmsDb.AmsDb.READMODE.rmLock,
                                   strOddsData3, Nothing)

            If iRtn = 0 Then
                Call udtOddsKey3.Initialize()
                Call udtOddsKey3.SetData(strOddsData3)

                ' Same time and data-kind labelling as the other records, applied to lblWideTime.
                If udtOddsKey3.head.DataKubun = "1" Then
                    If udtOddsKey3.HappyoTime.Month <> "00" Then
                        lblWideTime.Text = udtOddsKey3.HappyoTime.Month & "/" & _
                                                 udtOddsKey3.HappyoTime.Day & " " & _
                                                 udtOddsKey3.HappyoTime.Hour & ":" & _
                                                 udtOddsKey3.HappyoTime.Minute & _
                                                 "時点"
                        lblWideTime.Visible = True
                    Else
                        lblWideTime.Visible = False
                    End If
                Else
                    lblWideTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsDataKbn(udtOddsKey3.head.DataKubun)
                    lblWideTime.Visible = True
                End If

                ' The counter restarts at 0 for the wide table.
                iTanCnt = 0

                ' A wide flag other than "7" adds no wide rows and shows the status name in place
                ' of the time.
                If Not udtOddsKey3.WideFlag = "7" Then
                    lblWideTime.Text = UmaJVData.JVData_CodeInf.GfnGetName_OddsHatsubaiFlg(udtOddsKey3.WideFlag)
                    lblWideTime.Visible = True
                Else
                    For i = 0 To Cmn.GfnCDec(udtOddsKey3.OddsWideInfo.Length) - 1
                        ' Rows are skipped when the low wide odds are blank. Every case below is
                        ' chosen by the low odds only.
                        If udtOddsKey3.OddsWideInfo(i).OddsLow.Trim = "" Then Continue For
                        strOdds3 = udtOddsKey3.OddsWideInfo(i).OddsLow      '最低オッズ
                        Select Case strOdds3
                            ' All zeros in the low odds writes "0" for both the low and the high
                            ' odds, with the "A" sort placeholders.
                            Case "00000"
                                MdtOddsWide.Rows.Add()
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI") = udtOddsKey3.OddsWideInfo(i).Ninki
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI_SORT") = w_Tansyo_Sort
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN") = "0"
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX") = "0"
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN_SORT") = w_Ninki
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX_SORT") = w_Ninki
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(2, 2))
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                            Case "*****"
                                MdtOddsWide.Rows.Add()
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI") = udtOddsKey3.OddsWideInfo(i).Ninki
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI_SORT") = w_HatBan3_Sort
                                ' The asterisk and dash codes are written as literal
                                ' five-character text in both the low and high columns, not copied
                                ' from OddsHigh.
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN") = "*****"
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX") = "*****"
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN_SORT") = w_FukusyoMin
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX_SORT") = w_FukusyoMin
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(2, 2))
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                            Case "-----"
                                MdtOddsWide.Rows.Add()
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI") = udtOddsKey3.OddsWideInfo(i).Ninki
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI_SORT") = w_Cancel_Sort
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN") = "-----"
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX") = "-----"
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN_SORT") = w_Tansyo
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX_SORT") = w_Tansyo
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(2, 2))
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                            Case Else
                                MdtOddsWide.Rows.Add()
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI") = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Ninki).ToString
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_NINKI_SORT") = udtOddsKey3.OddsWideInfo(i).Ninki
                                ' Low and high wide odds are both in tenths. "00021" and "00045"
                                ' show as 2.1 and 4.5.
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).OddsLow) / 10
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).OddsHigh) / 10
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN") = dblTanOdds.ToString("#,##0.0")
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX") = dblFukuOdds_min.ToString("#,##0.0")
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MIN_SORT") = dblTanOdds.ToString("#,##0.0").PadLeft(10)
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_ODDS_MAX_SORT") = dblFukuOdds_min.ToString("#,##0.0").PadLeft(10)
                                dblTanOdds = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(0, 2))
                                dblFukuOdds_min = Cmn.GfnCDec(udtOddsKey3.OddsWideInfo(i).Kumi.Substring(2, 2))
                                ' Same two-digit combination split as for quinella. dblTanOdds and
                                ' dblFukuOdds_min are reused after the odds have already been
                                ' written.
                                MdtOddsWide.Rows(iTanCnt).Item("WIDE_KUMIBAN") = dblTanOdds.ToString.PadLeft(2) & "-" & dblFukuOdds_min.ToString.PadLeft(2)
                                iTanCnt = iTanCnt + 1

                        End Select

                    Next
                End If

                ' The wide table is bound only after a successful read. On failure the grid keeps
                ' its previous binding.
                dgvTateOddsWide.DataSource = MdtOddsWide

                If dgvTateOddsWide.Rows.Count = 0 Then
                    dgvTateOddsWide.Visible = False
                Else
                    dgvTateOddsWide.Sort(dgvTateOddsWide.Columns("WIDE_NINKI"), System.ComponentModel.ListSortDirection.Ascending)
                    dgvTateOddsWide.CurrentCell = dgvTateOddsWide(0, 0)
                    dgvTateOddsWide.Visible = True
                    lblWide.Visible = True
                End If
            Else
                ' As with the other reads, a set RetryFlag ends the method with False. Otherwise
                ' an empty wide grid and its label are hidden.
                Call GfnSetRetryFlag(Me, iRtn)
                If RetryFlag Then Return False
                If dgvTateOddsWide.Rows.Count = 0 Then
                    dgvTateOddsWide.Visible = False
                    lblWide.Visible = False
                End If
                lblWideTime.Visible = False
            End If

            ' Background mode fills the tables and grids without switching the visible bottom
            ' panel to pnlTateOdds1.
            If VBackGroundMode = False Then
                Call ChangeBottomPanel(pnlTateOdds1)
            End If

            iMainCnt = MMainDtlData.Rows.Count

            ' The update button is hidden when MDataKbn is "A" or "B", or when the race date is
            ' more than seven days before today. The date comes from the first main race row: the
            ' Year, a slash, then MonthDay with a slash inserted after two characters ("0415"
            ' becomes "04/15"). That row must exist, or this line throws.
            If MDataKbn = "A" OrElse MDataKbn = "B" OrElse _
               CDate(MMainRaceData.Rows(0)("Year") & "/" & MMainRaceData.Rows(0)("MonthDay").ToString.Insert(2, "/")) < Today.AddDays(-7) Then
                btnOddsUpd.Visible = False
            Else
                btnOddsUpd.Visible = True
            End If

            ' Every grid is passed to sbDgvSort with its popularity column index and 1. This
            ' includes grids whose read failed or that are hidden, so each keeps a consistent sort
            ' state.
            Call sbDgvSort(dgvTateOddsTanFuku, MdtOddsTanFuku, dgvTateOddsTanFuku.Columns("NINKI").Index, 1)
            Call sbDgvSort(dgvTateOddsWakuren, MdtOddsWakuren, dgvTateOddsWakuren.Columns("WAKUREN_NINKI").Index, 1)
            Call sbDgvSort(dgvTateOddsUmaren, MdtOddsUmaren, dgvTateOddsUmaren.Columns("UMAREN_NINKI").Index, 1)
            Call sbDgvSort(dgvTateOddsWide, MdtOddsWide, dgvTateOddsWide.Columns("WIDE_NINKI").Index, 1)

            ' Moves focus to the win/place grid once all four grids are filled.
            dgvTateOddsTanFuku.Select()

            ' True is returned whenever no exception was thrown and no retry was requested, even
            ' if some reads found no record.
            Return True

        Catch ex As Exception
            ' The full exception text is logged through GsbError and then rethrown, so the caller
            ' still sees the failure. The Finally block runs first and closes the handles.
            Call GsbError(ex.ToString)
            Throw ex

        Finally
            ' Disposal runs on every exit path, including the early Return False after a retry
            ' request.
            Call cnRaceDB.Dispose()
            Call cnHorseDB.Dispose()
            Call cnJyoStatsDB.Dispose()

        End Try

    End Function
#End Region

#End Region

End Class
