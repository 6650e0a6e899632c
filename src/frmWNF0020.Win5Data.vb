' Loads the WIN5 record for a meeting and shows it on this screen: the five target races, sales
' and carryover figures, and, depending on the record's data kind, the winning horses, payout and
' refund notes. GfnShowFormMain is the entry point and calls MfnGetWIN5Inf. That method runs full
' passes: MsbInitForm clears everything, the record is read, MfnGetReceInf fills the five race
' rows, and a branch on DataKubun fills the results. RetryFlag is shared with helpers that receive
' Me, and it decides whether another pass runs. MstcRACE_INF keeps per-race keys and names, and
' MstcPAY_INF supplies the winning-horse and payout data. The five combo handlers pass a horse
' choice on to the selection helpers.
Imports AMSControl
Imports AmsDb
Imports UmaJVData
Imports UmaJVData.JVData_Struct
Imports UmaJVData.JVLink_Stluct


Partial Public Class frmWNF0020
    Inherits frmUmaBase


    ''' <summary>
    ''' Each combo handler first calls MfnSetSelectWin5, then passes its row number (1 to 5) with
    ''' that row's horse label and combo to MsbChangeCmbUma, so the number must match the controls
    ''' passed.
    ''' </summary>
    Private Sub cmbUma1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUma1.SelectedIndexChanged
        Try

            MfnSetSelectWin5()
            MsbChangeCmbUma(1, lblUma1, cmbUma1)

        Catch ex As Exception
            ' The error is logged through GsbError and not rethrown, so a failure while changing a
            ' selection never leaves the event handler; all five handlers follow this pattern.
            GsbError(ex.ToString)
        End Try
    End Sub

    Private Sub cmbUma2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUma2.SelectedIndexChanged
        Try
            MfnSetSelectWin5()
            MsbChangeCmbUma(2, lblUma2, cmbUma2)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    Private Sub cmbUma3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUma3.SelectedIndexChanged
        Try
            MfnSetSelectWin5()
            MsbChangeCmbUma(3, lblUma3, cmbUma3)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    Private Sub cmbUma4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUma4.SelectedIndexChanged
        Try
            MfnSetSelectWin5()
            MsbChangeCmbUma(4, lblUma4, cmbUma4)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    Private Sub cmbUma5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUma5.SelectedIndexChanged
        Try
            MfnSetSelectWin5()
            MsbChangeCmbUma(5, lblUma5, cmbUma5)

        Catch ex As Exception
            GsbError(ex.ToString)
        End Try
    End Sub

    '************************************************************************************************
    '* メソッド名     フォームの表示
    '*
    '* 構文           public Overrides Function GfnShowFormMain() As boolean
    '*
    '* 機能           他画面、帳票から呼ばれたときの処理を行う
    '*
    '************************************************************************************************
    Public Overrides Function GfnShowFormMain() As Boolean
        Try
            ' The result starts False so an exception or a failed load reports failure, and
            ' RetryFlag is cleared so only a retry requested during this load repeats it.
            GfnShowFormMain = False

            RetryFlag = False

            'メニュー画面から呼ばれた場合
            GfnShowFormMain = MfnGetWIN5Inf()

            '飛び先がみつからなかった場合
            If GfnShowFormMain = False Then
                ' Shown whenever MfnGetWIN5Inf ends without completing a pass, meaning no WIN5
                ' data could be displayed.
                MsgBox("飛び先がみつかりません。", MsgBoxStyle.Information, "情報")
            End If

        Catch ex As Exception
            ' Unlike the combo handlers, this entry point logs and then rethrows, so the calling
            ' screen sees the failure.
            GsbError(ex.ToString)
            Throw ex
        End Try

    End Function

    '===============================================================================
    '　機能：初期化
    '　引数：なし
    '　戻値：なし
    '　備考：
    '===============================================================================
    Private Sub MsbInitForm()
        Dim intListIndex As Integer

        ' Resets every display field and the per-race state. MfnGetWIN5Inf calls it at the top of
        ' each pass, so a retry starts from a blank screen.
        Try
            ' 前画面からの引数クリア
            lblKikan.Text = ""
            ' Sales and carryover labels are reset to zero amounts with their units, while the
            ' result labels further down are blanked.
            lblCOShoki.Text = "0円"
            lblHatsubaiHyo.Text = "0票"
            lblHatsubaiKin.Text = "0円"

            '発走時刻・レース名・グレード
            '組み番・馬名・人気

            'レース情報のクリア
            MsbInitRaceInf(False, lblHassoTime1, lblRaceNm1, lblGrade1, lblUma1, cmbUma1, lblNinki1, lblYukoHyo1)
            ' Passing False is what makes MsbInitRaceInf actually clear a row and empty its combo;
            ' each call covers one of the five race rows.
            MsbInitRaceInf(False, lblHassoTime2, lblRaceNm2, lblGrade2, lblUma2, cmbUma2, lblNinki2, lblYukoHyo2)
            MsbInitRaceInf(False, lblHassoTime3, lblRaceNm3, lblGrade3, lblUma3, cmbUma3, lblNinki3, lblYukoHyo3)
            MsbInitRaceInf(False, lblHassoTime4, lblRaceNm4, lblGrade4, lblUma4, cmbUma4, lblNinki4, lblYukoHyo4)
            MsbInitRaceInf(False, lblHassoTime5, lblRaceNm5, lblGrade5, lblUma5, cmbUma5, lblNinki5, lblYukoHyo5)

            ' The cancellation banner stays hidden unless the record's DataKubun is 9.
            lblStop.Visible = False


            lblKumiban.Text = ""                                '組み番
            lblPay.Text = ""                                    'ペイ金額
            lblTekichuHyo.Text = ""                             '的中票数
            lblCOZanDaka.Text = ""                              'CO残高
            lblHenkan.Text = ""

            '情報の初期化
            For intListIndex = 0 To MstcRACE_INF.Count - 1
                ' Every race slot is reset here, before MfnGetReceInf refills slots 0 to 4 in the
                ' same pass.
                MstcRACE_INF(intListIndex).Initialize()
            Next

            '前画面はメニュー
            MintSendForm = FORM_ID.menu

            MstrDatakbn = ""                                '情報区分
            ' Read after the Initialize loop, so the race key holds slot 0's reset value rather
            ' than a race from an earlier load.
            MstcRACE_ID = MstcRACE_INF(0).MstcRACE_ID       'レースキー
            MstrKettoNum = ""                               '血統番号

        Catch oExcept As Exception
            'エラーが起こった場合は上位にthrow
            Throw oExcept
        End Try

    End Sub

    '===============================================================================
    '　機能：レース情報の初期化
    '　引数：Vblnvisible　:表示・非表示
    '　戻値：なし
    '　備考：
    '===============================================================================
    Private Sub MsbInitRaceInf(ByVal VblnVisible As Boolean, _
                               ByRef RlblHassoTime As AMSControl.AMSLabel, _
                               ByRef RlblRaceNm As AMSControl.AMSLabel, _
                               ByRef RlblGrade As AMSControl.AMSLabel, _
                               ByRef RlblUma As AMSControl.AMSLabel, _
                               ByRef RcmbUma As AMSControl.AMSComboBox, _
                               ByRef RlblNinki As AMSControl.AMSLabel, _
                               ByRef RlblYukoHyo As AMSControl.AMSLabel)

        ' With VblnVisible False, this method blanks one race row and rebinds its horse combo to
        ' an empty CODE/NAME table. With True, Exit Try skips everything and only the Finally
        ' runs.
        Dim dtUma As New DataTable      'コンボに設定する馬情報

        Try
            ' Returning at once on True lets MsbInitReceKekaColumn call this method without wiping
            ' rows that MfnGetReceInf has already filled.
            If VblnVisible = True Then Exit Try
            '初期化
            RlblHassoTime.Text = ""     '発走時刻
            RlblRaceNm.Text = ""        'レース名
            RlblGrade.Text = ""         'グレードクラス

            '指定されたレースに出走している01頭目から出走頭数分の
            '馬名をコンボに設定する（組み番号順）

            'データテーブルの作成
            dtUma.Columns.Add("CODE", GetType(System.String))
            ' CODE becomes the value member and NAME the display text. The table has no rows, so
            ' the combo lists nothing until other code binds horse data.
            dtUma.Columns.Add("NAME", GetType(System.String))
            '前に設定されていたデータをクリアする。
            RcmbUma.DataSource = Nothing
            ' As with a standard WinForms ComboBox, Items cannot be changed while a DataSource is
            ' bound, hence the unbinding on the line above before clearing.
            RcmbUma.Items.Clear()
            '取得したデータをコンボに設定する
            RcmbUma.DataSource = dtUma
            RcmbUma.DisplayMember = "NAME"
            RcmbUma.ValueMember = "CODE"

            ' This line is reached only when VblnVisible is False, so the combo always ends up
            ' disabled here.
            RcmbUma.Enabled = VblnVisible
            RlblUma.Text = ""           '馬名
            RlblNinki.Text = ""         '人気
            RlblYukoHyo.Text = ""       '有効票数

        Catch oExcept As Exception
            'エラーが起こった場合は上位にthrow
            Throw oExcept
        Finally
            dtUma = Nothing
        End Try
    End Sub

    '************************************************************************************************
    '* メソッド名     結果レースコントロールの初期化
    '*
    '* 構文           Private Sub MsbInitReceKekaColumn (ByVal RblnEnabled As Boolean)
    '*
    '* 機能           発走時刻・組み番・馬名・人気・有効票数名を表示するか
    '*
    '* 引数           RblnEnabled     :   [IN]  表示するかしないか
    '*
    '* 戻り値         なし
    '*
    '************************************************************************************************
    Private Sub MsbInitReceKekaColumn(ByVal RblnEnabled As Boolean)
        Try
            ' Shows the horse, popularity and valid-ticket column titles. These are used in both
            ' the during-announcement and announced states.
            lblTitleUma.Visible = True                          '馬名
            lblTitleNinki.Visible = True                        '人気
            lblTitleYukoHyo.Visible = True                      '有効票

            '発走時刻・レース名・グレード
            '組み番・馬名・人気

            'レース情報のクリア
            MsbInitRaceInf(True, lblHassoTime1, lblRaceNm1, lblGrade1, lblUma1, cmbUma1, lblNinki1, lblYukoHyo1)
            ' These calls pass True, so MsbInitRaceInf returns immediately and the rows keep the
            ' names, times and grades set earlier in the same pass.
            MsbInitRaceInf(True, lblHassoTime2, lblRaceNm2, lblGrade2, lblUma2, cmbUma2, lblNinki2, lblYukoHyo2)
            MsbInitRaceInf(True, lblHassoTime3, lblRaceNm3, lblGrade3, lblUma3, cmbUma3, lblNinki3, lblYukoHyo3)
            MsbInitRaceInf(True, lblHassoTime4, lblRaceNm4, lblGrade4, lblUma4, cmbUma4, lblNinki4, lblYukoHyo4)
            MsbInitRaceInf(True, lblHassoTime5, lblRaceNm5, lblGrade5, lblUma5, cmbUma5, lblNinki5, lblYukoHyo5)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '************************************************************************************************
    '* メソッド名     WIN5情報を取得する
    '*
    '* 構文           Private Function MfnGetWIN5Inf () As Boolean
    '*
    '* 機能           最新開催時のWIN5情報を取得し、画面に表示する
    '*
    '* 戻り値         True    :   表示成功
    '*                False   :   表示失敗
    '*
    '************************************************************************************************
    Private Function MfnGetWIN5Inf() As Boolean
        ' Parsed form of the carryover balance string, used only to decide whether the balance
        ' label turns red.
        Dim curCOZanDaka As Long
        Dim wfInfo As New JVLink_Stluct.JV_WF_INFO()

        Try
            ' The loop repeats a full pass only while RetryFlag is True at the end of it; the
            ' return value is set True only when a pass reaches its last step.
            MfnGetWIN5Inf = False

            'レースの日付を取得
            Dim strYear As String = ""
            Dim strMonthDay As String = ""

            '今回の更新日付を取得する
            Do
                'クリア
                MsbInitForm()

                ' Cleared at the start of every pass, so a pass repeats only if something within
                ' it asks for a retry again.
                RetryFlag = False

                ' Continue Do in a Do...Loop While jumps straight to the condition. A failed read
                ' therefore ends the loop, returning False on the first pass, unless RetryFlag was
                ' set during the call; in that case the pass restarts from MsbInitForm.
                If clsMasterCom.GfnSelectJV_WF_INFO(MstrYear, MstrMonthDay, _
                                          wfInfo, _
                                          Me) = False Then Continue Do

                '開催期間
                lblKikan.Text = MstrYear & "/" & MstrMonthDay.Insert(2, "/")
                ''曜日名を取得し、開催期間に追加する
                If Not (MstrYoubiCD = "") Then
                    ' The period reads year/MM/DD: the four-character MMDD gets a slash inserted
                    ' at index 2, and the abbreviated weekday is added in parentheses only when a
                    ' weekday code exists.
                    lblKikan.Text = lblKikan.Text & "(" & JVData_CodeInf.GfnGetRyaku1Name_Days(MstrYoubiCD) & ")"
                End If

                lblCOShoki.Text = GfnSetFormatKinGaku(wfInfo.COShoki)        'メインキャリーオーバー初期値
                ' The money formatter is reused for a ticket count, so its yen suffix is swapped
                ' for the ticket unit.
                lblHatsubaiHyo.Text = GfnSetFormatKinGaku(wfInfo.Hatsubai_Hyo).Replace("円", "票") '発売票数
                lblHatsubaiKin.Text = GfnSetFormatGaku(wfInfo.Hatsubai_Hyo) '発売金額

                ' MfnGetReceInf returns False only when RetryFlag is True, so this Continue Do
                ' always leads to a fresh pass from MsbInitForm.
                If MfnGetReceInf(wfInfo) = False Then Continue Do

                '発表前
                If wfInfo.head.DataKubun = "1" Then

                    '発表前データの場合は下記の情報を画面に表示する
                    'レース名（WIN5対象）
                    '締切・発走時刻

                    'レース名はfuncMfnGetReceInf内で取得している

                    '有効票数
                    '金額

                    '発表中
                ElseIf wfInfo.head.DataKubun = "2" Then

                    '的中がない場合
                    MsbInitReceKekaColumn(False)
                    ' In the during-announcement state (DataKubun 2) the horse combos are hidden.
                    ' Winning horses come from MfnGetTochuKachiUmaReceInf, and rows 1 to 5 take
                    ' their popularity and valid-ticket labels from KachiUmaInf indices 0 to 4.
                    cmbUma1.Visible = False
                    cmbUma2.Visible = False
                    cmbUma3.Visible = False
                    cmbUma4.Visible = False
                    cmbUma5.Visible = False

                    MfnGetTochuKachiUmaReceInf(wfInfo)    '的中レース情報取得馬名を取得する

                    '１レース目の場合
                    MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(0), lblNinki1, lblYukoHyo1)

                    '２レース目の場合
                    MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(1), lblNinki2, lblYukoHyo2)

                    '３レース目の場合
                    MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(2), lblNinki3, lblYukoHyo3)

                    '４レース目の場合
                    MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(3), lblNinki4, lblYukoHyo4)

                    '５レース目の場合
                    MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(4), lblNinki5, lblYukoHyo5)


                    '中止
                ElseIf wfInfo.head.DataKubun = "9" Then
                    ' DataKubun 9 marks a cancelled sale: the banner is shown and the sales
                    ' figures written earlier in this pass are blanked.
                    lblStop.Visible = True

                    '発売票数
                    lblHatsubaiHyo.Text = ""
                    '発売金額
                    lblHatsubaiKin.Text = ""

                Else
                    '発表済み時の処理

                    '発表済みデータの場合
                    '払戻金額
                    '払戻票数

                    '的中レース情報を取得する
                    MsbInitReceKekaColumn(True)
                    ' Any DataKubun other than 1, 2 or 9 is handled as announced. If the
                    ' winning-horse lookup returns False, every result label keeps the blank value
                    ' set by MsbInitForm.
                    If MfnGetKachiUmaReceInf(wfInfo) = True Then
                        '馬名を設定する
                        MsbSetRaceInfKachiUma()
                        ' Each row number 1 to 5 is paired with its own horse label and combo,
                        ' after the parameterless MsbSetRaceInfKachiUma call has set the horse
                        ' names.
                        MsbCheckCmbUma(1, lblUma1, cmbUma1)
                        MsbCheckCmbUma(2, lblUma2, cmbUma2)
                        MsbCheckCmbUma(3, lblUma3, cmbUma3)
                        MsbCheckCmbUma(4, lblUma4, cmbUma4)
                        MsbCheckCmbUma(5, lblUma5, cmbUma5)

                        '１レース目の場合
                        MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(0), lblNinki1, lblYukoHyo1)

                        '２レース目の場合
                        MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(1), lblNinki2, lblYukoHyo2)

                        '３レース目の場合
                        MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(2), lblNinki3, lblYukoHyo3)

                        '４レース目の場合
                        MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(3), lblNinki4, lblYukoHyo4)

                        '５レース目の場合
                        MsbSetRaceInfKachiUma(MstcPAY_INF(0).KachiUmaInf(4), lblNinki5, lblYukoHyo5)

                        '組番
                        lblKumiban.Text = MfnSetKumiban(MstcPAY_INF(0).Kumiban, "-")

                        'ペイ金額
                        lblPay.Text = GfnSetFormatKinGaku(MstcPAY_INF(0).Pay)

                        '的中票数
                        lblTekichuHyo.Text = GfnSetFormatKinGaku(MstcPAY_INF(0).Hyo).Replace("円", "票")

                        'COの残高が０円より多い場合は赤
                        lblCOZanDaka.Text = GfnSetFormatKinGaku(wfInfo.COZanDaka)   'メインキャリーオーバー残高
                        ' The balance arrives as a string. If it does not parse as Long the colour
                        ' is left unchanged, and only a value above zero turns the label red; for
                        ' example "0" parses but stays uncoloured.
                        If Long.TryParse(wfInfo.COZanDaka, curCOZanDaka) Then
                            If curCOZanDaka > 0 Then
                                lblCOZanDaka.ForeColor = Color.Red
                            End If
                        End If

                    End If
                End If

                '返還
                If wfInfo.HenkanFlag = "1" Then

                    ' A refund note needs HenkanFlag 1. For a cancelled sale the note appears only
                    ' when all three fields of the first payout entry hold exactly the fixed
                    ' strings below; in every other state the per-race refund note is shown
                    ' instead.
                    If wfInfo.head.DataKubun = "9" Then

                        ''レース毎の払戻情報の1レース目から初期化されてたら（初期値）
                        If wfInfo.WFPayInfo(0).Kumiban = "0000000000" AndAlso _
                            wfInfo.WFPayInfo(0).Pay = "000000100" AndAlso _
                            wfInfo.WFPayInfo(0).Tekichu_Hyo = "0000000000" Then

                            lblHenkan.Text = "返還があります"
                        End If

                    Else
                        lblHenkan.Text = "対象レースに返還があります"
                    End If

                End If

                ' Reached only at the end of a completed pass; if RetryFlag is still True, the
                ' loop starts another pass from MsbInitForm.
                MfnGetWIN5Inf = True

            Loop While RetryFlag

        Catch ex As Exception
            Throw ex
        Finally
            wfInfo = Nothing
        End Try
    End Function

    '************************************************************************************************
    '* メソッド名     情報を取得する
    '*
    '* 構文           Private Function MfnGetReceInf () As Boolean
    '*
    '* 機能           最新開催時のWIN5情報を取得し、画面に表示する
    '*
    '* 戻り値         True    :   表示成功
    '*                False   :   表示失敗
    '*
    '************************************************************************************************
    Private Function MfnGetReceInf(ByRef RstcJV_WF_INFO As JVLink_Stluct.JV_WF_INFO) As Boolean
        Dim intRaceCount As Integer
        Dim stcRACE_ID As JVLink_Stluct.RACE_ID
        Dim stcRACE_INF As clsMasterCom.MASTER_RACE_INF

        Try
            ' Starts True and turns False only when a race lookup sets RetryFlag; any rows filled
            ' before that point stay as written.
            MfnGetReceInf = True

            ' Indices 0 to 4 select the WFRaceInfo entry, the MstcRACE_INF slot and the screen
            ' row, so both arrays need at least five entries.
            intRaceCount = 0

            Do
                Dim strRACE_Name As String = ""
                Dim strHassoTime As String = ""
                Dim strInfoRaceNM As String = ""
                Dim strDISP_RACE_NM As String = ""

                '各レースの情報を取得する（５レース分繰り返し）
                stcRACE_ID.Year = MstrYear
                ' All five race keys share the year and month-day used to read the WIN5 record;
                ' only the venue, meeting round, day and race number come from each WFRaceInfo
                ' entry.
                stcRACE_ID.MonthDay = MstrMonthDay

                stcRACE_ID.JyoCD = RstcJV_WF_INFO.WFRaceInfo(intRaceCount).JyoCD
                stcRACE_ID.Kaiji = RstcJV_WF_INFO.WFRaceInfo(intRaceCount).Kaiji
                stcRACE_ID.Nichiji = RstcJV_WF_INFO.WFRaceInfo(intRaceCount).Nichiji
                stcRACE_ID.RaceNum = RstcJV_WF_INFO.WFRaceInfo(intRaceCount).RaceNum

                'レース情報取得処理
                clsMasterCom.GsbSetMasterRaceInf(1, _
                                                 stcRACE_ID, _
                                                 stcRACE_INF, _
                                                 "", _
                                                 "", _
                                                 "", _
                                                 "", "", Me)
                ' レース情報が取得できない場合
                If RetryFlag = True Then
                    ' Races already processed keep their labels and slots, and MfnGetWIN5Inf
                    ' treats this False as a request to restart the whole pass.
                    MfnGetReceInf = False
                    Exit Function
                End If

                '専用ソース使用のため、クラスにあるメソッドではなく専用クラスを準備して呼ぶ
                'レース情報取得処理（表示用）
                strRACE_Name = GsbSetRaceName(stcRACE_INF.Hondai, _
                                              stcRACE_INF.Fukudai, _
                                              stcRACE_INF.Kakko, _
                                              stcRACE_INF.Kubun, _
                                              stcRACE_INF.Nkai)
                ' The display name combines the name built from title, subtitle, bracket, class
                ' and edition number with the race conditions; MsbSetRaceInf then derives the info
                ' name and post time from it.
                clsMasterCom.GsbSetDispRaceName(strRACE_Name, _
                                                stcRACE_INF.Jyoken, _
                                                strDISP_RACE_NM)

                '出走時刻を取得する
                MsbSetRaceInf(stcRACE_INF, strDISP_RACE_NM, strInfoRaceNM, strHassoTime)

                '共通情報に設定する
                MstcRACE_INF(intRaceCount).DataKubun = stcRACE_INF.DataKubun
                ' The slot keeps the race key together with its data kind and info name, so later
                ' steps of the same pass can refer to each race by index.
                MstcRACE_INF(intRaceCount).MstcRACE_ID = stcRACE_ID
                MstcRACE_INF(intRaceCount).RaceName = strInfoRaceNM

                ' Each index selects that row's time, name, grade and stop labels; no other value
                ' occurs because the loop ends after index 4.
                Select Case intRaceCount
                    '１レース目の場合
                    Case 0
                        MsbSetRaceInfKihon(intRaceCount, stcRACE_INF, strInfoRaceNM, strHassoTime, lblHassoTime1, lblRaceNm1, lblGrade1, lblRaceStop1)

                        '２レース目の場合
                    Case 1
                        MsbSetRaceInfKihon(intRaceCount, stcRACE_INF, strInfoRaceNM, strHassoTime, lblHassoTime2, lblRaceNm2, lblGrade2, lblRaceStop2)

                        '３レース目の場合
                    Case 2
                        MsbSetRaceInfKihon(intRaceCount, stcRACE_INF, strInfoRaceNM, strHassoTime, lblHassoTime3, lblRaceNm3, lblGrade3, lblRaceStop3)

                        '４レース目の場合
                    Case 3
                        MsbSetRaceInfKihon(intRaceCount, stcRACE_INF, strInfoRaceNM, strHassoTime, lblHassoTime4, lblRaceNm4, lblGrade4, lblRaceStop4)

                        '５レース目の場合
                    Case 4
                        MsbSetRaceInfKihon(intRaceCount, stcRACE_INF, strInfoRaceNM, strHassoTime, lblHassoTime5, lblRaceNm5, lblGrade5, lblRaceStop5)
                End Select

                intRaceCount = intRaceCount + 1

            Loop While intRaceCount <= 4

        Catch ex As Exception
            Throw ex
        Finally
            stcRACE_ID = Nothing
            stcRACE_INF = Nothing
        End Try
    End Function

End Class
