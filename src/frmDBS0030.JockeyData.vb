' Fills this form's jockey-profile labels from one master record fetched by the key in MstrCode.
' MfnSelectJV_KS_KISYU reads the record, writes the profile labels directly, then hands seven race
' entries to row helpers: slots 0–1 go to MfnSetDataHKijo, 2–3 to MfnSetDataHShori and 4–6 to
' MfnSetDataJyushoShori. After that it sets the two button captions and passes the three
' HonZenRuikei entries to the statistics initializers. The row helpers save each looked-up race in
' the shared MstcRACE_INF array under their slot number and put that same number in every label's
' Tag, so a clicked label can be matched to its race. A RetryFlag raised during any race lookup
' makes the helper return False, which abandons the rest of the fill.
Option Explicit On

Imports UmaJVData

Partial Public Class frmDBS0030
    Inherits UmaViewNext.frmUmaBase

    ''' <summary>
    ''' Key for the master lookup in MfnSelectJV_KS_KISYU, so it must hold the code before that
    ''' function runs.
    ''' </summary>
    Dim MstrCode As String

    ''' <summary>
    ''' Nine child forms, one for each pairing of the spcHon, spcZen and spcRui panels with three
    ''' views; the frmDBS0011 fields go to MsbInitSeisekiHiraSyo and the frmDBS0012 fields go to
    ''' MsbInitSeisekiKyori.
    ''' </summary>
    Dim MfrmHonHirachi As frmDBS0011
    Dim MfrmHonShogai As frmDBS0011
    Dim MfrmHonKyori As frmDBS0012
    Dim MfrmZenHirachi As frmDBS0011
    Dim MfrmZenShogai As frmDBS0011
    Dim MfrmZenKyori As frmDBS0012
    Dim MfrmRuiHirachi As frmDBS0011
    Dim MfrmRuiShogai As frmDBS0011
    Dim MfrmRuiKyori As frmDBS0012

    ''' <summary>
    ''' JV_KS_KISYUのデータを戻す
    ''' </summary>
    Private Function MfnSelectJV_KS_KISYU() As Boolean
        ' Declared outside the Try so that the Finally block can clear it.
        Dim RstcKS_KISYU As JVLink_Stluct.JV_KS_KISYU
        Try

            ' The result stays False unless the fetch succeeds and every row helper returns True.
            MfnSelectJV_KS_KISYU = False

            RstcKS_KISYU = New JVLink_Stluct.JV_KS_KISYU
            Dim strTmp_MinaraiName As String '見習名返し変数

            '騎手マスタの取得
            If clsMasterCom.GfnSelectJV_KS_KISYU(MstrCode, RstcKS_KISYU, Me) = True Then
                '抹消年月日のセット
                lblDelDate.Text = GfnSetFormaDelDate(RstcKS_KISYU.DelKubun, RstcKS_KISYU.DelDate)
                'データ作成年月日
                lblMakeDate.Text = GfnSetFormatMakeDate(RstcKS_KISYU.head.MakeDate)
                '騎手名
                MstrName = RstcKS_KISYU.KisyuName.Trim.ToString
                ' MstrName keeps the bare name even when the line below adds a suffix to the
                ' label.
                lblName.Text = MstrName
                '騎手見習名の取得(Add2011/03/ 見習名表示対応 Start)
                strTmp_MinaraiName = JVData_CodeInf.GfnGetRyakuName_Minarai(RstcKS_KISYU.MinaraiCD)
                '見習名の表示を行う
                If strTmp_MinaraiName.Trim.ToString <> "" Then
                    lblName.Text = MstrName & "　（" & strTmp_MinaraiName & "）"
                End If
                '(Add2011/03/ 見習名表示対応 End)

                '騎手名_英字
                lblNameEng.Text = RstcKS_KISYU.KisyuNameEng.Trim.ToString
                '免許発行日
                lblIssueDate.Text = GfnSetSlashFormatDate(RstcKS_KISYU.IssueDate)
                '生年月日
                lblBirthDate.Text = GfnSetSlashFormatDate(RstcKS_KISYU.BirthDate)

                ' 性別
                lblSex.Text = GfnGetSexNm(RstcKS_KISYU.SexCD)

                '所属
                GsbGetTozaiSyotai(RstcKS_KISYU.TozaiCD, _
                            RstcKS_KISYU.Syotai, _
                            lblTitleShozoku.Text, _
                            lblShozoku.Text)

                ' 師匠識別
                If RstcKS_KISYU.ChokyosiCode.Trim.ToString = "00000" Then
                    ' The code "00000" shows fixed text and gets no Tag and no link cursor.
                    lblChoukyoshi.Text = "フリー"
                Else
                    lblChoukyoshi.Text = RstcKS_KISYU.ChokyosiRyakusyo.Trim.ToString
                    ' The Tag holds the trimmed code, and the cursor is set only when it is
                    ' non-blank, so a blank code is shown but cannot be clicked.
                    lblChoukyoshi.Tag = RstcKS_KISYU.ChokyosiCode.Trim.ToString
                    If lblChoukyoshi.Tag <> "" Then
                        GsbSetLinkCursor(lblChoukyoshi, True)
                    End If
                End If

                lblShikaku.Text = JVData_CodeInf.GfnGetName_Sikaku(RstcKS_KISYU.SikakuCD)


                '発生時のDBenu01の最初の画面には、全て表示されているので・・。


                If Me.MfnSetDataHKijo(0, _
                                      RstcKS_KISYU.HatuKiJyo(0), _
                                      lblHKijoHeichiDate, lblHKijoHeichiGrade, lblHKijoHeichiRace, lblHKijoHeichiShussou, lblHKijoHeichiChaku, lblHKijoHeichiUma) = False Then
                    ' Any False here leaves the later rows, the button captions and the statistics
                    ' panels as they were before this call.
                    Return False
                End If
                ' Slot numbers 0 to 6 must stay distinct, because each one indexes its own
                ' MstcRACE_INF entry and label Tags, and a reused number would overwrite another
                ' row's saved race.
                If Me.MfnSetDataHKijo(1, _
                                      RstcKS_KISYU.HatuKiJyo(1), _
                                      lblHKijoShogaiDate, lblHKijoShogaiGrade, lblHKijoShogaiRace, lblHKijoShogaiShussou, lblHKijoShogaiChaku, lblHKijoShogaiUma) = False Then
                    Return False
                End If


                '初勝利
                If Me.MfnSetDataHShori(2, _
                                        RstcKS_KISYU.HatuSyori(0), _
                                        lblHShoriHeichiDate, lblHShoriHeichiGrade, lblHShoriHeichiRace, lblHShoriHeichiShussou, lblHShoriHeichiChaku, lblHShoriHeichiUma) = False Then
                    Return False
                End If
                If Me.MfnSetDataHShori(3, _
                                        RstcKS_KISYU.HatuSyori(1), _
                                        lblHShoriShogaiDate, lblHShoriShogaiGrade, lblHShoriShogaiRace, lblHShoriShogaiShussou, lblHShoriShogaiChaku, lblHShoriShogaiUma) = False Then
                    Return False
                End If

                '重賞発着
                If Me.MfnSetDataJyushoShori(4, _
                                        RstcKS_KISYU.SaikinJyusyo(0), _
                                        lblJushoShoriDate1, lblJushoShoriGrade1, lblJushoShoriRace1, lblJushoShoriShussou1, lblJushoShoriChaku1, lblJushoShoriUma1) = False Then
                    Return False
                End If
                If Me.MfnSetDataJyushoShori(5, _
                                        RstcKS_KISYU.SaikinJyusyo(1), _
                                        lblJushoShoriDate2, lblJushoShoriGrade2, lblJushoShoriRace2, lblJushoShoriShussou2, lblJushoShoriChaku2, lblJushoShoriUma2) = False Then
                    Return False
                End If
                If Me.MfnSetDataJyushoShori(6, _
                                        RstcKS_KISYU.SaikinJyusyo(2), _
                                        lblJushoShoriDate3, lblJushoShoriGrade3, lblJushoShoriRace3, lblJushoShoriShussou3, lblJushoShoriChaku3, lblJushoShoriUma3) = False Then
                    Return False
                End If

                ' DelKubun is compared untrimmed but TozaiCD is trimmed. For example, DelKubun "1"
                ' with TozaiCD " 2 " selects 引退年成績/引退前年成績, while DelKubun "1" with any other
                ' TozaiCD, or any other DelKubun, selects 本年成績/前年成績.
                If RstcKS_KISYU.DelKubun = "1" Then
                    If RstcKS_KISYU.TozaiCD.Trim.ToString = "1" OrElse _
                        RstcKS_KISYU.TozaiCD.Trim.ToString = "2" Then
                        btnHon.Text = "引退年成績"
                        btnZen.Text = "引退前年成績"
                    Else
                        btnHon.Text = "本年成績"
                        btnZen.Text = "前年成績"
                    End If
                Else
                    btnHon.Text = "本年成績"
                    btnZen.Text = "前年成績"
                End If

                ' A non-blank SetYear is appended untrimmed inside brackets, followed by 年. The
                ' third entry, index 2, never changes a caption.
                If RstcKS_KISYU.HonZenRuikei(0).SetYear.Trim.ToString <> "" Then
                    btnHon.Text = btnHon.Text & "[" & RstcKS_KISYU.HonZenRuikei(0).SetYear & "年]"
                End If
                If RstcKS_KISYU.HonZenRuikei(1).SetYear.Trim.ToString <> "" Then
                    btnZen.Text = btnZen.Text & "[" & RstcKS_KISYU.HonZenRuikei(1).SetYear & "年]"
                End If

                ' Each panel is paired with one totals entry: spcHon with index 0, spcZen with 1
                ' and spcRui with 2, matching the captions set above. Each button's Tag is passed
                ' along.
                MsbInitSeisekiHiraSyo(1, spcHon, btnHonHeichi.Tag, RstcKS_KISYU.HonZenRuikei(0), MfrmHonHirachi)
                MsbInitSeisekiHiraSyo(2, spcHon, btnHonShogai.Tag, RstcKS_KISYU.HonZenRuikei(0), MfrmHonShogai)
                MsbInitSeisekiKyori(3, spcHon, btnHonKyori.Tag, RstcKS_KISYU.HonZenRuikei(0), MfrmHonKyori)
                MsbInitSeisekiHiraSyo(1, spcZen, btnZenHeichi.Tag, RstcKS_KISYU.HonZenRuikei(1), MfrmZenHirachi)
                MsbInitSeisekiHiraSyo(2, spcZen, btnZenShogai.Tag, RstcKS_KISYU.HonZenRuikei(1), MfrmZenShogai)
                MsbInitSeisekiKyori(3, spcZen, btnZenKyori.Tag, RstcKS_KISYU.HonZenRuikei(1), MfrmZenKyori)
                MsbInitSeisekiHiraSyo(1, spcRui, btnRuiHeichi.Tag, RstcKS_KISYU.HonZenRuikei(2), MfrmRuiHirachi)
                MsbInitSeisekiHiraSyo(2, spcRui, btnRuiShogai.Tag, RstcKS_KISYU.HonZenRuikei(2), MfrmRuiShogai)
                MsbInitSeisekiKyori(3, spcRui, btnRuiKyori.Tag, RstcKS_KISYU.HonZenRuikei(2), MfrmRuiKyori)

                ' Reached only when all seven rows have been filled.
                MfnSelectJV_KS_KISYU = True
            Else
                '取得失敗
                MfnSelectJV_KS_KISYU = False

            End If


        Catch oExcept As Exception
            Throw oExcept

        Finally
            ' Runs on success, on failure and on exception.
            RstcKS_KISYU = Nothing
        End Try


    End Function
    ''' <summary>
    ''' Fills one row of six labels from a HATUKIJYO_INFO entry. When its year trims to "0000", only
    ''' the date label gets 無し; the other five labels keep their earlier text, Tag and cursor, and
    ''' the function still returns True. Otherwise the race is looked up, the result is saved in
    ''' MstcRACE_INF(VintKbn) and all six labels are filled. It returns False only when RetryFlag is
    ''' set after the lookup.
    ''' </summary>
    Private Function MfnSetDataHKijo(ByVal VintKbn As Integer, _
                         ByRef RstcHATUKIJYO_INFO As JVLink_Stluct.HATUKIJYO_INFO, _
                         ByRef RlblDate As AMSControl.AMSLabel, _
                         ByRef RlblGrade As AMSControl.AMSLabel, _
                         ByRef RlblRece As AMSControl.AMSLabel, _
                         ByRef RlblShussou As AMSControl.AMSLabel, _
                         ByRef RlblChaku As AMSControl.AMSLabel, _
                         ByRef RlblUma As AMSControl.AMSLabel _
                         ) As Boolean

        Dim strTmp As String
        Dim strTmp_Rece As String = ""
        Dim strTmp_RaceName As String = ""
        Dim strTmp_Jyouken As String = ""
        Dim strTmp_RaceToolName As String = ""
        Dim MstcRACE_INFO As New clsMasterCom.MASTER_RACE_INF

        Try

            If RstcHATUKIJYO_INFO.Hatukijyoid.Year.Trim.ToString <> "0000" Then
                'レース名称等必要情報を検索し,セットする
                MstcRACE_INFO.Initialize()                                '格納変数イニシャライズ
                ' The entry's field count, finishing place and IJyoCD go into the lookup, which
                ' fills MstcRACE_INFO with the date, grade, place text and colours read below.
                clsMasterCom.GsbSetMasterRaceInf(1, _
                                  RstcHATUKIJYO_INFO.Hatukijyoid, _
                                  MstcRACE_INFO, _
                                  "", "", _
                                  RstcHATUKIJYO_INFO.SyussoTosu, _
                                  RstcHATUKIJYO_INFO.KakuteiJyuni, _
                                  RstcHATUKIJYO_INFO.IJyoCD, _
                                  Me)

                ' Checked before anything is written to MstcRACE_INF or the labels, so a retry
                ' leaves this row unchanged.
                If RetryFlag = True Then Return False

                ' A chain of three steps, where each output feeds the next: the name built from
                ' five parts becomes strTmp_Jyouken, and GsbSetRaceInf turns that into the label
                ' text strTmp_Rece and the tooltip text.
                strTmp_RaceName = GsbSetRaceName(MstcRACE_INFO.Hondai, MstcRACE_INFO.Fukudai, _
                                                MstcRACE_INFO.Kakko, MstcRACE_INFO.Kubun, _
                                                MstcRACE_INFO.Nkai)
                'レース条件指定
                clsMasterCom.GsbSetDispRaceName(strTmp_RaceName, MstcRACE_INFO.Jyoken, strTmp_Jyouken)
                'レース名・人気指定・ツールチップヒント
                clsMasterCom.GsbSetRaceInf(MstcRACE_INFO, strTmp_Jyouken, strTmp_Rece, strTmp_RaceToolName)
                '検索結果の一時退避
                MstcRACE_INF(VintKbn).DataKubun = MstcRACE_INFO.DataKubun
                ' Saves the race id, name, horse number and horse name under this slot so the Tag
                ' values below can find them.
                MstcRACE_INF(VintKbn).MstcRACE_ID = RstcHATUKIJYO_INFO.Hatukijyoid
                MstcRACE_INF(VintKbn).RaceName = strTmp_RaceName
                MstcRACE_INF(VintKbn).KettoNum = RstcHATUKIJYO_INFO.KettoNum.Trim.ToString
                MstcRACE_INF(VintKbn).UmaName = RstcHATUKIJYO_INFO.Bamei.Trim.ToString

                '該当情報あり
                '発生日
                RlblDate.Text = MstcRACE_INFO.Nichiji
                ' Every label in the row gets the slot as text, for example slot 1 gives "1".
                RlblDate.Tag = VintKbn.ToString
                'グレード
                RlblGrade.Text = MstcRACE_INFO.Grade
                RlblGrade.ForeColor = MstcRACE_INFO.GradeColor
                RlblGrade.Tag = VintKbn.ToString
                'レース名（於：中山競馬場・芝・2000メートル、4歳以上）
                RlblRece.Text = strTmp_Rece
                RlblRece.Tag = VintKbn.ToString
                '何頭中
                RlblShussou.Text = MstcRACE_INFO.Shussou
                RlblShussou.Tag = VintKbn.ToString
                '何着
                RlblChaku.Text = MstcRACE_INFO.Chakujun
                RlblChaku.ForeColor = MstcRACE_INFO.ChakujunColor
                RlblChaku.Tag = VintKbn.ToString
                '馬名
                RlblUma.Text = RstcHATUKIJYO_INFO.Bamei.Trim.ToString
                RlblUma.Tag = VintKbn.ToString

                ' The race labels are always clickable once a race is found.
                GsbSetLinkCursor(RlblRece, True)
                GsbSetLinkCursor(RlblDate, True)
                GsbSetLinkCursor(RlblGrade, True)

                ' The field, place and horse labels get link cursors only when the horse number is
                ' non-blank.
                If MstcRACE_INF(VintKbn).KettoNum <> "" Then
                    GsbSetLinkCursor(RlblShussou, True)
                    GsbSetLinkCursor(RlblChaku, True)
                    GsbSetLinkCursor(RlblUma, True)
                End If
                ' Only the race label gets the tooltip built by GsbSetRaceInf.
                MsbSetToolTip(RlblRece, 100, 100, 2000, strTmp_RaceToolName)

            Else
                '該当情報なし
                strTmp = "無し"
                '発生日
                RlblDate.Text = strTmp

            End If

            '正常終了
            Return True

        Catch oExcept As Exception
            ' Passes any exception to the caller, which rethrows it in turn.
            Throw oExcept
        Finally
            MstcRACE_INFO = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Follows the same flow as MfnSetDataHKijo, with two differences: the lookup gets empty
    ''' strings where the finishing place and IJyoCD would go, and the place label's colour is left
    ''' unchanged. There is no Finally block here.
    ''' </summary>
    Private Function MfnSetDataHShori(ByVal VintKbn As Integer, _
                                      ByRef RstcHATUSYORI_INFO As JVLink_Stluct.HATUSYORI_INFO, _
                                      ByRef RlblDate As AMSControl.AMSLabel, _
                                      ByRef RlblGrade As AMSControl.AMSLabel, _
                                      ByRef RlblRece As AMSControl.AMSLabel, _
                                      ByRef RlblShussou As AMSControl.AMSLabel, _
                                      ByRef RlblChaku As AMSControl.AMSLabel, _
                                      ByRef RlblUma As AMSControl.AMSLabel _
                                      ) As Boolean

        Dim MstcRACE_INFO As New clsMasterCom.MASTER_RACE_INF

        Dim strTmp As String
        Dim strTmp_Rece As String = ""
        Dim strTmp_RaceName As String = ""
        Dim strTmp_Jyouken As String = ""
        Dim strTmp_RaceToolName As String = ""

        Try

            ' As in the other helper, a year of "0000" shows 無し only in the date label and still
            ' returns True.
            If RstcHATUSYORI_INFO.Hatusyoriid.Year.Trim.ToString <> "0000" Then
                'レース名称等必要情報を検索し,セットする
                MstcRACE_INFO.Initialize()                                '格納変数イニシャライズ
                clsMasterCom.GsbSetMasterRaceInf(1, _
                                 RstcHATUSYORI_INFO.Hatusyoriid, _
                                 MstcRACE_INFO, _
                                 "", "", _
                                 RstcHATUSYORI_INFO.SyussoTosu, _
                                 "", "", Me)
                ' Same early exit: a retry returns False before any state is written.
                If RetryFlag = True Then Return False
                strTmp_RaceName = GsbSetRaceName(MstcRACE_INFO.Hondai, MstcRACE_INFO.Fukudai, _
                                                MstcRACE_INFO.Kakko, MstcRACE_INFO.Kubun, _
                                                MstcRACE_INFO.Nkai)
                'レース条件指定
                clsMasterCom.GsbSetDispRaceName(strTmp_RaceName, MstcRACE_INFO.Jyoken, strTmp_Jyouken)
                'レース名・人気指定・ツールチップヒント
                clsMasterCom.GsbSetRaceInf(MstcRACE_INFO, strTmp_Jyouken, strTmp_Rece, strTmp_RaceToolName)

                '検索結果の一時退避
                MstcRACE_INF(VintKbn).DataKubun = MstcRACE_INFO.DataKubun
                ' These fields fill the same shared MstcRACE_INF array, under slot 2 or 3 when
                ' called from MfnSelectJV_KS_KISYU.
                MstcRACE_INF(VintKbn).MstcRACE_ID = RstcHATUSYORI_INFO.Hatusyoriid
                MstcRACE_INF(VintKbn).RaceName = strTmp_RaceName
                MstcRACE_INF(VintKbn).KettoNum = RstcHATUSYORI_INFO.KettoNum.Trim.ToString
                MstcRACE_INF(VintKbn).UmaName = RstcHATUSYORI_INFO.Bamei.Trim.ToString

                '該当情報あり
                '発生日
                RlblDate.Text = MstcRACE_INFO.Nichiji
                RlblDate.Tag = VintKbn.ToString
                'グレード
                RlblGrade.Text = MstcRACE_INFO.Grade
                RlblGrade.ForeColor = MstcRACE_INFO.GradeColor
                RlblGrade.Tag = VintKbn.ToString
                'レース名（於：中山競馬場・芝・2000メートル、4歳以上）
                RlblRece.Text = strTmp_Rece
                RlblRece.Tag = VintKbn.ToString
                '何頭中
                RlblShussou.Text = MstcRACE_INFO.Shussou
                RlblShussou.Tag = VintKbn.ToString
                '何着
                RlblChaku.Text = MstcRACE_INFO.Chakujun
                ' No ForeColor is set here, so the place label keeps whatever colour it already
                ' had.
                RlblChaku.Tag = VintKbn.ToString
                '馬名
                RlblUma.Text = RstcHATUSYORI_INFO.Bamei.Trim.ToString
                RlblUma.Tag = VintKbn.ToString

                GsbSetLinkCursor(RlblRece, True)
                GsbSetLinkCursor(RlblDate, True)
                GsbSetLinkCursor(RlblGrade, True)

                ' The horse-side labels become clickable only when a horse number is present.
                If MstcRACE_INF(VintKbn).KettoNum <> "" Then
                    GsbSetLinkCursor(RlblShussou, True)
                    GsbSetLinkCursor(RlblChaku, True)
                    GsbSetLinkCursor(RlblUma, True)
                End If
                MsbSetToolTip(RlblRece, 100, 100, 2000, strTmp_RaceToolName)

            Else
                '該当情報なし
                strTmp = "無し"
                '発生日
                RlblDate.Text = strTmp

            End If

            ' Also reached for an empty entry, so True does not mean a race was found.
            Return True

        Catch oExcept As Exception
            Throw oExcept
        End Try

    End Function

End Class
