' Fills the record panels of frmRCE0010 for one race. fnInit reads the race's detail row and shows
' its prize money and runner counts. It then scans JV_RC_RECORD for a course record and, when the
' race grade is "A" or "F", for a race record, copying each accepted record into one in-memory
' DataTable. A filtered and sorted DataView over that table picks the row each panel shows. Label
' Tags get a pipe-joined race key or a horse, jockey or trainer code, and panels with no row are
' hidden, shrinking the form. The M-prefixed fields key the race read, while JyoCD, Year and
' MonthDay key both record scans, so all of them must hold the target race before fnInit is
' called.
Option Strict Off
Option Explicit On


Imports AMSBase.Cmn
Imports UmaDB
Imports UmaJVData
Imports UmaJVData.JVData_Struct
Imports UmaJVData.JVData_CodeInf
Imports UmaJVData.JVData_KaisaiInf
Imports UmaJVData.JVData_RaceInf
Imports UmaJVData.JVLink_Stluct
Imports UmaJVData.JVData_IndexInf

Partial Public Class frmRCE0010
    Inherits frmUmaBase

    ''' <summary>
    ''' Returns True when every step finishes, and False when a failed read makes GfnSetRetryFlag
    ''' set RetryFlag. Any exception is passed to GsbError and rethrown. The Finally block also runs
    ''' on the early Exit Function paths, so the cursor is always restored and both database objects
    ''' and the table are disposed.
    ''' </summary>
    Public Function fnInit() As Boolean

        Dim blnStart As Boolean             'フラグ
        ' blnG1 becomes True only after the G1 panel has been filled from a row, and it alone
        ' decides whether the G1 labels are hidden at the end.
        Dim blnG1 As Boolean             'フラグ

        Dim strG1Start As String = ""       'G1レコードの特別競走番号
        ' Takes the race's GradeCD. Only "A" or "F" starts the second scan, and it stays "" when
        ' the race read fails, so that scan is then skipped.
        Dim strGradeCD As String = ""
        Dim strCourseGrade As String = ""
        Dim strG1Grade As String = ""
        ' Holds the current race's TrackCD, which each course record must equal to be accepted; it
        ' is also part of the course search key.
        Dim strBaba2 As String = ""
        ' Holds the current race's SyubetuCD, which selects the matching rule in the Select Case
        ' of the course scan.
        Dim strSyubetuCD As String = ""

        Dim suc As Integer

        ' Holds the current race's Kyori; it goes into the course key and is compared with each
        ' record's Kyori.
        Dim strWork As String = ""

        '
        '１．コースレコード抽出
        '

        '検索キー（仮）
        Dim targetYear As String = "9999"
        Dim targetMonth As String = "9999"

        'JV-Linkで使用する構造体の定義
        Dim udtRace As JV_RA_RACE = New JV_RA_RACE      'レース詳細

        'DB関連で使用する構造体の定義
        Dim udtRaceKey As JV_RA_RACE_INDEX_0 = New JV_RA_RACE_INDEX_0


        Dim strUmaInfo As String = ""       'レース詳細データ

        ' ds_Renamed serves only the single race-detail read, and ds2_Renamed serves both record
        ' scans. Both are disposed in the Finally block.
        Dim ds_Renamed As AMSDatabase.AMSDatabase = New AMSDatabase.AMSDatabase(clsJvnDb)

        Dim udtRaceCourse As JV_RC_RECORD = New JV_RC_RECORD      '競走成績コースレコードデータ
        Dim udtRaceCourseKey As JV_RC_RECORD_INDEX_0 = New JV_RC_RECORD_INDEX_0      '競走成績コースレコードデータ
        ' The INDEX_1 key is paired with index number 1 and the INDEX_2 key with index number 2 in
        ' the GfnDataSelect calls below. Each key's stcIndexInfo only makes sense with its own
        ' index number.
        Dim udtRaceG1Key As JV_RC_RECORD_INDEX_1 = New JV_RC_RECORD_INDEX_1  '競走成績レコードデータ
        ' Used for the course scan, built from record kind, venue, distance, track and the date
        ' from Year/MonthDay.
        Dim udtRaceCourseAndG1Key As JV_RC_RECORD_INDEX_2 = New JV_RC_RECORD_INDEX_2
        Dim strRaceCourse As String = ""

        Dim ds2_Renamed As AMSDatabase.AMSDatabase

        'COURSE用データテーブル生成
        Dim dt As DataTable = New DataTable()

        blnStart = False
        blnG1 = False

        ds2_Renamed = New AMSDatabase.AMSDatabase(clsJvnDb)

        ' The wait cursor stays until the Finally block resets it, on every exit path.
        Me.Cursor = Cursors.WaitCursor

        Try

            '------- 検索結果用のフィールド作成 -------
            dt.Columns.Add("DataKubun")
            dt.Columns.Add("MakeDate")
            dt.Columns.Add("RecInfoKubun")
            dt.Columns.Add("Year")
            dt.Columns.Add("MonthDay")
            dt.Columns.Add("JyoCD")
            dt.Columns.Add("Kaiji")
            dt.Columns.Add("Nichiji")
            dt.Columns.Add("RaceNum")
            dt.Columns.Add("TokuNum")
            dt.Columns.Add("Hondai")
            dt.Columns.Add("GradeCD")
            dt.Columns.Add("SyubetuCD")
            dt.Columns.Add("Kyori")
            dt.Columns.Add("TrackCD")
            dt.Columns.Add("RecKubun")
            dt.Columns.Add("RecTime")
            dt.Columns.Add("TenkoCD")
            dt.Columns.Add("SibaBabaCD")
            dt.Columns.Add("DirtBabaCD")
            dt.Columns.Add("KettoNum1")
            dt.Columns.Add("Bamei1")
            dt.Columns.Add("UmaKigoCD1")
            dt.Columns.Add("SexCD1")
            dt.Columns.Add("Futan1")
            dt.Columns.Add("KisyuCode1")
            dt.Columns.Add("KisyuName1")
            dt.Columns.Add("ChokyosiCode1")
            dt.Columns.Add("ChokyosiName1")
            dt.Columns.Add("KettoNum2")
            dt.Columns.Add("Bamei2")
            dt.Columns.Add("UmaKigoCD2")
            dt.Columns.Add("SexCD2")
            dt.Columns.Add("Futan2")
            dt.Columns.Add("KisyuCode2")
            dt.Columns.Add("KisyuName2")
            dt.Columns.Add("ChokyosiCode2")
            dt.Columns.Add("ChokyosiName2")
            dt.Columns.Add("KettoNum3")
            dt.Columns.Add("Bamei3")
            dt.Columns.Add("UmaKigoCD3")
            dt.Columns.Add("SexCD3")
            dt.Columns.Add("Futan3")
            dt.Columns.Add("KisyuCode3")
            dt.Columns.Add("KisyuName3")
            dt.Columns.Add("ChokyosiCode3")
            dt.Columns.Add("ChokyosiName3")
            ' Holds 1 when the record's venue equals the form's JyoCD and 0 otherwise. The G1 sort
            ' uses it as its last tie-breaker.
            dt.Columns.Add("JyoCDIcchiKbn")

            ' Clears the key so that fields not set below do not carry old values into the index.
            udtRaceKey.Initialize()
            '------- 検索キー設定 -------
            udtRaceKey.Year = MYear
            udtRaceKey.MonthDay = MMonthDay
            udtRaceKey.JyoCD = MJyoCD
            ' Pads the number parts to two digits to match the stored key format, e.g. "3" becomes
            ' "03". A value already two long is unchanged.
            udtRaceKey.Kaiji = MKaiji.PadLeft(2, "0"c)
            udtRaceKey.Nichiji = MNichiji.PadLeft(2, "0"c)
            udtRaceKey.RaceNum = MRaceNum.PadLeft(2, "0"c)

            ' Called after all key fields are filled and before stcIndexInfo is passed to
            ' GfnDataSelect.
            udtRaceKey.SetIndex()

            Dim intFileSeq As Integer

            ' Sequence 0 is used for this single exact-key read. The record scans below start at 1
            ' and switch to 3 for the following reads.
            intFileSeq = 0

            'DBから１レコード読込
            suc = GfnDataSelect(ds_Renamed, JVData_Class.NAME_JV_RA_RACE, 0, udtRaceKey.stcIndexInfo, AmsDb.AmsDb.COMPPARE.Equal, intFileSeq, strUmaInfo, Nothing)
            If suc = 0 Then
                udtRace.Initialize()
                ' SetData fills the structure's fields from the row string read above.
                udtRace.SetData(strUmaInfo)

                ' ０ｒ２レコードが未登録の時はこの時点
                lblHonshokin1.Text = (GfnCDec(udtRace.Honsyokin(0)) / 100).ToString("#,##0.#")
                lblHonshokin2.Text = (GfnCDec(udtRace.Honsyokin(1)) / 100).ToString("#,##0.#")
                lblHonshokin3.Text = (GfnCDec(udtRace.Honsyokin(2)) / 100).ToString("#,##0.#")
                lblHonshokin4.Text = (GfnCDec(udtRace.Honsyokin(3)) / 100).ToString("#,##0.#")
                lblHonshokin5.Text = (GfnCDec(udtRace.Honsyokin(4)) / 100).ToString("#,##0.#")
                lblHonshokin6.Text = (GfnCDec(udtRace.Honsyokin(5)) / 100).ToString("#,##0.#")
                lblHonshokin7.Text = (GfnCDec(udtRace.Honsyokin(6)) / 100).ToString("#,##0.#")

                lblFukashokin1.Text = (GfnCDec(udtRace.Fukasyokin(0)) / 100).ToString("#,##0.#")
                lblFukashokin2.Text = (GfnCDec(udtRace.Fukasyokin(1)) / 100).ToString("#,##0.#")
                lblFukashokin3.Text = (GfnCDec(udtRace.Fukasyokin(2)) / 100).ToString("#,##0.#")
                lblFukashokin4.Text = (GfnCDec(udtRace.Fukasyokin(3)) / 100).ToString("#,##0.#")
                lblFukashokin5.Text = (GfnCDec(udtRace.Fukasyokin(4)) / 100).ToString("#,##0.#")

                '０表示なしに
                sbZeroHide()
                ' The "##" format prints nothing for zero, so a count of 0 leaves the label blank.
                ' A count of 16 shows as "16".
                lblTorokuTosu.Text = GfnCDec(udtRace.TorokuTosu).ToString("##")
                lblShussoTosu.Text = GfnCDec(udtRace.SyussoTosu).ToString("##")
                lblNyusenTosu.Text = GfnCDec(udtRace.NyusenTosu).ToString("##")

                ' These four values are all that the record scans take from the race. If the read
                ' fails they stay "", and the scans run with blank distance, track and
                ' special-race number.
                strWork = udtRace.Kyori
                strSyubetuCD = udtRace.JyokenInfo.SyubetuCD
                strBaba2 = udtRace.TrackCD

                strG1Start = udtRace.RaceInfo.TokuNum
                strGradeCD = udtRace.GradeCD

            Else

                'エラーが発生した場合、終了する
                '（実行ファイルの共通処理部で分岐する）
                GfnSetRetryFlag(Me, suc)
                If RetryFlag = True Then
                    'リトライボタン押下、強制終了の場合
                    fnInit = False
                    ' Leaves at once with False. The Finally block still disposes the databases
                    ' and restores the cursor.
                    Exit Function
                End If
            End If

            udtRaceCourseAndG1Key.Initialize()
            udtRaceCourseAndG1Key.RecInfoKubun = 1   'レコード区分=コースレコード
            ' The venue comes from the form's JyoCD, not MJyoCD. The loop below compares records
            ' against the same JyoCD.
            udtRaceCourseAndG1Key.JyoCD = JyoCD   '場コード
            udtRaceCourseAndG1Key.Kyori = strWork '距離
            udtRaceCourseAndG1Key.TrackCD = strBaba2 'トラックコード
            ' Year and MonthDay end the key. Together with the LessEqual comparison, they bound
            ' the scan by that date.
            udtRaceCourseAndG1Key.Year = Year   'データ作成年
            udtRaceCourseAndG1Key.MonthDay = MonthDay  'データ作成月日

            'DB検索用インデックス設定
            udtRaceCourseAndG1Key.SetIndex()

            'DB読込開始＝１件目を読む
            intFileSeq = 1
            ' The loop skips records whose DataKubun is not "1". A DataKubun "1" record that fails
            ' the kind, venue, distance or track test ends the scan. One that fails the date or
            ' type test is skipped. So at most one course row is ever added to dt.
            Do

                'DBから１レコード読込
                suc = GfnDataSelect(ds2_Renamed, JVData_Class.NAME_JV_RC_RECORD, 2, udtRaceCourseAndG1Key.stcIndexInfo, AmsDb.AmsDb.COMPPARE.LessEqual, intFileSeq, strRaceCourse, Nothing)
                If suc = 0 Then
                    udtRaceCourse.Initialize()
                    udtRaceCourse.SetData(strRaceCourse)
                Else
                    'エラーが発生した場合、終了する
                    '（実行ファイルの共通処理部で分岐する）
                    GfnSetRetryFlag(Me, suc)
                    ' Same retry handling as the race read, returning False when RetryFlag is set.
                    If RetryFlag = True Then
                        'リトライボタン押下、強制終了の場合
                        fnInit = False
                        Exit Function
                    End If
                    ' Any other nonzero result ends the scan, keeping whatever rows dt already
                    ' holds.
                    Exit Do
                End If

                '2回目以降、次を読む
                intFileSeq = 3
                'レースコースデータがとれたので、そこで終了
                If udtRaceCourse.head.DataKubun = "1" Then
                    If udtRaceCourse.RecInfoKubun = "1" Then
                        '県競馬で場外も記録対象とするよう変更による影響を修正
                        If JyoCD = udtRaceCourse.id.JyoCD Then
                            If strWork = udtRaceCourse.Kyori Then
                                If strBaba2 = udtRaceCourse.TrackCD Then
                                    '------- 2004/05 追加 -------
                                    '全く同じデータがある場合（２００３年阪神の早生まれコースレコード）
                                    'に古い方が重複で抽出されるため条件を追加
                                    If CStr(udtRaceCourse.id.Year & udtRaceCourse.id.MonthDay) < CStr(Year & MonthDay) Then

                                        '18、19は速いほうをコースレコードにするので登録当時は両方OK
                                        Select Case strSyubetuCD
                                            Case "12", "13", "14"
                                                ' For example, a race of type "13" accepts a record
                                                ' of type "12", while a record of type "18" hits
                                                ' Continue Do.
                                                If {"12", "13", "14"}.Contains(udtRaceCourse.SyubetuCD) Then
                                                    GoTo CheckFuga
                                                End If
                                                Continue Do

                                            Case "18", "19"
                                                If {"18", "19"}.Contains(udtRaceCourse.SyubetuCD) Then
                                                    GoTo CheckFuga
                                                End If
                                                Continue Do
                                            Case Else
                                                ' An equal SyubetuCD leaves the Select and falls
                                                ' straight through to CheckFuga, so the same
                                                ' row-copy code serves all three cases.
                                                If udtRaceCourse.SyubetuCD <> strSyubetuCD Then
                                                    Continue Do
                                                End If
                                        End Select

