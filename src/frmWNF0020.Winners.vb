Imports AMSControl
Imports UmaJVData

Partial Public Class frmWNF0020
    Inherits frmUmaBase

    '呼出元（SendForm）
    Private Enum FORM_ID
        menu = 0        '遷移なし
        race = 1        'レース詳細
        uma = 2         '競走馬
    End Enum

    '勝馬情報（レース毎）
    Private Structure stcKACHIUMA_INF
        Dim Umaban As String        '馬番
        Dim KettoNum As String      '血統登録番号
        Dim Bamei As String         '馬名
        Dim Ninki As String         '単勝人気
        ''' <summary>
        ''' MfnGetKachiUma does not fill YukoHyo. Callers fill it from WFYukoHyoInfo of the same
        ''' race.
        ''' </summary>
        Dim YukoHyo As String       '有効票数（残り票数）
    End Structure

    '払戻情報（組番毎、同着があれば複数）
    Private Structure stcPAY_INF
        ''' <summary>
        ''' Sized to five entries with ReDim (4) when filled. Index i holds the winner of race i.
        ''' </summary>
        Dim KachiUmaInf() As stcKACHIUMA_INF   '勝馬情報（0～4：1～5レース目）
        ''' <summary>
        ''' Two digits per race in race order. Race i's horse number is Substring(i * 2, 2), so
        ''' "0102030405" gives "03" for index 2.
        ''' </summary>
        Dim Kumiban As String                   '組番
        Dim Pay As String                       '払戻金
        Dim Hyo As String                       '的中票数
    End Structure

    '===============================================================================
    '　機能：レース名・発走時刻の編集
    '　引数：VstcRACE_INF :レース情報、VstrDispRaceNm :表示用レース名
    '　　　　RstrInfoRaceNM :レース情報（R 回 場 日 レース名）、RstrHassoTime :発走時刻
    '===============================================================================
    Private Sub MsbSetRaceInf(ByRef VstcRACE_INF As clsMasterCom.MASTER_RACE_INF, _
                              ByVal VstrDispRaceNm As String, _
                              ByRef RstrInfoRaceNM As String, _
                              ByRef RstrHassoTime As String)
        ' GsbSetRaceInf fills a tooltip text as well, but only the race name text is handed back
        ' to the caller.
        Dim strToolTip As String = ""

        clsMasterCom.GsbSetRaceInf(VstcRACE_INF, VstrDispRaceNm, RstrInfoRaceNM, strToolTip)
        ' The start time is copied as stored in the race info, with no formatting here.
        RstrHassoTime = VstcRACE_INF.HassoTime
    End Sub

    '===============================================================================
    '　機能：レース基本情報（発走時刻・レース名・グレード・中止）の表示
    '　引数：VintIndex :レース（0～4）
    '===============================================================================
    Private Sub MsbSetRaceInfKihon(ByVal VintIndex As Integer, _
                                   ByRef VstcRACE_INF As clsMasterCom.MASTER_RACE_INF, _
                                   ByVal VstrRaceNm As String, _
                                   ByVal VstrHassoTime As String, _
                                   ByRef RlblHassoTime As AMSLabel, _
                                   ByRef RlblRaceNm As AMSLabel, _
                                   ByRef RlblGrade As AMSLabel, _
                                   ByRef RlblRaceStop As AMSLabel)
        ' The array order matches race index 0 to 4, so VintIndex picks the horse label of the
        ' same race.
        Dim lblUma() As AMSLabel = {lblUma1, lblUma2, lblUma3, lblUma4, lblUma5}

        RlblHassoTime.Text = VstrHassoTime
        RlblRaceNm.Text = VstrRaceNm
        GsbSetLinkCursor(RlblRaceNm, True)
        RlblGrade.Text = VstcRACE_INF.Grade.Trim
        RlblGrade.ForeColor = VstcRACE_INF.GradeColor
        ' The stop label is shown only when the race record's DataKubun is "9".
        RlblRaceStop.Visible = (VstcRACE_INF.DataKubun = "9")

        'ダブルクリック時のレース位置（1～5）
        RlblRaceNm.Tag = (VintIndex + 1).ToString
        ' The horse label takes the same tag as the race-name label, so a double click on either
        ' gives the same race position. For example, VintIndex 2 stores "3" in both.
        lblUma(VintIndex).Tag = RlblRaceNm.Tag
    End Sub

    '===============================================================================
    '　機能：出走馬の取得（VstrUmabanが空なら確定1着馬）
    '　戻値：True :該当あり（RetryFlagが立てばFalse）
    '===============================================================================
    Private Function MfnGetKachiUma(ByVal VstcRACE_ID As JVLink_Stluct.RACE_ID, _
                                    ByVal VstrUmaban As String, _
                                    ByRef RstcKachiUma As stcKACHIUMA_INF) As Boolean
        Dim stcSE As New JVLink_Stluct.JV_SE_RACE_UMA
        Dim stcIndex As New JVData_IndexInf.JV_SE_RACE_UMA_INDEX_0
        Dim intMode As Integer = AmsDb.AmsDb.READMODE.READ_KEY_EQUAL
        Dim intRet As Integer
        Dim strData As String = ""

        ' Output is reset first, so a search that ends without a match leaves the requested horse
        ' number and empty name, pedigree number and popularity.
        RstcKachiUma.Umaban = VstrUmaban
        RstcKachiUma.KettoNum = ""
        RstcKachiUma.Bamei = ""
        RstcKachiUma.Ninki = ""
        RstcKachiUma.YukoHyo = ""

        stcIndex.Initialize()
        stcIndex.Year = VstcRACE_ID.Year
        stcIndex.MonthDay = VstcRACE_ID.MonthDay
        stcIndex.JyoCD = VstcRACE_ID.JyoCD
        stcIndex.Kaiji = VstcRACE_ID.Kaiji
        stcIndex.Nichiji = VstcRACE_ID.Nichiji
        stcIndex.RaceNum = VstcRACE_ID.RaceNum
        ' When VstrUmaban is empty, the key carries an empty horse number and the loop below picks
        ' the record by its confirmed finishing position instead.
        stcIndex.Umaban = VstrUmaban
        stcIndex.SetIndex()

        Using objJvAms As New AMSDatabase.AMSDatabase(clsJvnDb)
            ' The loop leaves only by a return: a nonzero read result returns False, and a
            ' matching record returns True.
            Do
                intRet = GfnDataSelect(objJvAms, "JV_SE_RACE_UMA", 0, stcIndex.stcIndexInfo, AmsDb.AmsDb.COMPPARE.EQUAL, intMode, strData)
                If intRet <> 0 Then
                    ' The read code goes to GfnSetRetryFlag. Callers test RetryFlag after each
                    ' call to decide whether to stop.
                    GfnSetRetryFlag(Me, intRet)
                    Return False
                End If
                intMode = AmsDb.AmsDb.READMODE.NEXT

                stcSE.Initialize()
                stcSE.SetData(strData)
                ' Records whose DataKubun is "0" are passed over. A record matches on an equal
                ' horse number, or, when no number was given, on KakuteiJyuni "01". With a dead
                ' heat, the first "01" record read is returned.
                If stcSE.head.DataKubun <> "0" AndAlso _
                    (stcSE.Umaban = VstrUmaban OrElse (VstrUmaban = "" AndAlso stcSE.KakuteiJyuni = "01")) Then
                    RstcKachiUma.Umaban = stcSE.Umaban
                    RstcKachiUma.KettoNum = stcSE.KettoNum
                    RstcKachiUma.Bamei = stcSE.Bamei.Trim
                    RstcKachiUma.Ninki = stcSE.Ninki
                    Return True
                End If
            Loop
        End Using
    End Function

    '===============================================================================
    '　機能：発表済みの払戻情報（組番毎の勝馬）を取得する
    '　戻値：True :払戻情報あり
    '===============================================================================
    Private Function MfnGetKachiUmaReceInf(ByRef RstcJV_WF_INFO As JVLink_Stluct.JV_WF_INFO) As Boolean
        Dim intCnt As Integer = 0
        Dim intRace As Integer

        ' Cleared first, so the array holds only this WF record's combinations. Nothing afterwards
        ' means no payout was found.
        MstcPAY_INF = Nothing
        For intPay As Integer = 0 To RstcJV_WF_INFO.WFPayInfo.Length - 1
            '組番なし（空白・初期値）は対象外
            If Val(RstcJV_WF_INFO.WFPayInfo(intPay).Kumiban) = 0 Then Continue For

            ' intCnt counts only kept slots, so the array stays dense, with no gaps for skipped
            ' slots.
            ReDim Preserve MstcPAY_INF(intCnt)
            With MstcPAY_INF(intCnt)
                .Kumiban = RstcJV_WF_INFO.WFPayInfo(intPay).Kumiban
                .Pay = RstcJV_WF_INFO.WFPayInfo(intPay).Pay
                .Hyo = RstcJV_WF_INFO.WFPayInfo(intPay).Tekichu_Hyo
                ReDim .KachiUmaInf(4)
                For intRace = 0 To 4
                    ' Each race's horse comes from two characters of the combination. For example,
                    ' "0712030915" gives "09" for race index 3. The return value is not tested;
                    ' RetryFlag alone decides whether to stop.
                    MfnGetKachiUma(MstcRACE_INF(intRace).MstcRACE_ID, .Kumiban.Substring(intRace * 2, 2), .KachiUmaInf(intRace))
                    If RetryFlag Then Return False
                    ' Valid votes are per race, so every combination carries the same five values.
                    .KachiUmaInf(intRace).YukoHyo = RstcJV_WF_INFO.WFYukoHyoInfo(intRace).Yuko_Hyo
                Next
            End With
            intCnt += 1
        Next

        '的中無で組番がない場合は、各レースの1着馬の組番（払戻金・的中票数0）とする
        If MstcPAY_INF Is Nothing AndAlso RstcJV_WF_INFO.TekichunashiFlag = "1" Then
            If MfnGetTochuKachiUmaReceInf(RstcJV_WF_INFO) = False Then Return False
            ' The combination is the five winners' horse numbers joined. For example, 07, 12, 03,
            ' 09 and 15 give "0712030915". A race with no winner found adds "", so the string is
            ' shorter.
            MstcPAY_INF(0).Kumiban = String.Concat(MstcPAY_INF(0).KachiUmaInf.Select(Function(k) k.Umaban))
            MstcPAY_INF(0).Pay = "0"
            MstcPAY_INF(0).Hyo = "0"
        End If

        ' True when at least one combination was stored by either path.
        Return MstcPAY_INF IsNot Nothing
    End Function

    '===============================================================================
    '　機能：発表中（途中）の勝馬情報を取得する（確定したレースの1着馬）
    '===============================================================================
    Private Function MfnGetTochuKachiUmaReceInf(ByRef RstcJV_WF_INFO As JVLink_Stluct.JV_WF_INFO) As Boolean
        ' The array is replaced by a single entry whose five slots hold each race's confirmed
        ' winner, so races not yet run stay empty.
        ReDim MstcPAY_INF(0)
        MstcPAY_INF(0).Kumiban = ""
        MstcPAY_INF(0).Pay = ""
        MstcPAY_INF(0).Hyo = ""
        ReDim MstcPAY_INF(0).KachiUmaInf(4)

        For intRace As Integer = 0 To 4
            ' An empty horse number asks for the finishing-position-1 horse. Valid votes are only
            ' set when a winner was found.
            If MfnGetKachiUma(MstcRACE_INF(intRace).MstcRACE_ID, "", MstcPAY_INF(0).KachiUmaInf(intRace)) Then
                MstcPAY_INF(0).KachiUmaInf(intRace).YukoHyo = RstcJV_WF_INFO.WFYukoHyoInfo(intRace).Yuko_Hyo
            End If
            If RetryFlag Then Return False
        Next

        '馬名を設定する
        MsbSetRaceInfKachiUma()
        Return True
    End Function

    '===============================================================================
    '　機能：勝馬（払戻情報の先頭）の馬名を表示する
    '===============================================================================
    Private Sub MsbSetRaceInfKachiUma()
        Dim lblUma() As AMSLabel = {lblUma1, lblUma2, lblUma3, lblUma4, lblUma5}

        For intRace As Integer = 0 To 4
            ' MstcRACE_INF takes the horses of entry 0, so later links to a horse follow the first
            ' combination until a combo choice changes it.
            MstcRACE_INF(intRace).KettoNum = MstcPAY_INF(0).KachiUmaInf(intRace).KettoNum
            MstcRACE_INF(intRace).UmaName = MstcPAY_INF(0).KachiUmaInf(intRace).Bamei
            lblUma(intRace).Text = MstcRACE_INF(intRace).UmaName
            ' The link cursor appears only when a pedigree number is known.
            GsbSetLinkCursor(lblUma(intRace), MstcRACE_INF(intRace).KettoNum <> "")
        Next
    End Sub

    '===============================================================================
    '　機能：勝馬の単勝人気・残り票数を表示する
    '===============================================================================
    Private Sub MsbSetRaceInfKachiUma(ByVal VstcKachiUma As stcKACHIUMA_INF, _
                                      ByRef RlblNinki As AMSLabel, _
                                      ByRef RlblYukoHyo As AMSLabel)
        ' Popularity "03" becomes Val 3, shown as "3人気". A blank or zero shows nothing.
        RlblNinki.Text = If(Val(VstcKachiUma.Ninki) > 0, CInt(Val(VstcKachiUma.Ninki)) & "人気", "")
        ' The vote count reuses the money format, with "円" replaced by "票".
        RlblYukoHyo.Text = If(Val(VstcKachiUma.YukoHyo) > 0, GfnSetFormatKinGaku(VstcKachiUma.YukoHyo).Replace("円", "票"), "")
    End Sub

    '===============================================================================
    '　機能：組番を区切り文字で編集する（"0102030405" → "01-02-03-04-05"）
    '===============================================================================
    Private Function MfnSetKumiban(ByVal VstrKumiban As String, ByVal VstrSeparator As String) As String
        ' Pairs are cut from the start, and the count uses integer division. For example, "01020"
        ' gives "01-02", and an empty value gives "".
        Dim strKumiban As String = VstrKumiban.Trim

        Return String.Join(VstrSeparator, Enumerable.Range(0, strKumiban.Length \ 2).Select(Function(i) strKumiban.Substring(i * 2, 2)))
    End Function

    '===============================================================================
    '　機能：同着で勝馬が複数あるレースは、勝馬を選ぶコンボを表示する
    '　引数：VintNo :レース（1～5）
    '===============================================================================
    Private Sub MsbCheckCmbUma(ByVal VintNo As Integer, ByRef RlblUma As AMSLabel, ByRef RcmbUma As AMSComboBox)
        ' Holds the distinct horses of race VintNo across all payout combinations, for the combo.
        Dim dtUma As New DataTable

        dtUma.Columns.Add("CODE", GetType(System.String))
        dtUma.Columns.Add("NAME", GetType(System.String))
        For Each stcPay As stcPAY_INF In MstcPAY_INF
            With stcPay.KachiUmaInf(VintNo - 1)
                ' A horse already listed is skipped, because combinations that differ in other
                ' races repeat the same horse here.
                If dtUma.Select("CODE = '" & .Umaban & "'").Length = 0 Then dtUma.Rows.Add(.Umaban, .Bamei)
            End With
        Next

        '表示前のフォームではVisibleを読めないため件数で判定する
        RlblUma.Visible = (dtUma.Rows.Count <= 1)
        RcmbUma.Visible = (dtUma.Rows.Count > 1)
        If dtUma.Rows.Count > 1 Then
            ' Only combos enabled here take part in MsbChangeCmbUma and MfnSetSelectWin5. Members
            ' are set before DataSource so the binding uses NAME and CODE.
            RcmbUma.Enabled = True
            RcmbUma.DisplayMember = "NAME"
            RcmbUma.ValueMember = "CODE"
            RcmbUma.DataSource = dtUma
        End If
    End Sub

    '===============================================================================
    '　機能：コンボで選んだ勝馬を馬名・血統登録番号に反映する
    '　引数：VintNo :レース（1～5）
    '===============================================================================
    Private Sub MsbChangeCmbUma(ByVal VintNo As Integer, ByRef RlblUma As AMSLabel, ByRef RcmbUma As AMSComboBox)
        ' Nothing is done without payout data or when the combo is disabled or has no selection.
        If MstcPAY_INF Is Nothing OrElse RcmbUma.Enabled = False OrElse RcmbUma.SelectedValue Is Nothing Then Exit Sub

        ' The first combination holding the selected horse in this race supplies its name and
        ' pedigree number. MstcRACE_INF is updated so the horse link follows the choice.
        For Each stcPay As stcPAY_INF In MstcPAY_INF
            With stcPay.KachiUmaInf(VintNo - 1)
                If .Umaban = RcmbUma.SelectedValue.ToString Then
                    RlblUma.Text = .Bamei
                    MstcRACE_INF(VintNo - 1).KettoNum = .KettoNum
                    MstcRACE_INF(VintNo - 1).UmaName = .Bamei
                    Exit Sub
                End If
            End With
        Next
    End Sub

    '===============================================================================
    '　機能：コンボで選んだ勝馬の組番の払戻（組番・払戻金・的中票数・人気）を表示する
    '　戻値：True :該当する組番あり
    '===============================================================================
    Private Function MfnSetSelectWin5() As Boolean
        Dim cmbUma() As AMSComboBox = {cmbUma1, cmbUma2, cmbUma3, cmbUma4, cmbUma5}
        Dim lblNinki() As AMSLabel = {lblNinki1, lblNinki2, lblNinki3, lblNinki4, lblNinki5}
        Dim lblYukoHyo() As AMSLabel = {lblYukoHyo1, lblYukoHyo2, lblYukoHyo3, lblYukoHyo4, lblYukoHyo5}

        ' Without payout data, the payout labels are left as they are.
        If MstcPAY_INF Is Nothing Then Return False

        For Each stcPay As stcPAY_INF In MstcPAY_INF
            '選択中（コンボ使用中のレースのみ）の馬番と一致する組番
            If Enumerable.Range(0, 5).All(Function(i) cmbUma(i).Enabled = False OrElse cmbUma(i).SelectedValue Is Nothing OrElse _
                                                     stcPay.KachiUmaInf(i).Umaban = cmbUma(i).SelectedValue.ToString) Then
                lblKumiban.Text = MfnSetKumiban(stcPay.Kumiban, "-")
                lblPay.Text = GfnSetFormatKinGaku(stcPay.Pay)
                ' The hit votes use the money format, with "円" replaced by "票".
                lblTekichuHyo.Text = GfnSetFormatKinGaku(stcPay.Hyo).Replace("円", "票")
                For intRace As Integer = 0 To 4
                    MsbSetRaceInfKachiUma(stcPay.KachiUmaInf(intRace), lblNinki(intRace), lblYukoHyo(intRace))
                Next
                Return True
            End If
        Next
        ' No combination matches the current selections, so the labels keep their earlier values.
        Return False
    End Function

End Class
