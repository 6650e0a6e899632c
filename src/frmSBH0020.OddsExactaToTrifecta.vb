' Fills three odds tables for one race: the two-horse table and the two three-horse tables. For
' each table it reads one record from the database, using a key built from the form's race fields
' MYear, MMonthDay, MJyoCD, MKaiji, MNichiji and MRaceNum. Each record is parsed into its
' structure, and every entry with non-blank odds becomes a row of display text plus hidden sort
' keys, so cancelled, no-vote and demoted entries sort after ordinary odds. The three DataTables
' are form fields bound to the grids and reused across calls. A retryable read failure returns
' False at once and skips the later tables; otherwise the method switches panels (unless in
' background mode), sets the refresh button, applies the sorts and returns True. The Finally block
' disposes all three database objects on every exit.
Option Strict Off
Option Explicit On

Imports UmaJVData.JVData_IndexInf
Imports UmaJVData.JVData_DataInf
Imports UmaJVData.JVData_CodeInf
Imports UmaJVData.JVLink_Stluct
Imports AMSBase.Cmn

Partial Public Class frmSBH0020
    Inherits frmUmaBase

    ''' *********************************************************************************
    '''  プロシージャ名 : オッズ設定処理２
    '''  処理内容     　: 縦のオッズデータを画面表示用の形に変換して設定する
    '''                   
    '''  戻り値       　: 正常時=True   , 失敗・中断=False
    ''' *********************************************************************************
    Private Function fnSetOdds2( _
            Optional ByVal VBackGroundMode As Boolean = False _
    ) As Boolean

        ' Holds the result of each of the three selects in turn; 0 means a record was read, and
        ' any other value goes to GfnSetRetryFlag.
        Dim iRet As Integer

        ''' 馬単オッズ取得用
        Dim OddsUmatan As New JV_O4_ODDS_UMATAN
        ' Key structure for the two-horse read; its stcIndexInfo is what GfnDataSelect searches
        ' with.
        Dim OddsUmatanIndex As New JV_O4_ODDS_UMATAN_INDEX_0
        ' Receives the raw record text from GfnDataSelect, which OddsUmatan.SetData then parses.
        Dim strWRECbuf As String = ""
        ''' 初期化
        Dim db_Jvn As AMSDatabase.AMSDatabase = New AMSDatabase.AMSDatabase(clsJvnDb)

        ''' 3連複オッズ取得用
        Dim Odds3Renfuku As New JV_O5_ODDS_SANREN
        ' Key structure for the three-horse unordered read, built exactly like the two-horse key.
        Dim Odds3RenfukuIndex As New JV_O5_ODDS_SANREN_INDEX_0
        ' Raw record buffer for the three-horse unordered read, parsed by Odds3Renfuku.SetData.
        Dim strWRECbuf2 As String = ""
        ''' 初期化
        Dim db_Jvn2 As AMSDatabase.AMSDatabase = New AMSDatabase.AMSDatabase(clsJvnDb)

        ''' 3連単オッズ取得用
        Dim Odds3Rentan As New JV_O6_ODDS_SANRENTAN
        ' Key structure for the three-horse ordered read, built the same way.
        Dim Odds3RentanIndex As New JV_O6_ODDS_SANRENTAN_INDEX_0
        ' Raw record buffer for the ordered three-horse read, parsed by Odds3Rentan.SetData.
        Dim strWRECbuf3 As String = ""
        ''' 初期化
        Dim db_Jvn3 As AMSDatabase.AMSDatabase = New AMSDatabase.AMSDatabase(clsJvnDb)

        ' Index of the next row to fill in the table being built. It is reset to 0 before each
        ' table, which only works because that table was emptied at the start of the method.
        Dim intDtlDataCnt As Integer = 0
        Dim intOddsCnt As Integer = 0
        ' Also reused as the decimal odds value in each normal-odds branch, after the combination
        ' text has already been written.
        Dim Kumiban1 As Decimal
        Dim Kumiban2 As Decimal
        Dim Kumiban3 As Decimal


        ' Popularity sort keys for special entries (cancelled, no-vote, demoted), used in the
        ' two-horse and unordered three-horse tables. They are letters, so in an ascending sort
        ' they follow numeric popularity text, in A, B, C order.
        Dim NinkiSort4 As String = "AAA"
        Dim NinkiSort40 As String = "BBB"
        Dim NinkiSort400 As String = "CCC"

        ' The same three popularity sort keys, one letter longer, used only by the ordered
        ' three-horse table.
        Dim NinkiSort5 As String = "AAAA"
        Dim NinkiSort50 As String = "BBBB"
        Dim NinkiSort500 As String = "CCCC"

        ' Odds sort keys for the same three special cases. They are assigned below as ten letters,
        ' the width that ordinary odds text is padded to.
        Dim NinkiSort As String
        Dim OddsSort As String
        Dim SonotaSort As String

        ''' ソート用ヘッダー設定
        NinkiSort = "AAAAAAAAAA"
        ' Ten characters each, the same width as PadLeft(10) on ordinary odds. A padded value such
        ' as "      12.3" starts with spaces and digits, so it sorts before any of these letter
        ' keys.
        OddsSort = "BBBBBBBBBB"
        SonotaSort = "CCCCCCCCCC"

        ' Every path out of this block, including the early False returns and a rethrown
        ' exception, runs the Finally block that disposes the three database objects.
        Try

            '*************************************************************************
            '* Odds2DataGridViewのカラム追加
            '*************************************************************************
            If MdtOddsUmatan.Columns.Count = 0 Then
                ' Columns are added only on the first call, while the table is still empty. Later
                ' calls keep the schema and only clear the rows.
                MdtOddsUmatan.Columns.Add("UMATAN_NINKI", GetType(String))
                MdtOddsUmatan.Columns.Add("UMATAN_NINKI_SORT", GetType(String))
                ' Added without a type, so the column takes the DataTable default type, String,
                ' like the other columns.
                MdtOddsUmatan.Columns.Add("UMATAN_KUMIBAN")
                MdtOddsUmatan.Columns.Add("UMATAN_ODDS", GetType(String))
                ' Hidden key column: ordinary rows get right-aligned odds text, and special rows
                ' get a letter key that sorts after it.
                MdtOddsUmatan.Columns.Add("UMATAN_ODDS_SORT", GetType(String))
            Else
                ' Clearing is required: the fill loop writes through Rows(intDtlDataCnt) starting
                ' at 0, so old rows left here would be overwritten instead of the new rows.
                MdtOddsUmatan.Rows.Clear()
            End If
            ' Same one-time schema setup for the unordered three-horse table.
            If MdtOdds3Renfuku.Columns.Count = 0 Then
                MdtOdds3Renfuku.Columns.Add("RENFUKU_NINKI", GetType(String))
                MdtOdds3Renfuku.Columns.Add("RENFUKU_NINKI_SORT", GetType(String))
                MdtOdds3Renfuku.Columns.Add("RENFUKU_KUMIBAN")
                MdtOdds3Renfuku.Columns.Add("RENFUKU_ODDS", GetType(String))
                MdtOdds3Renfuku.Columns.Add("RENFUKU_ODDS_SORT", GetType(String))
            Else
                ' Emptied for the same index-alignment reason as the two-horse table.
                MdtOdds3Renfuku.Rows.Clear()
            End If
            ' Same one-time schema setup for the ordered three-horse table.
            If MdtOdds3Rentan.Columns.Count = 0 Then
                MdtOdds3Rentan.Columns.Add("RENTAN_NINKI", GetType(String))
                MdtOdds3Rentan.Columns.Add("RENTAN_NINKI_SORT", GetType(String))
                MdtOdds3Rentan.Columns.Add("RENTAN_KUMIBAN")
                MdtOdds3Rentan.Columns.Add("RENTAN_ODDS", GetType(String))
                MdtOdds3Rentan.Columns.Add("RENTAN_ODDS_SORT", GetType(String))
            Else
                ' Emptied so that row indexes start at 0 again, matching intDtlDataCnt.
                MdtOdds3Rentan.Rows.Clear()
            End If

            '*************************************************************************
            '* 馬単オッズの設定
            '*************************************************************************
            ''' DB検索キー情報作成
            OddsUmatanIndex.Initialize()
            ' Key fields are set before SetIndex, since the key passed to GfnDataSelect is read
            ' from stcIndexInfo after that call.
            OddsUmatanIndex.Year = MYear                                        ' 年
            OddsUmatanIndex.MonthDay = MMonthDay                                ' 月日
            OddsUmatanIndex.JyoCD = MJyoCD                                      ' 競馬場コード
            ' Pads counts to two digits, e.g. "3" becomes "03", so the key has the same width as
            ' the stored records. Values already two digits long are unchanged.
            OddsUmatanIndex.Kaiji = MKaiji.PadLeft(2, "0"c)                     ' 開催回数
            OddsUmatanIndex.Nichiji = MNichiji.PadLeft(2, "0"c)                 ' 開催日目
            OddsUmatanIndex.RaceNum = MRaceNum.PadLeft(2, "0"c)                 ' レースNO
            ' Builds stcIndexInfo from the fields just set; calling it earlier would leave the
            ' search key without them.
            OddsUmatanIndex.SetIndex()

            ''' インデックスでデータ取得
            iRet = GfnDataSelect(db_Jvn, "JV_O4_ODDS_UMATAN", _
                                 0, OddsUmatanIndex.stcIndexInfo, _
                                 AmsDb.AmsDb.COMPPARE.EQUAL_OVER, AmsDb.AmsDb.READMODE.NORMAL, strWRECbuf)
            ' A non-zero return skips parsing and goes to the retry check in the Else branch.
            If iRet = 0 Then
                '''--------------------------------------------------------------
                ''' DB項目の初期化
                OddsUmatan.Initialize()
                '''データがDBに存在する場合、構造体にセットする
                OddsUmatan.SetData(strWRECbuf)             ' オッズデータ
                '*********************************************
                '* 発表時間表示 2014.9.11
                '*********************************************
                If OddsUmatan.head.DataKubun = "1" Then    ' データ区分が「1：売り上げデータ、」のときは発表時間を表示
                    ' When the month is "00" there is no announcement time to show, so the label
                    ' is hidden instead of showing "00/...".
                    If OddsUmatan.HappyoTime.Month <> "00" Then
                        ' Joins the text fields as they are, e.g. month "09", day "11", hour "14",
                        ' minute "05" gives "09/11 14:05時点".
                        lblUmatanTime.Text = OddsUmatan.HappyoTime.Month + _
                                             "/" + OddsUmatan.HappyoTime.Day + _
                                             " " + OddsUmatan.HappyoTime.Hour + _
                                             ":" + OddsUmatan.HappyoTime.Minute + _
                                             "時点"
                        ' Made visible only when the text above was set, so an earlier call's time
                        ' text never shows after a "00" month.
                        lblUmatanTime.Visible = True
                    Else
                        lblUmatanTime.Visible = False
                    End If
                Else
                    ' For any data category other than "1", the label shows the category name from
                    ' GfnGetName_OddsDataKbn instead of a time.
                    lblUmatanTime.Text = GfnGetName_OddsDataKbn(OddsUmatan.head.DataKubun)
                    lblUmatanTime.Visible = True
                End If

                ' Row index restarts at 0 for this table, matching the cleared Rows collection.
                intDtlDataCnt = 0

                ''馬単発売フラグ（"7"：発売あり）
                If OddsUmatan.UmatanFlag = "7" Then

                    ' Walks every slot of the fixed-size entry array. The blank-odds check below,
                    ' not the array length, decides how many rows appear.
                    For i As Integer = 0 To GfnCDec(OddsUmatan.OddsUmatanInfo.Length) - 1
                        ''組番がセットされていない情報を読み込んだ場合の対応
                        If OddsUmatan.OddsUmatanInfo(i).Odds.Trim = "" Then
                            ' Slots with blank odds are unused and produce no row, so the row
                            ' count can be less than the array length.
                            Continue For
                        End If

                        ' Exact string match on the six-character odds field. Any other value,
                        ' including text of a different width, is treated as ordinary odds.
                        Select Case OddsUmatan.OddsUmatanInfo(i).Odds

                            '''***************************************************************
                            ''' 取消馬(6)
                            '''***************************************************************
                            ''' 取消馬（オッズ " 000000" --> 相手が地も北）                                     
                            Case "000000"
                                ' Appends an empty row; since the table was cleared, its index
                                ' equals intDtlDataCnt.
                                MdtOddsUmatan.Rows.Add()
                                ' Special rows keep the raw popularity text, while ordinary rows
                                ' store the converted number.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI") = OddsUmatan.OddsUmatanInfo(i).Ninki
                                ' The "AAA" key puts cancelled entries first among the special
                                ' rows when sorted ascending.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI_SORT") = NinkiSort4
                                ' The integer 0 goes into a String column and is stored as "0".
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS") = 0
                                ' The ten-letter "AAAAAAAAAA" key sorts cancelled entries after
                                ' every padded numeric odds value.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS_SORT") = NinkiSort
                                ' The combination field holds two-character horse numbers;
                                ' converting each drops leading zeros, e.g. "0312" gives 3 and 12.
                                Kumiban1 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(2, 2))
                                ' Each number is padded to width 2, so 3 and 12 become " 3-12" and
                                ' the combinations line up in the grid.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2)
                                ' Advanced only after the row is fully written, so the next
                                ' Rows.Add lines up with the next index.
                                intDtlDataCnt = intDtlDataCnt + 1

                                '''*************************************************************************
                                ''' 降着馬(7) 
                                '''
                                ''' ※2016/9/26ダートオッズのみに降着馬の情報が渡ってくることに注意。
                                '''  表示は芝とダートどちらにも行ってほしいので、DB格納後の処理で動的に設定する
                                '''*************************************************************************
                                ''' 降着馬（オッズ "******") --> 順位なし、組み合わせあり（表示的には高配当）
                            Case "******"
                                ' Demoted entry: the odds text stays as asterisks, and the "CCC"
                                ' and ten-C keys make it sort last among special rows.
                                MdtOddsUmatan.Rows.Add()
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI") = OddsUmatan.OddsUmatanInfo(i).Ninki
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI_SORT") = NinkiSort400
                                ' The raw asterisk text is shown instead of a number.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS") = OddsUmatan.OddsUmatanInfo(i).Odds
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS_SORT") = SonotaSort
                                Kumiban1 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(2, 2))
                                ' Same two-number combination formatting as the other branches.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2)
                                ' Keeps the row index in step with the rows added so far.
                                intDtlDataCnt = intDtlDataCnt + 1


                            '''*************************************************************************
                            '''無投票馬(8)
                            '''*************************************************************************
                            ''' 無投票（オッズ "------") --> 順位なし、組み合わせあり
                            Case "------"
                                ' No-vote entry: the dashes are shown as they are, with "BBB" and
                                ' ten-B keys placing it between cancelled and demoted entries.
                                MdtOddsUmatan.Rows.Add()
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI") = OddsUmatan.OddsUmatanInfo(i).Ninki
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI_SORT") = NinkiSort40
                                ' The dash text is shown as the odds value.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS") = OddsUmatan.OddsUmatanInfo(i).Odds
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS_SORT") = OddsSort
                                Kumiban1 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(2, 2))
                                ' Same combination formatting as the other branches.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                            ' Every odds text not matched above is treated as a number in tenths.
                            Case Else
                                ''' それ以外 --> 通常オッズ
                                MdtOddsUmatan.Rows.Add()
                                ' The converted number is displayed, while the raw text goes to
                                ' the sort column, where letter keys of other rows sort after it.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI") = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Ninki)
                                ' The raw popularity text is the sort key for ordinary rows.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_NINKI_SORT") = OddsUmatan.OddsUmatanInfo(i).Ninki
                                Kumiban1 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Kumi.Substring(2, 2))
                                ' Combination text is built before Kumiban1 is reused for the odds
                                ' value below.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2)
                                ' The stored integer is in tenths: "000123" gives 12.3, and
                                ' "012345" gives 1234.5.
                                Kumiban1 = GfnCDec(OddsUmatan.OddsUmatanInfo(i).Odds) / 10
                                ' Displayed with thousands separators and one decimal place, e.g.
                                ' 1234.5 becomes "1,234.5".
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS") = _
                                                Kumiban1.ToString("#,##0.0")
                                ' The same text right-aligned to ten characters. Shorter values
                                ' get more leading spaces, so "    1,234.5" sorts after "
                                ' 12.3" as text.
                                MdtOddsUmatan.Rows(intDtlDataCnt)("UMATAN_ODDS_SORT") = _
                                                Kumiban1.ToString("#,##0.0").PadLeft(10)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                        End Select

                    Next

                Else
                    '** 発売なし
                    lblUmatanTime.Text = GfnGetName_OddsHatsubaiFlg(OddsUmatan.UmatanFlag)
                    ' When the flag is not "7", no rows are added; the label shows the flag's name
                    ' from GfnGetName_OddsHatsubaiFlg, and the empty grid is hidden below.
                    lblUmatanTime.Visible = True
                End If

                ''データソース割り当て
                dgvTateOddsUmatan.DataSource = MdtOddsUmatan

                ' Zero rows happens when the flag is not "7" or every slot had blank odds.
                If dgvTateOddsUmatan.Rows.Count = 0 Then
                    ' Only the grid is hidden here; lblUmatan keeps whatever visibility it already
                    ' had.
                    dgvTateOddsUmatan.Visible = False
                Else
                    ' Sorts on the displayed popularity column in ascending order; the special
                    ' rows keep raw text there, and their order is set again later by sbDgvSort.
                    dgvTateOddsUmatan.Sort(dgvTateOddsUmatan.Columns("UMATAN_NINKI"), System.ComponentModel.ListSortDirection.Ascending)
                    ' Puts the current cell on the first row after sorting, which needs at least
                    ' one row, guaranteed by the check above.
                    dgvTateOddsUmatan.CurrentCell = dgvTateOddsUmatan(0, 0)
                    dgvTateOddsUmatan.Visible = True
                    ' The caption is shown only when there is data to show.
                    lblUmatan.Visible = True
                End If
            Else
                '''--------------------------------------------------------------
                ''' データなしの場合            
                Call GfnSetRetryFlag(Me, iRet)
                ' A retryable failure stops the whole method at once, so the three-horse tables
                ' are not read. The Finally block still disposes the database objects.
                If RetryFlag = True Then
                    ' False tells the caller the work was cut short rather than finished.
                    Return False
                End If
                '' 全くデータが取れていないとき、項目の非表示
                If dgvTateOddsUmatan.Rows.Count = 0 Then
                    ' The check reads the grid, which may still be bound to the table that was
                    ' cleared at the start of this call.
                    dgvTateOddsUmatan.Visible = False
                    ' The caption is hidden together with the empty grid.
                    lblUmatan.Visible = False
                End If
                ' The time label is always hidden when no record was read.
                lblUmatanTime.Visible = False
            End If

            '*************************************************************************
            '* 3連複オッズの設定
            '*************************************************************************
            ''' DB検索キー情報作成
            Odds3RenfukuIndex.Initialize()
            ' Same key layout as the two-horse read, applied to the unordered three-horse record.
            Odds3RenfukuIndex.Year = MYear                                        ' 年
            Odds3RenfukuIndex.MonthDay = MMonthDay                                ' 月日
            Odds3RenfukuIndex.JyoCD = MJyoCD                                      ' 競馬場コード
            ' Two-digit padding, as for the two-horse key.
            Odds3RenfukuIndex.Kaiji = MKaiji.PadLeft(2, "0"c)                     ' 開催回数
            Odds3RenfukuIndex.Nichiji = MNichiji.PadLeft(2, "0"c)                 ' 開催日目
            Odds3RenfukuIndex.RaceNum = MRaceNum.PadLeft(2, "0"c)                 ' レースNO
            ' Must follow the field assignments, because stcIndexInfo is read just below.
            Odds3RenfukuIndex.SetIndex()

            ''' インデックスでデータ取得
            iRet = GfnDataSelect(db_Jvn2, "JV_O5_ODDS_SANREN", _
                                 0, Odds3RenfukuIndex.stcIndexInfo, _
                                 AmsDb.AmsDb.COMPPARE.EQUAL_OVER, AmsDb.AmsDb.READMODE.NORMAL, strWRECbuf2)
            ' A non-zero result goes to the retry check; zero parses the record.
            If iRet = 0 Then
                '''--------------------------------------------------------------
                ''' DB項目の初期化
                Odds3Renfuku.Initialize()
                '''データがDBに存在する場合、構造体にセットする
                Odds3Renfuku.SetData(strWRECbuf2)             ' オッズデータ
                '*********************************************
                '* 発表時間表示 2014.9.11
                '*********************************************
                If Odds3Renfuku.head.DataKubun = "1" Then    ' データ区分が「1：売り上げデータ、」のときは発表時間を表示
                    ' A "00" month means no time is set, so the label is hidden.
                    If Odds3Renfuku.HappyoTime.Month <> "00" Then
                        ' Same "MM/DD HH:MM時点" text as the two-horse label.
                        lbl3RenFukuTime.Text = Odds3Renfuku.HappyoTime.Month + _
                                             "/" + Odds3Renfuku.HappyoTime.Day + _
                                             " " + Odds3Renfuku.HappyoTime.Hour + _
                                             ":" + Odds3Renfuku.HappyoTime.Minute + _
                                             "時点"
                        ' Shown only when the time text was just set.
                        lbl3RenFukuTime.Visible = True
                    Else
                        ' Hidden so that old time text does not stay on screen.
                        lbl3RenFukuTime.Visible = False
                    End If
                Else
                    ' For categories other than "1", the category name is shown instead of a time.
                    lbl3RenFukuTime.Text = GfnGetName_OddsDataKbn(Odds3Renfuku.head.DataKubun)
                    ' Made visible so the category name appears.
                    lbl3RenFukuTime.Visible = True
                End If

                ' Row index restarts at 0 for this table.
                intDtlDataCnt = 0

                ' Rows are built only when the sales flag is "7"; otherwise the label shows the
                ' flag's name.
                If Odds3Renfuku.SanrenpukuFlag = "7" Then

                    ' Walks the whole fixed array; blank slots are skipped just below.
                    For i As Integer = 0 To GfnCDec(Odds3Renfuku.OddsSanrenInfo.Length) - 1
                        ''組番がセットされていない情報を読み込んだ場合の対応
                        If Odds3Renfuku.OddsSanrenInfo(i).Odds.Trim = "" Then
                            ' Unused slots produce no row.
                            Continue For
                        End If

                        ' Six-character codes, the same as in the two-horse table; only the
                        ' combination width differs.
                        Select Case Odds3Renfuku.OddsSanrenInfo(i).Odds

                            '''***************************************************************
                            ''' 取消馬(6)
                            '''***************************************************************
                            ''' 取消馬（オッズ " 000000" --> 相手が地も北）
                            Case "000000"
                                ' Cancelled entry, with the same keys as in the two-horse table.
                                MdtOdds3Renfuku.Rows.Add()
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI") = Odds3Renfuku.OddsSanrenInfo(i).Ninki
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI_SORT") = NinkiSort4
                                ' Stored as "0" in the String column.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS") = 0
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS_SORT") = NinkiSort
                                ' Three two-character horse numbers, e.g. "010203" gives 1, 2 and
                                ' 3.
                                Kumiban1 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(4, 2))
                                ' Padded parts give " 1- 2- 3", so the two-digit numbers line up.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                                '''*************************************************************************
                                ''' 降着馬(7) 
                                '''
                                ''' ※2016/9/26ダートオッズのみに降着馬の情報が渡ってくることに注意。
                                '''  表示は芝とダートどちらにも行ってほしいので、DB格納後の処理で動的に設定する
                                '''*************************************************************************
                                ''' 降着馬（オッズ "******") --> 順位なし、組み合わせあり（表示的には高配当）
                            Case "******"
                                ' Demoted entry, sorted last among special rows by "CCC" and the
                                ' ten-C key.
                                MdtOdds3Renfuku.Rows.Add()
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI") = Odds3Renfuku.OddsSanrenInfo(i).Ninki
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI_SORT") = NinkiSort400
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS") = Odds3Renfuku.OddsSanrenInfo(i).Odds
                                ' The ten-C key sorts after all padded numeric odds and after the
                                ' A and B keys.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS_SORT") = SonotaSort
                                Kumiban1 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(4, 2))
                                ' Same three-number formatting.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                            '''*************************************************************************
                            '''無投票馬(8)
                            '''*************************************************************************
                            ''' 無投票（オッズ "------") --> 順位なし、組み合わせあり

                            Case "------"
                                ' No-vote entry, keyed with B letters so it falls between
                                ' cancelled and demoted.
                                MdtOdds3Renfuku.Rows.Add()
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI") = Odds3Renfuku.OddsSanrenInfo(i).Ninki
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI_SORT") = NinkiSort40
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS") = Odds3Renfuku.OddsSanrenInfo(i).Odds
                                ' The ten-B odds key.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS_SORT") = OddsSort
                                Kumiban1 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(4, 2))
                                ' Same three-number formatting.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                            ' Ordinary odds in tenths, handled the same way as in the two-horse
                            ' table.
                            Case Else
                                MdtOdds3Renfuku.Rows.Add()
                                ' The number is displayed; the raw text is used as the sort key
                                ' below.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI") = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Ninki)
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_NINKI_SORT") = Odds3Renfuku.OddsSanrenInfo(i).Ninki
                                Kumiban1 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Kumi.Substring(4, 2))
                                ' The combination is written before Kumiban1 is reused for the
                                ' odds.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' "000123" gives 12.3.
                                Kumiban1 = GfnCDec(Odds3Renfuku.OddsSanrenInfo(i).Odds) / 10
                                ' Formatted with separators and one decimal place.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS") = _
                                                Kumiban1.ToString("#,##0.0")
                                ' Right-aligned to ten characters so that text order follows
                                ' numeric order.
                                MdtOdds3Renfuku.Rows(intDtlDataCnt)("RENFUKU_ODDS_SORT") = _
                                                Kumiban1.ToString("#,##0.0").PadLeft(10)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                        End Select
                    Next
                Else
                    '** 発売なし
                    lbl3RenFukuTime.Text = GfnGetName_OddsHatsubaiFlg(Odds3Renfuku.SanrenpukuFlag)
                    ' Shows the sales-flag name when no rows were built.
                    lbl3RenFukuTime.Visible = True
                End If

                ''データソース割り当て
                dgvTateOdds3Renfuku.DataSource = MdtOdds3Renfuku

                ' An empty table hides the grid; the caption keeps its current visibility.
                If dgvTateOdds3Renfuku.Rows.Count = 0 Then
                    dgvTateOdds3Renfuku.Visible = False
                Else
                    ' Ascending sort on popularity, then the first cell is selected; there is at
                    ' least one row here.
                    dgvTateOdds3Renfuku.Sort(dgvTateOdds3Renfuku.Columns("RENFUKU_NINKI"), System.ComponentModel.ListSortDirection.Ascending)
                    dgvTateOdds3Renfuku.CurrentCell = dgvTateOdds3Renfuku(0, 0)
                    dgvTateOdds3Renfuku.Visible = True
                    ' Caption shown only when rows exist.
                    lbl3RenFuku.Visible = True
                End If

            Else
                '''--------------------------------------------------------------
                ''' データなしの場合            
                Call GfnSetRetryFlag(Me, iRet)
                ' A retryable failure returns False before the ordered three-horse read; the
                ' two-horse grid filled above stays as it is.
                If RetryFlag = True Then
                    ' Early exit; the Finally block still runs.
                    Return False
                End If
                '' 全くデータが取れていないとき、項目の非表示
                If dgvTateOdds3Renfuku.Rows.Count = 0 Then
                    ' Hidden only when the grid has no rows.
                    dgvTateOdds3Renfuku.Visible = False
                    lbl3RenFuku.Visible = False
                End If
                ' The time label is always hidden when no record was read.
                lbl3RenFukuTime.Visible = False

            End If

            '*************************************************************************
            '* 3連単オッズの設定
            '*************************************************************************
            ''' DB検索キー情報作成
            Odds3RentanIndex.Initialize()
            ' Same key layout again, for the ordered three-horse record.
            Odds3RentanIndex.Year = MYear                                        ' 年
            Odds3RentanIndex.MonthDay = MMonthDay                                ' 月日
            Odds3RentanIndex.JyoCD = MJyoCD                                      ' 競馬場コード
            ' Two-digit padding as before.
            Odds3RentanIndex.Kaiji = MKaiji.PadLeft(2, "0"c)                     ' 開催回数
            Odds3RentanIndex.Nichiji = MNichiji.PadLeft(2, "0"c)                 ' 開催日目
            Odds3RentanIndex.RaceNum = MRaceNum.PadLeft(2, "0"c)                 ' レースNO
            ' Builds the search key after all fields are set.
            Odds3RentanIndex.SetIndex()

            ''' インデックスでデータ取得
            iRet = GfnDataSelect(db_Jvn3, "JV_O6_ODDS_SANRENTAN", _
                                 0, Odds3RentanIndex.stcIndexInfo, _
                                 AmsDb.AmsDb.COMPPARE.EQUAL_OVER, AmsDb.AmsDb.READMODE.NORMAL, strWRECbuf3)
            ' Zero means a record was read into strWRECbuf3.
            If iRet = 0 Then
                '''--------------------------------------------------------------
                ''' DB項目の初期化
                Odds3Rentan.Initialize()
                '''データがDBに存在する場合、構造体にセットする
                Odds3Rentan.SetData(strWRECbuf3)             ' オッズデータ
                '*********************************************
                '* 発表時間表示 2014.9.11
                '*********************************************
                If Odds3Rentan.head.DataKubun = "1" Then    ' データ区分が「1：売り上げデータ、」のときは発表時間を表示
                    ' A "00" month hides the label.
                    If Odds3Rentan.HappyoTime.Month <> "00" Then
                        ' Same time text format as the other two labels.
                        lbl3RentanTime.Text = Odds3Rentan.HappyoTime.Month + _
                                             "/" + Odds3Rentan.HappyoTime.Day + _
                                             " " + Odds3Rentan.HappyoTime.Hour + _
                                             ":" + Odds3Rentan.HappyoTime.Minute + _
                                             "時点"
                        ' Shown only with fresh text.
                        lbl3RentanTime.Visible = True
                    Else
                        ' Hidden when no time is available.
                        lbl3RentanTime.Visible = False
                    End If
                Else
                    ' Shows the category name for categories other than "1".
                    lbl3RentanTime.Text = GfnGetName_OddsDataKbn(Odds3Rentan.head.DataKubun)
                    ' Made visible so the category name appears.
                    lbl3RentanTime.Visible = True
                End If

                ' Row index restarts at 0 for this table.
                intDtlDataCnt = 0

                ' Rows are built only when the sales flag is "7".
                If Odds3Rentan.SanrentanFlag = "7" Then

                    ' Walks every slot; blank ones are skipped.
                    For i As Integer = 0 To GfnCDec(Odds3Rentan.OddsSanrentanInfo.Length) - 1
                        ''組番がセットされていない情報を読み込んだ場合の対応
                        If Odds3Rentan.OddsSanrentanInfo(i).Odds.Trim = "" Then
                            ' Unused slots produce no row.
                            Continue For
                        End If

                        ' This record's odds codes are seven characters, so the cases below use
                        ' seven-character strings; a six-character code would fall through to Case
                        ' Else.
                        Select Case Odds3Rentan.OddsSanrentanInfo(i).Odds

                            '''***************************************************************
                            ''' 取消馬(6)
                            '''***************************************************************
                            ''' 取消馬（オッズ "0000000" --> 相手が地も北）
                            Case "0000000"
                                ' Cancelled entry, using the four-letter popularity key for this
                                ' table.
                                MdtOdds3Rentan.Rows.Add()
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI") = Odds3Rentan.OddsSanrentanInfo(i).Ninki
                                ' "AAAA" is the first of the four-letter special keys.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI_SORT") = NinkiSort5
                                ' Stored as "0".
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS") = 0
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS_SORT") = NinkiSort
                                ' Three two-character horse numbers, in the same layout as the
                                ' unordered table.
                                Kumiban1 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(4, 2))
                                ' Formatted as " 1- 2- 3" style text.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1


                                '''*************************************************************************
                                ''' 降着馬(7) 
                                '''
                                ''' ※2016/9/26ダートオッズのみに降着馬の情報が渡ってくることに注意。
                                '''  表示は芝とダートどちらにも行ってほしいので、DB格納後の処理で動的に設定する
                                '''*************************************************************************
                                ''' 降着馬（オッズ "*******") --> 順位なし、組み合わせあり（表示的には高配当）
                            Case "*******"
                                ' Demoted entry with "CCCC" and the ten-C key, sorting last.
                                MdtOdds3Rentan.Rows.Add()
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI") = Odds3Rentan.OddsSanrentanInfo(i).Ninki
                                ' The four-letter C key.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI_SORT") = NinkiSort500
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS") = Odds3Rentan.OddsSanrentanInfo(i).Odds
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS_SORT") = SonotaSort
                                Kumiban1 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(4, 2))
                                ' Same three-number formatting.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                            '''*************************************************************************
                            '''無投票馬(8)
                            '''*************************************************************************
                            ''' 無投票（オッズ "-------") --> 順位なし、組み合わせあり
                            Case "-------"
                                ' No-vote entry with the B keys, sorting between cancelled and
                                ' demoted.
                                MdtOdds3Rentan.Rows.Add()
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI") = Odds3Rentan.OddsSanrentanInfo(i).Ninki
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI_SORT") = NinkiSort50
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS") = Odds3Rentan.OddsSanrentanInfo(i).Odds
                                ' The ten-B odds key.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS_SORT") = OddsSort
                                Kumiban1 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(4, 2))
                                ' Same formatting.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                            ' Ordinary odds in tenths.
                            Case Else
                                MdtOdds3Rentan.Rows.Add()
                                ' Numeric popularity for display, raw text as the sort key.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI") = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Ninki)
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_NINKI_SORT") = Odds3Rentan.OddsSanrentanInfo(i).Ninki
                                Kumiban1 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(0, 2))
                                Kumiban2 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(2, 2))
                                Kumiban3 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Kumi.Substring(4, 2))
                                ' The combination is written before Kumiban1 holds the odds.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_KUMIBAN") = _
                                       Kumiban1.ToString.PadLeft(2) + _
                                       "-" + Kumiban2.ToString.PadLeft(2) + _
                                       "-" + Kumiban3.ToString.PadLeft(2)
                                ' Seven-character tenths, e.g. "0012345" gives 1234.5.
                                Kumiban1 = GfnCDec(Odds3Rentan.OddsSanrentanInfo(i).Odds) / 10
                                ' Shown as "1,234.5".
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS") = _
                                                Kumiban1.ToString("#,##0.0")
                                ' Right-aligned to width 10; values whose formatted text is longer
                                ' than ten characters are not padded.
                                MdtOdds3Rentan.Rows(intDtlDataCnt)("RENTAN_ODDS_SORT") = _
                                                Kumiban1.ToString("#,##0.0").PadLeft(10)
                                ' Moves to the next row index.
                                intDtlDataCnt = intDtlDataCnt + 1

                        End Select
                    Next
                Else
                    '** 発売なし
                    lbl3RentanTime.Text = GfnGetName_OddsHatsubaiFlg(Odds3Rentan.SanrentanFlag)
                    ' Shows the sales-flag name when no rows were built.
                    lbl3RentanTime.Visible = True
                End If


                ''データソース割り当て
                dgvTateOdds3rentan.DataSource = MdtOdds3Rentan

                ' An empty table hides the grid.
                If dgvTateOdds3rentan.Rows.Count = 0 Then
                    ' Only the grid is hidden; the caption is left as it is.
                    dgvTateOdds3rentan.Visible = False
                Else
                    ' Sorts by popularity and selects the first cell; rows exist on this branch.
                    dgvTateOdds3rentan.Sort(dgvTateOdds3rentan.Columns("RENTAN_NINKI"), System.ComponentModel.ListSortDirection.Ascending)
                    dgvTateOdds3rentan.CurrentCell = dgvTateOdds3rentan(0, 0)
                    dgvTateOdds3rentan.Visible = True
                    ' Caption shown only with data.
                    lbl3Rentan.Visible = True
                End If

            Else
                '''--------------------------------------------------------------
                ''' データなしの場合            
                Call GfnSetRetryFlag(Me, iRet)
                ' A retryable failure here still returns False, even though the two earlier grids
                ' were already filled.
                If RetryFlag = True Then
                    ' The panel switch and button logic below are skipped.
                    Return False
                End If
                '' 全くデータが取れていないとき、項目の非表示
                If dgvTateOdds3rentan.Rows.Count = 0 Then
                    ' Hidden only when the grid has no rows.
                    dgvTateOdds3rentan.Visible = False
                    lbl3Rentan.Visible = False
                End If
                ' No record, so no time to show.
                lbl3RentanTime.Visible = False
            End If

            'バックグラウンド処理中でなければパネルを切り替える
            If VBackGroundMode = False Then

                'パネル切り替え
                ChangeBottomPanel(pnlTateOdds2)
            End If

            ''レース詳細データをJV_RADに変更 2014.08.21
            intOddsCnt = MMainDtlData.Rows.Count

            '*********************************************
            '* デフォルトのオッズ取得ボタンを消す
            '*********************************************
            ''データ区分別データ有効期間外なら取得ボタンを非表示
            ''かつレース確定（結果登録済み)なら現在日時と比較
            '*********************************************
            If MDataKbn = "A" OrElse MDataKbn = "B" Then
                ' For data categories "A" and "B" the refresh button is always hidden, whatever
                ' the race date.
                btnOddsUpd2.Visible = False
            ElseIf CDate(MMainRaceData.Rows(0)("Year") & "/" & MMainRaceData.Rows(0)("MonthDay").ToString.Insert(2, "/")) < Today.AddDays(-7) Then
                ' Hidden for races older than the seven-day window.
                btnOddsUpd2.Visible = False
            Else
                ' Shown for other categories within seven days of the race.
                btnOddsUpd2.Visible = True
            End If

            ''ｿｰﾄ制御（馬単）
            sbDgvSort(dgvTateOddsUmatan, MdtOddsUmatan, dgvTateOddsUmatan.Columns("UMATAN_NINKI").Index, 1)

            ''ｿｰﾄ制御（三連複）
            sbDgvSort(dgvTateOdds3Renfuku, MdtOdds3Renfuku, dgvTateOdds3Renfuku.Columns("RENFUKU_NINKI").Index, 1)

            ''ｿｰﾄ制御（三連単）
            sbDgvSort(dgvTateOdds3rentan, MdtOdds3Rentan, dgvTateOdds3rentan.Columns("RENTAN_NINKI").Index, 1)
            '''===========================================================================
            ''''' データグリッドビューにフォーカスセット
            '''===========================================================================
            Me.dgvTateOddsUmatan.Select()

            ' Reached only when all three sections finished without a retry exit.
            Return True
        Catch ex As Exception
            ' Logs the full exception text before passing the exception on, so the caller sees an
            ' exception rather than a False return.
            GsbError(ex.ToString())
            ' Rethrown after logging; Finally still disposes the database objects.
            Throw ex
        Finally
            ''----------------------------------------------------------------------------
            '' 終了処理
            db_Jvn.Dispose()
            ' The second and third database objects are disposed as well, since each section
            ' opened its own.
            db_Jvn2.Dispose()
            ' Disposed last; all three are always created, so each Dispose has an object to
            ' release.
            db_Jvn3.Dispose()
        End Try


    End Function


End Class