' Reached by GoTo from the grouped cases and by falling through from Case Else. After the copy,
' control goes on to the Exit Do, so only this one row is added.
CheckFuga:

                                        ' Adds an empty row, and every assignment below writes
                                        ' into it through the index Rows.Count - 1.
                                        dt.Rows.Add()

                                        dt.Rows(dt.Rows.Count - 1)("DataKubun") = udtRaceCourse.head.DataKubun
                                        dt.Rows(dt.Rows.Count - 1)("MakeDate") = udtRaceCourse.head.MakeDate
                                        dt.Rows(dt.Rows.Count - 1)("RecInfoKubun") = udtRaceCourse.RecInfoKubun
                                        dt.Rows(dt.Rows.Count - 1)("Year") = udtRaceCourse.id.Year
                                        dt.Rows(dt.Rows.Count - 1)("MonthDay") = udtRaceCourse.id.MonthDay
                                        dt.Rows(dt.Rows.Count - 1)("JyoCD") = udtRaceCourse.id.JyoCD
                                        dt.Rows(dt.Rows.Count - 1)("Kaiji") = udtRaceCourse.id.Kaiji
                                        dt.Rows(dt.Rows.Count - 1)("Nichiji") = udtRaceCourse.id.Nichiji
                                        dt.Rows(dt.Rows.Count - 1)("RaceNum") = udtRaceCourse.id.RaceNum
                                        dt.Rows(dt.Rows.Count - 1)("TokuNum") = udtRaceCourse.TokuNum
                                        dt.Rows(dt.Rows.Count - 1)("Hondai") = udtRaceCourse.Hondai
                                        dt.Rows(dt.Rows.Count - 1)("GradeCD") = udtRaceCourse.GradeCD
                                        dt.Rows(dt.Rows.Count - 1)("SyubetuCD") = udtRaceCourse.SyubetuCD
                                        dt.Rows(dt.Rows.Count - 1)("Kyori") = udtRaceCourse.Kyori
                                        dt.Rows(dt.Rows.Count - 1)("TrackCD") = udtRaceCourse.TrackCD
                                        dt.Rows(dt.Rows.Count - 1)("RecKubun") = udtRaceCourse.RecKubun
                                        dt.Rows(dt.Rows.Count - 1)("RecTime") = udtRaceCourse.RecTime
                                        dt.Rows(dt.Rows.Count - 1)("TenkoCD") = udtRaceCourse.TenkoBaba.TenkoCD
                                        dt.Rows(dt.Rows.Count - 1)("SibaBabaCD") = udtRaceCourse.TenkoBaba.SibaBabaCD
                                        dt.Rows(dt.Rows.Count - 1)("DirtBabaCD") = udtRaceCourse.TenkoBaba.DirtBabaCD
                                        ' RecUmaInfo entries 0, 1 and 2 map to the columns
                                        ' suffixed 1, 2 and 3, which feed the three horse lines of
                                        ' the panel.
                                        dt.Rows(dt.Rows.Count - 1)("KettoNum1") = udtRaceCourse.RecUmaInfo(0).KettoNum
                                        dt.Rows(dt.Rows.Count - 1)("Bamei1") = udtRaceCourse.RecUmaInfo(0).Bamei
                                        dt.Rows(dt.Rows.Count - 1)("UmaKigoCD1") = udtRaceCourse.RecUmaInfo(0).UmaKigoCD
                                        dt.Rows(dt.Rows.Count - 1)("SexCD1") = udtRaceCourse.RecUmaInfo(0).SexCD
                                        dt.Rows(dt.Rows.Count - 1)("Futan1") = udtRaceCourse.RecUmaInfo(0).Futan
                                        dt.Rows(dt.Rows.Count - 1)("KisyuCode1") = udtRaceCourse.RecUmaInfo(0).KisyuCode
                                        dt.Rows(dt.Rows.Count - 1)("KisyuName1") = udtRaceCourse.RecUmaInfo(0).KisyuName
                                        dt.Rows(dt.Rows.Count - 1)("ChokyosiCode1") = udtRaceCourse.RecUmaInfo(0).ChokyosiCode
                                        dt.Rows(dt.Rows.Count - 1)("ChokyosiName1") = udtRaceCourse.RecUmaInfo(0).ChokyosiName
                                        dt.Rows(dt.Rows.Count - 1)("KettoNum2") = udtRaceCourse.RecUmaInfo(1).KettoNum
                                        dt.Rows(dt.Rows.Count - 1)("Bamei2") = udtRaceCourse.RecUmaInfo(1).Bamei
                                        dt.Rows(dt.Rows.Count - 1)("UmaKigoCD2") = udtRaceCourse.RecUmaInfo(1).UmaKigoCD
                                        dt.Rows(dt.Rows.Count - 1)("SexCD2") = udtRaceCourse.RecUmaInfo(1).SexCD
                                        dt.Rows(dt.Rows.Count - 1)("Futan2") = udtRaceCourse.RecUmaInfo(1).Futan
                                        dt.Rows(dt.Rows.Count - 1)("KisyuCode2") = udtRaceCourse.RecUmaInfo(1).KisyuCode
                                        dt.Rows(dt.Rows.Count - 1)("KisyuName2") = udtRaceCourse.RecUmaInfo(1).KisyuName
                                        dt.Rows(dt.Rows.Count - 1)("ChokyosiCode2") = udtRaceCourse.RecUmaInfo(1).ChokyosiCode
                                        dt.Rows(dt.Rows.Count - 1)("ChokyosiName2") = udtRaceCourse.RecUmaInfo(1).ChokyosiName
                                        dt.Rows(dt.Rows.Count - 1)("KettoNum3") = udtRaceCourse.RecUmaInfo(2).KettoNum
                                        dt.Rows(dt.Rows.Count - 1)("Bamei3") = udtRaceCourse.RecUmaInfo(2).Bamei
                                        dt.Rows(dt.Rows.Count - 1)("UmaKigoCD3") = udtRaceCourse.RecUmaInfo(2).UmaKigoCD
                                        dt.Rows(dt.Rows.Count - 1)("SexCD3") = udtRaceCourse.RecUmaInfo(2).SexCD
                                        dt.Rows(dt.Rows.Count - 1)("Futan3") = udtRaceCourse.RecUmaInfo(2).Futan
                                        dt.Rows(dt.Rows.Count - 1)("KisyuCode3") = udtRaceCourse.RecUmaInfo(2).KisyuCode
                                        dt.Rows(dt.Rows.Count - 1)("KisyuName3") = udtRaceCourse.RecUmaInfo(2).KisyuName
                                        dt.Rows(dt.Rows.Count - 1)("ChokyosiCode3") = udtRaceCourse.RecUmaInfo(2).ChokyosiCode
                                        dt.Rows(dt.Rows.Count - 1)("ChokyosiName3") = udtRaceCourse.RecUmaInfo(2).ChokyosiName
                                        ' In this scan the venue was already tested equal, so this
                                        ' is always 1 here. It varies only for G1 rows.
                                        dt.Rows(dt.Rows.Count - 1)("JyoCDIcchiKbn") = IIf(udtRaceCourse.id.JyoCD = JyoCD, 1, 0)
                                    Else
                                        ' A matching record that is not older than the race date
                                        ' is skipped and the scan reads on.
                                        Continue Do
                                    End If
                                    '----------------------------
                                End If
                            End If
                        End If
                    End If
                    ' Ends the scan once a DataKubun "1" record is either copied or fails the
                    ' kind, venue, distance or track test.
                    Exit Do
                End If
            Loop

            'COURSEデータが取れた場合、表示データとなるレース距離時間でソートする
            Dim dtSort As DataTable
            ' The view holds only the rows of dt. The filter below keeps only the course rows, so
            ' any G1 row added later does not affect this panel.
            Dim dvSort As System.Data.DataView = New System.Data.DataView(dt)

            Try

                ' The filter uses MJyoCD, so a row added by the scan is shown only if its venue
                ' also equals MJyoCD.
                dvSort.RowFilter = "JyoCD = '" & MJyoCD & "' AND RecInfoKubun = '1'"
                ' Text sort, so with fixed-width RecTime values the fastest time comes first, and
                ' SyubetuCD breaks ties.
                dvSort.Sort = "RecTime,SyubetuCD"
                ' ToTable copies the filtered, sorted rows into a new table, which stays usable
                ' after the view is disposed.
                dtSort = dvSort.ToTable()
            Finally
                If Not dvSort Is Nothing Then
                    dvSort.Dispose()
                End If
            End Try

            ' Row 0 of the sorted table drives every course label. With no row, the else branch
            ' hides the whole course panel.
            If dtSort.Rows.Count > 0 Then

                ' RecKubun "2" clears the note. A value outside 1 to 4 leaves lblCourseTimeInfo's
                ' text as it was.
                Select Case dtSort.Rows(0).Item("RecKubun").ToString()
                    Case "1" : lblCourseTimeInfo.Text = "（基準タイム）"
                    Case "2" : lblCourseTimeInfo.Text = ""
                    Case "3" : lblCourseTimeInfo.Text = "（参考タイム）"
                    Case "4" : lblCourseTimeInfo.Text = "（備考タイム）"
                End Select

                'コース表示
                lblCourseTime.Text = dtSort.Rows(0)("RecTime").ToString().Trim
                If lblCourseTime.Text <> "" Then
                    ' Inserting at 3 first and then at 1 keeps the first index valid. For example,
                    ' "1345" becomes "134.5" and then "1:34.5".
                    lblCourseTime.Text = lblCourseTime.Text.Insert(3, ".").Insert(1, ":")
                End If

                ' With Option Strict Off, Insert runs on the row value through late binding. For
                ' example, Year "2003" and MonthDay "0615" give "2003/06/15".
                lblCourseDay.Text = dtSort.Rows(0)("Year") & "/" & dtSort.Rows(0)("MonthDay").Insert(2, "/")
                ' GfnCDec turns the zero-padded codes into numbers before CStr, so Kaiji "03"
                ' shows as "3" and RaceNum "11" as "11".
                lblCourseRaceInfo.Text = CStr(GfnCDec(dtSort.Rows(0)("RaceNum"))) & "R 第" & CStr(GfnCDec(dtSort.Rows(0)("Kaiji"))) & "回 " & JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(CStr(dtSort.Rows(0)("JyoCD"))) & " " & CStr(GfnCDec(dtSort.Rows(0)("Nichiji"))) & "日目"
                lblCourseRaceNm.Text = dtSort.Rows(0)("Hondai")
                ' Builds the race key as Year|MonthDay|JyoCD|Kaiji|Nichiji|RaceNum followed by a
                ' fixed "7". It is copied to the grade, race-info and race-name labels below, so
                ' all four carry the same key.
                lblCourseDay.Tag = dtSort.Rows(0)("Year")
                lblCourseDay.Tag &= "|" & dtSort.Rows(0)("MonthDay")
                lblCourseDay.Tag &= "|" & dtSort.Rows(0)("JyoCD")
                lblCourseDay.Tag &= "|" & dtSort.Rows(0)("Kaiji")
                lblCourseDay.Tag &= "|" & dtSort.Rows(0)("Nichiji")
                lblCourseDay.Tag &= "|" & dtSort.Rows(0)("RaceNum")
                lblCourseDay.Tag &= "|7"

                ' Only these grade codes get a grade text from GfnChkJapanGrade. Any other code
                ' leaves the label blank, while the colour is still set from GradeCD.
                If {"A", "B", "C", "D", "F", "G", "H", "L"}.Contains(dtSort.Rows(0)("GradeCD")) Then
                    strCourseGrade = GfnChkJapanGrade(dtSort.Rows(0)("Year"), dtSort.Rows(0)("TokuNum"), dtSort.Rows(0)("GradeCD"), dtSort.Rows(0)("Hondai"))
                Else
                    strCourseGrade = ""
                End If

                lblCourseGrade.Text = strCourseGrade
                lblCourseGrade.ForeColor = GfnGetGradeColor(dtSort.Rows(0)("GradeCD"), False)
                ' All four race labels share the date label's Tag, so they must be set after the
                ' Tag is fully built above.
                lblCourseGrade.Tag = lblCourseDay.Tag
                lblCourseRaceInfo.Tag = lblCourseDay.Tag
                lblCourseRaceNm.Tag = lblCourseDay.Tag

                ' Each label given a code in its Tag is passed to GsbSetLinkCursor with True.
                GsbSetLinkCursor(lblCourseDay, True)
                GsbSetLinkCursor(lblCourseGrade, True)
                GsbSetLinkCursor(lblCourseRaceInfo, True)
                GsbSetLinkCursor(lblCourseRaceNm, True)

                ' Appends the distance after the track name. GfnCDec drops leading zeros, so Kyori
                ' "1600" shows as "1600m".
                lblCourseTrack.Text = JVData_CodeInf.GfnGetRyaku6Name_Track(CStr(dtSort.Rows(0)("TrackCD")))
                lblCourseTrack.Text = lblCourseTrack.Text & " " & CStr(GfnCDec(dtSort.Rows(0)("Kyori"))) & "m"
                lblCourseTenko.Text = JVData_CodeInf.GfnGetName_Tenko(CStr(dtSort.Rows(0)("TenkoCD")))
                ' When fnChkTrack returns "2" for the record's TrackCD, the going comes from
                ' DirtBabaCD; for any other result it comes from SibaBabaCD.
                lblCourseBaba.Text = JVData_CodeInf.GfnGetName_Baba(IIf(fnChkTrack(CStr(dtSort.Rows(0)("TrackCD"))) = "2", dtSort.Rows(0)("DirtBabaCD"), dtSort.Rows(0)("SibaBabaCD")))
                lblCourseBamei.Text = dtSort.Rows(0)("Bamei1")
                ' The Tag holds KettoNum, while the text shows Bamei; the jockey and trainer
                ' labels below follow the same pattern with their codes.
                lblCourseBamei.Tag = dtSort.Rows(0)("KettoNum1")
                GsbSetLinkCursor(lblCourseBamei, True)
                lblCourseKishumei.Text = dtSort.Rows(0)("KisyuName1")
                lblCourseKishumei.Tag = dtSort.Rows(0)("KisyuCode1")
                GsbSetLinkCursor(lblCourseKishumei, True)
                lblCourseFutan.Text = dtSort.Rows(0)("Futan1")
                If lblCourseFutan.Text.Trim <> "" Then
                    ' Inserts a decimal point after two digits, so "570" becomes "57.0kg". A blank
                    ' weight is left empty.
                    lblCourseFutan.Text = lblCourseFutan.Text.Insert(2, ".") & "kg"
                End If

                lblCourseChokyoshimei.Text = dtSort.Rows(0)("ChokyosiName1")
                lblCourseChokyoshimei.Tag = dtSort.Rows(0)("ChokyosiCode1")
                GsbSetLinkCursor(lblCourseChokyoshimei, True)

                ' A blank second horse name hides all four second-line labels. Otherwise they are
                ' filled the same way as line one.
                If dtSort.Rows(0)("Bamei2").trim = "" Then
                    lblCourseBamei2.Visible = False
                    lblCourseKishumei2.Visible = False
                    lblCourseFutan2.Visible = False
                    lblCourseChokyoshimei2.Visible = False
                Else
                    lblCourseBamei2.Text = dtSort.Rows(0)("Bamei2")
                    lblCourseBamei2.Tag = dtSort.Rows(0)("KettoNum2")
                    GsbSetLinkCursor(lblCourseBamei2, True)
                    lblCourseKishumei2.Text = dtSort.Rows(0)("KisyuName2")
                    lblCourseKishumei2.Tag = dtSort.Rows(0)("KisyuCode2")
                    GsbSetLinkCursor(lblCourseKishumei2, True)
                    lblCourseFutan2.Text = dtSort.Rows(0)("Futan2")
                    If lblCourseFutan2.Text.Trim <> "" Then
                        lblCourseFutan2.Text = lblCourseFutan2.Text.Insert(2, ".") & "kg"
                    End If
                    lblCourseChokyoshimei2.Text = dtSort.Rows(0)("ChokyosiName2")
                    lblCourseChokyoshimei2.Tag = dtSort.Rows(0)("ChokyosiCode2")
                    GsbSetLinkCursor(lblCourseChokyoshimei2, True)
                End If

                ' Same rule for the third line, driven by Bamei3.
                If dtSort.Rows(0)("Bamei3").trim = "" Then
                    lblCourseBamei3.Visible = False
                    lblCourseKishumei3.Visible = False
                    lblCourseFutan3.Visible = False
                    lblCourseChokyoshimei3.Visible = False
                Else
                    lblCourseBamei3.Text = dtSort.Rows(0)("Bamei3")
                    lblCourseBamei3.Tag = dtSort.Rows(0)("KettoNum3")
                    GsbSetLinkCursor(lblCourseBamei3, True)
                    lblCourseKishumei3.Text = dtSort.Rows(0)("KisyuName3")
                    lblCourseKishumei3.Tag = dtSort.Rows(0)("KisyuCode3")
                    GsbSetLinkCursor(lblCourseKishumei3, True)
                    lblCourseFutan3.Text = dtSort.Rows(0)("Futan3")
                    If lblCourseFutan3.Text.Trim <> "" Then
                        lblCourseFutan3.Text = lblCourseFutan3.Text.Insert(2, ".") & "kg"
                    End If
                    lblCourseChokyoshimei3.Text = dtSort.Rows(0)("ChokyosiName3")
                    lblCourseChokyoshimei3.Tag = dtSort.Rows(0)("ChokyosiCode3")
                    GsbSetLinkCursor(lblCourseChokyoshimei3, True)
                End If
            Else
                ' With no course row, every course label is hidden, including lblCrs, whose
                ' Visible value is later read to decide the window height.
                lblHedCUma.Visible = False
                lblHedCKisyu.Visible = False
                lblHedCFutan.Visible = False
                lblHedCCyokyoshi.Visible = False
                lblCrs.Visible = False
                lblCourseTime.Visible = False
                lblCourseDay.Visible = False
                lblCourseGrade.Visible = False
                lblCourseRaceInfo.Visible = False
                lblCourseRaceNm.Visible = False
                lblCourseTrack.Visible = False
                lblCourseTenko.Visible = False
                lblCourseBaba.Visible = False
                lblCourseBamei.Visible = False
                lblCourseKishumei.Visible = False
                lblCourseFutan.Visible = False
                lblCourseChokyoshimei.Visible = False
                lblCourseBamei2.Visible = False
                lblCourseKishumei2.Visible = False
                lblCourseFutan2.Visible = False
                lblCourseChokyoshimei2.Visible = False
                lblCourseBamei3.Visible = False
                lblCourseKishumei3.Visible = False
                lblCourseFutan3.Visible = False
                lblCourseChokyoshimei3.Visible = False
                lblCourseTimeInfo.Visible = False

            End If

            '
            '２．（Ｇ１）タイムレコード
            '
            If {"A", "F"}.Contains(strGradeCD) Then

                ' This scan runs only when the race's grade code is "A" or "F". It is skipped
                ' whenever the race read failed, because strGradeCD is then "".
                udtRaceG1Key.Initialize()
                ' Index 1 is keyed on record kind 2, the race's TokuNum and the Year/MonthDay
                ' date, so only that special race's records are read.
                udtRaceG1Key.RecInfoKubun = 2       'レコード区分=Ｇ１レコード
                udtRaceG1Key.TokuNum = strG1Start       '特別競争番号
                udtRaceG1Key.Year = Year                  'データ作成年
                udtRaceG1Key.MonthDay = MonthDay          'データ作成月日

                'DB検索用インデックス設定
                udtRaceG1Key.SetIndex()
                ' The sequence restarts at 1 because this is a new search with a different key.
                intFileSeq = 1
                ' Same structure as the course loop: non-"1" DataKubun rows are skipped, a kind or
                ' TokuNum mismatch ends the scan, a record not older than the race is skipped, and
                ' at most one row is added.
                Do

                    suc = GfnDataSelect(ds2_Renamed, JVData_Class.NAME_JV_RC_RECORD, 1, udtRaceG1Key.stcIndexInfo, AmsDb.AmsDb.COMPPARE.LessEqual, intFileSeq, strRaceCourse, Nothing)

                    If suc = 0 Then
                        udtRaceCourse.Initialize()
                        udtRaceCourse.SetData(strRaceCourse)
                    Else
                        'エラーが発生した場合、終了する
                        '（実行ファイルの共通処理部で分岐する）
                        GfnSetRetryFlag(Me, suc)
                        If RetryFlag = True Then
                            'リトライボタン押下、強制終了の場合
                            fnInit = False
                            Exit Function
                        End If
                        Exit Do
                    End If

                    ' From the second call onward the next row is read.
                    intFileSeq = 3

                    If udtRaceCourse.head.DataKubun = "1" Then
                        If udtRaceCourse.RecInfoKubun = "2" Then
                            If strG1Start = udtRaceCourse.TokuNum Then
                                ' Same eight-digit text comparison as the course scan, so only
                                ' records older than Year & MonthDay are accepted.
                                If CStr(udtRaceCourse.id.Year & udtRaceCourse.id.MonthDay) < CStr(Year & MonthDay) Then

                                    ' The row joins the course row in the same dt, and the
                                    ' RecInfoKubun '2' filter later separates them.
                                    dt.Rows.Add()

                                    dt.Rows(dt.Rows.Count - 1)("DataKubun") = udtRaceCourse.head.DataKubun
                                    dt.Rows(dt.Rows.Count - 1)("MakeDate") = udtRaceCourse.head.MakeDate
                                    dt.Rows(dt.Rows.Count - 1)("RecInfoKubun") = udtRaceCourse.RecInfoKubun
                                    dt.Rows(dt.Rows.Count - 1)("Year") = udtRaceCourse.id.Year
                                    dt.Rows(dt.Rows.Count - 1)("MonthDay") = udtRaceCourse.id.MonthDay
                                    dt.Rows(dt.Rows.Count - 1)("JyoCD") = udtRaceCourse.id.JyoCD
                                    dt.Rows(dt.Rows.Count - 1)("Kaiji") = udtRaceCourse.id.Kaiji
                                    dt.Rows(dt.Rows.Count - 1)("Nichiji") = udtRaceCourse.id.Nichiji
                                    dt.Rows(dt.Rows.Count - 1)("RaceNum") = udtRaceCourse.id.RaceNum
                                    dt.Rows(dt.Rows.Count - 1)("TokuNum") = udtRaceCourse.TokuNum
                                    dt.Rows(dt.Rows.Count - 1)("Hondai") = udtRaceCourse.Hondai
                                    dt.Rows(dt.Rows.Count - 1)("GradeCD") = udtRaceCourse.GradeCD
                                    dt.Rows(dt.Rows.Count - 1)("SyubetuCD") = udtRaceCourse.SyubetuCD
                                    dt.Rows(dt.Rows.Count - 1)("Kyori") = udtRaceCourse.Kyori
                                    dt.Rows(dt.Rows.Count - 1)("TrackCD") = udtRaceCourse.TrackCD
                                    dt.Rows(dt.Rows.Count - 1)("RecKubun") = udtRaceCourse.RecKubun
                                    dt.Rows(dt.Rows.Count - 1)("RecTime") = udtRaceCourse.RecTime
                                    dt.Rows(dt.Rows.Count - 1)("TenkoCD") = udtRaceCourse.TenkoBaba.TenkoCD
                                    dt.Rows(dt.Rows.Count - 1)("SibaBabaCD") = udtRaceCourse.TenkoBaba.SibaBabaCD
                                    dt.Rows(dt.Rows.Count - 1)("DirtBabaCD") = udtRaceCourse.TenkoBaba.DirtBabaCD
                                    dt.Rows(dt.Rows.Count - 1)("KettoNum1") = udtRaceCourse.RecUmaInfo(0).KettoNum
                                    dt.Rows(dt.Rows.Count - 1)("Bamei1") = udtRaceCourse.RecUmaInfo(0).Bamei
                                    dt.Rows(dt.Rows.Count - 1)("UmaKigoCD1") = udtRaceCourse.RecUmaInfo(0).UmaKigoCD
                                    dt.Rows(dt.Rows.Count - 1)("SexCD1") = udtRaceCourse.RecUmaInfo(0).SexCD
                                    dt.Rows(dt.Rows.Count - 1)("Futan1") = udtRaceCourse.RecUmaInfo(0).Futan
                                    dt.Rows(dt.Rows.Count - 1)("KisyuCode1") = udtRaceCourse.RecUmaInfo(0).KisyuCode
                                    dt.Rows(dt.Rows.Count - 1)("KisyuName1") = udtRaceCourse.RecUmaInfo(0).KisyuName
                                    dt.Rows(dt.Rows.Count - 1)("ChokyosiCode1") = udtRaceCourse.RecUmaInfo(0).ChokyosiCode
                                    dt.Rows(dt.Rows.Count - 1)("ChokyosiName1") = udtRaceCourse.RecUmaInfo(0).ChokyosiName
                                    dt.Rows(dt.Rows.Count - 1)("KettoNum2") = udtRaceCourse.RecUmaInfo(1).KettoNum
                                    dt.Rows(dt.Rows.Count - 1)("Bamei2") = udtRaceCourse.RecUmaInfo(1).Bamei
                                    dt.Rows(dt.Rows.Count - 1)("UmaKigoCD2") = udtRaceCourse.RecUmaInfo(1).UmaKigoCD
                                    dt.Rows(dt.Rows.Count - 1)("SexCD2") = udtRaceCourse.RecUmaInfo(1).SexCD
                                    dt.Rows(dt.Rows.Count - 1)("Futan2") = udtRaceCourse.RecUmaInfo(1).Futan
                                    dt.Rows(dt.Rows.Count - 1)("KisyuCode2") = udtRaceCourse.RecUmaInfo(1).KisyuCode
                                    dt.Rows(dt.Rows.Count - 1)("KisyuName2") = udtRaceCourse.RecUmaInfo(1).KisyuName
                                    dt.Rows(dt.Rows.Count - 1)("ChokyosiCode2") = udtRaceCourse.RecUmaInfo(1).ChokyosiCode
                                    dt.Rows(dt.Rows.Count - 1)("ChokyosiName2") = udtRaceCourse.RecUmaInfo(1).ChokyosiName
                                    dt.Rows(dt.Rows.Count - 1)("KettoNum3") = udtRaceCourse.RecUmaInfo(2).KettoNum
                                    dt.Rows(dt.Rows.Count - 1)("Bamei3") = udtRaceCourse.RecUmaInfo(2).Bamei
                                    dt.Rows(dt.Rows.Count - 1)("UmaKigoCD3") = udtRaceCourse.RecUmaInfo(2).UmaKigoCD
                                    dt.Rows(dt.Rows.Count - 1)("SexCD3") = udtRaceCourse.RecUmaInfo(2).SexCD
                                    dt.Rows(dt.Rows.Count - 1)("Futan3") = udtRaceCourse.RecUmaInfo(2).Futan
                                    dt.Rows(dt.Rows.Count - 1)("KisyuCode3") = udtRaceCourse.RecUmaInfo(2).KisyuCode
                                    dt.Rows(dt.Rows.Count - 1)("KisyuName3") = udtRaceCourse.RecUmaInfo(2).KisyuName
                                    dt.Rows(dt.Rows.Count - 1)("ChokyosiCode3") = udtRaceCourse.RecUmaInfo(2).ChokyosiCode
                                    dt.Rows(dt.Rows.Count - 1)("ChokyosiName3") = udtRaceCourse.RecUmaInfo(2).ChokyosiName
                                    ' In this scan records from other venues are possible, so this
                                    ' can be 0.
                                    dt.Rows(dt.Rows.Count - 1)("JyoCDIcchiKbn") = IIf(udtRaceCourse.id.JyoCD = JyoCD, 1, 0)
                                Else
                                    Continue Do
                                End If
                            End If
                        End If
                        ' Reached after a row is copied or when the kind or TokuNum test fails,
                        ' ending the scan.
                        Exit Do
                    End If
                Loop

                ' With an empty TokuNum no G1 row is shown, and blnG1 stays False so the G1 panel
                ' is hidden below.
                If strG1Start <> "" Then


                    ' A new view replaces the one disposed after the course sort.
                    dvSort = New System.Data.DataView(dt)

                    Try

                        ' Keeps only record-kind 2 rows for this TokuNum.
                        dvSort.RowFilter = "TokuNum = '" & strG1Start & "' AND RecInfoKubun = '2'"
                        ' Fastest time first. On equal times the newest date wins, then a record
                        ' from the form's venue (JyoCDIcchiKbn "1") comes before one from
                        ' elsewhere ("0").
                        dvSort.Sort = "RecTime,Year DESC,MonthDay DESC,JyoCDIcchiKbn DESC"
                        dtSort = dvSort.ToTable()

                    Finally
                        If Not dvSort Is Nothing Then
                            dvSort.Dispose()
                        End If

                    End Try
                    If dtSort.Rows.Count > 0 Then

                        ' Same RecKubun note rule as the course panel, written to lblG1TimeInfo.
                        Select Case dtSort.Rows(0).Item("RecKubun").ToString()
                            Case "1" : lblG1TimeInfo.Text = "（基準タイム）"
                            Case "2" : lblG1TimeInfo.Text = ""
                            Case "3" : lblG1TimeInfo.Text = "（参考タイム）"
                            Case "4" : lblG1TimeInfo.Text = "（備考タイム）"
                        End Select

                        lblG1Time.Text = dtSort.Rows(0)("RecTime").ToString().Trim
                        If lblG1Time.Text <> "" Then
                            ' Same time format as the course panel, e.g. "2001" becomes "2:00.1".
                            lblG1Time.Text = lblG1Time.Text.Insert(3, ".").Insert(1, ":")
                        End If

                        ' Same date format as the course panel, e.g. "2003/06/15".
                        lblG1Day.Text = dtSort.Rows(0)("Year") & "/" & dtSort.Rows(0)("MonthDay").Insert(2, "/")
                        lblG1RaceInfo.Text = CStr(GfnCDec(dtSort.Rows(0)("RaceNum"))) & "R 第" & CStr(GfnCDec(dtSort.Rows(0)("Kaiji"))) & "回 " & JVData_CodeInf.GfnGetWithoutJyoName_Keibajo(CStr(dtSort.Rows(0)("JyoCD"))) & " " & CStr(GfnCDec(dtSort.Rows(0)("Nichiji"))) & "日目"
                        lblG1RaceNm.Text = dtSort.Rows(0)("Hondai")
                        lblG1Day.Tag = dtSort.Rows(0)("Year")
                        lblG1Day.Tag &= "|" & dtSort.Rows(0)("MonthDay")
                        lblG1Day.Tag &= "|" & dtSort.Rows(0)("JyoCD")
                        lblG1Day.Tag &= "|" & dtSort.Rows(0)("Kaiji")
                        lblG1Day.Tag &= "|" & dtSort.Rows(0)("Nichiji")
                        lblG1Day.Tag &= "|" & dtSort.Rows(0)("RaceNum")
                        ' The same fixed "|7" ends the G1 race key.
                        lblG1Day.Tag &= "|7"

                        ' The grade text is built the same way as in the course panel.
                        If {"A", "B", "C", "D", "F", "G", "H", "L"}.Contains(dtSort.Rows(0)("GradeCD")) Then
                            strG1Grade = GfnChkJapanGrade(dtSort.Rows(0)("Year"), dtSort.Rows(0)("TokuNum"), dtSort.Rows(0)("GradeCD"), dtSort.Rows(0)("Hondai"))
                        Else
                            strG1Grade = ""
                        End If

                        'G1、コース、記録共通項目
                        lblG1Grade.Text = strG1Grade
                        lblG1Grade.ForeColor = GfnGetGradeColor(dtSort.Rows(0)("GradeCD"), False)
                        ' The G1 race labels share lblG1Day's Tag, set above.
                        lblG1Grade.Tag = lblG1Day.Tag
                        lblG1RaceInfo.Tag = lblG1Day.Tag
                        lblG1RaceNm.Tag = lblG1Day.Tag

                        GsbSetLinkCursor(lblG1Day, True)
                        GsbSetLinkCursor(lblG1Grade, True)
                        GsbSetLinkCursor(lblG1RaceInfo, True)
                        GsbSetLinkCursor(lblG1RaceNm, True)


                        'G1、コース、記録共通項目
                        lblG1Track.Text = JVData_CodeInf.GfnGetRyaku6Name_Track(CStr(dtSort.Rows(0)("TrackCD")))
                        lblG1Track.Text = lblG1Track.Text & " " & CStr(GfnCDec(dtSort.Rows(0)("Kyori"))) & "m"

                        lblG1Tenko.Text = JVData_CodeInf.GfnGetName_Tenko(CStr(dtSort.Rows(0)("TenkoCD")))
                        ' Same choice as the course panel: DirtBabaCD when fnChkTrack returns "2",
                        ' SibaBabaCD otherwise.
                        lblG1Baba.Text = JVData_CodeInf.GfnGetName_Baba(IIf(fnChkTrack(CStr(dtSort.Rows(0)("TrackCD"))) = "2", dtSort.Rows(0)("DirtBabaCD"), dtSort.Rows(0)("SibaBabaCD")))

                        lblG1Bamei.Text = dtSort.Rows(0)("Bamei1")
                        lblG1Bamei.Tag = dtSort.Rows(0)("KettoNum1")
                        GsbSetLinkCursor(lblG1Bamei, True)
                        lblG1Kishumei.Text = dtSort.Rows(0)("KisyuName1")
                        lblG1Kishumei.Tag = dtSort.Rows(0)("KisyuCode1")
                        GsbSetLinkCursor(lblG1Kishumei, True)
                        lblG1Futan.Text = dtSort.Rows(0)("Futan1")
                        If lblG1Futan.Text.Trim() <> "" Then
                            ' "570" becomes "57.0kg".
                            lblG1Futan.Text = lblG1Futan.Text.Insert(2, ".") & "kg"
                        End If

                        lblG1Chokyoshimei.Text = dtSort.Rows(0)("ChokyosiName1")
                        lblG1Chokyoshimei.Tag = dtSort.Rows(0)("ChokyosiCode1")
                        GsbSetLinkCursor(lblG1Chokyoshimei, True)

                        ' A blank second name hides all four second-line G1 labels.
                        If dtSort.Rows(0)("Bamei2").trim = "" Then
                            lblG1Bamei2.Visible = False
                            lblG1Kishumei2.Visible = False
                            lblG1Futan2.Visible = False
                            lblG1Chokyoshimei2.Visible = False
                        Else
                            lblG1Bamei2.Text = dtSort.Rows(0)("Bamei2")
                            lblG1Bamei2.Tag = dtSort.Rows(0)("KettoNum2")
                            GsbSetLinkCursor(lblG1Bamei2, True)
                            lblG1Kishumei2.Text = dtSort.Rows(0)("KisyuName2")
                            lblG1Kishumei2.Tag = dtSort.Rows(0)("KisyuCode2")
                            GsbSetLinkCursor(lblG1Kishumei2, True)
                            lblG1Futan2.Text = dtSort.Rows(0)("Futan2")
                            If lblG1Futan2.Text.Trim <> "" Then
                                lblG1Futan2.Text = lblG1Futan2.Text.Insert(2, ".") & "kg"
                            End If
                            lblG1Chokyoshimei2.Text = dtSort.Rows(0)("ChokyosiName2")
                            lblG1Chokyoshimei2.Tag = dtSort.Rows(0)("ChokyosiCode2")
                            GsbSetLinkCursor(lblG1Chokyoshimei2, True)
                        End If

                        ' A blank third name hides all four third-line G1 labels.
                        If dtSort.Rows(0)("Bamei3").trim = "" Then
                            lblG1Bamei3.Visible = False
                            lblG1Kishumei3.Visible = False
                            lblG1Futan3.Visible = False
                            lblG1Chokyoshimei3.Visible = False
                        Else
                            lblG1Bamei3.Text = dtSort.Rows(0)("Bamei3")
                            lblG1Bamei3.Tag = dtSort.Rows(0)("KettoNum3")
                            GsbSetLinkCursor(lblG1Bamei3, True)
                            lblG1Kishumei3.Text = dtSort.Rows(0)("KisyuName3")
                            lblG1Kishumei3.Tag = dtSort.Rows(0)("KisyuCode3")
                            GsbSetLinkCursor(lblG1Kishumei3, True)
                            lblG1Futan3.Text = dtSort.Rows(0)("Futan3")
                            If lblG1Futan3.Text.Trim <> "" Then
                                lblG1Futan3.Text = lblG1Futan3.Text.Insert(2, ".") & "kg"
                            End If
                            lblG1Chokyoshimei3.Text = dtSort.Rows(0)("ChokyosiName3")
                            lblG1Chokyoshimei3.Tag = dtSort.Rows(0)("ChokyosiCode3")
                            GsbSetLinkCursor(lblG1Chokyoshimei3, True)
                        End If

                        ' Set only here, so any path that skips the display leaves the G1 panel to
                        ' be hidden below.
                        blnG1 = True
                    End If
                End If
            End If

            ' Covers the non-A/F grade, an empty TokuNum and the no-row cases alike.
            If blnG1 = False Then
                lblHedGUma.Visible = False
                lblHedGKisyu.Visible = False
                lblHedGFutan.Visible = False
                lblHedGCyokyoshi.Visible = False
                lblG1.Visible = False
                lblG1Time.Visible = False
                lblG1Day.Visible = False
                lblG1Grade.Visible = False
                lblG1RaceInfo.Visible = False
                lblG1RaceNm.Visible = False
                lblG1Track.Visible = False
                lblG1Tenko.Visible = False
                lblG1Baba.Visible = False
                lblG1Bamei.Visible = False
                lblG1Kishumei.Visible = False
                lblG1Futan.Visible = False
                lblG1Chokyoshimei.Visible = False
                lblG1Bamei2.Visible = False
                lblG1Kishumei2.Visible = False
                lblG1Futan2.Visible = False
                lblG1Chokyoshimei2.Visible = False
                lblG1Bamei3.Visible = False
                lblG1Kishumei3.Visible = False
                lblG1Futan3.Visible = False
                lblG1Chokyoshimei3.Visible = False
                lblG1TimeInfo.Visible = False
            End If

            ' The Visible states of lblCrs and lblG1 act as the panel flags, so the hiding above
            ' must come before this check.
            If lblCrs.Visible = False AndAlso lblG1.Visible = False Then
                lblRecordJoho.Visible = False
            End If

            ' No course panel sets MIN_HEIGHT, and a course panel without a G1 panel sets
            ' COURSE_HEIGHT. With both shown, the size is left unchanged.
            If lblCrs.Visible = False Then
                '次数の大小を逆にすることで後で表示される項目の表示有無で
                'ウィンドウサイズが決定できてそれ以前に表示されていた項目もぎりぎり見れる
                Me.Size = New System.Drawing.Size(Size.Width, MIN_HEIGHT)
            ElseIf lblG1.Visible = False Then
                Me.Size = New System.Drawing.Size(Size.Width, COURSE_HEIGHT)
            End If

            ' Reached only when no read has set RetryFlag and no exception was raised.
            fnInit = True

        Catch exp As Exception

            ' The full exception text, including the stack, goes to GsbError before the exception
            ' is rethrown to the caller.
            GsbError(exp.ToString())

            'アプリケーションの終了
            Throw exp

        Finally
            ' Runs on success, on the early False returns and on exceptions alike.
            ds_Renamed.Dispose()
            ds2_Renamed.Dispose()
            dt.Dispose()
            dt = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Function

End Class
