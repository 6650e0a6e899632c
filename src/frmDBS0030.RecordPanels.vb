' Fills the record panels of this form. It keeps one race-and-horse link record per slot in
' MstcRACE_INF, writes each record to a row of labels, and opens the race or horse screen when a
' slot is chosen. It also builds the result sub-forms inside split-container panels and, on
' reload, shows or hides the three panels and their inner views from the stored button flags.
' MfnSetDataJyushoShori must fill a slot before MsbSendLinkFrom reads it. RetryFlag is the shared
' signal that loading failed and should be retried.
Option Explicit On

Imports UmaJVData
Imports UmaJVData.JVLink_Stluct
Imports AMSDatabase
Imports AmsDb
Imports AMSControl
Imports System.Math
Imports System.Drawing

Partial Public Class frmDBS0030
    Inherits UmaViewNext.frmUmaBase

    '距離別着回数用マスター

    'レースID用構造体


    'スプリットコンテナボタン用構造体(コントロールのタグにも同一内容を設定する)
    Private Structure stcSelectBtn
        ''' <summary>
        ''' Seiseki decides whether the section's top button is drawn as pressed and whether its
        ''' panel is visible. Heichi, Shogai and Kyori choose which child view
        ''' MsbSwitchSeisekiJohoInf brings to the front.
        ''' </summary>
        Public Seiseki As Boolean       '成績選択
        Public Heichi As Boolean        '平地ボタン押下
        Public Shogai As Boolean        '障害ボタン押下
        Public Kyori As Boolean         '距離ボタン押下
        ''' <summary>
        ''' With all four flags False, MsbSwitchSeisekiJohoInf finds no tag and leaves the child
        ''' views in their current order.
        ''' </summary>
        Public Sub Initialize()
            Seiseki = False
            Heichi = False
            Shogai = False
            Kyori = False
        End Sub
    End Structure

    'VCのボタン
    Private MstcHon As stcSelectBtn


    ''' <summary>
    ''' レースID格納用クラス
    ''' </summary>
    ''' <remarks></remarks>
    Private Structure stcRACE_INF
        ''' <summary>
        ''' One slot per row of labels. DataKubun and MstcRACE_ID are passed unchanged to the race
        ''' screen. An empty RaceName or UmaName means that kind of link is not offered for the
        ''' slot.
        ''' </summary>
        Public DataKubun As String
        Public MstcRACE_ID As RACE_ID
        Public RaceName As String
        Public KettoNum As String
        Public UmaName As String '馬名

        ''' <summary>
        ''' Every text field is reset to an empty string, which MsbSendLinkFrom treats as nothing to
        ''' link.
        ''' </summary>
        Public Sub Initialize()
            DataKubun = ""
            MstcRACE_ID.Year = ""
            MstcRACE_ID.MonthDay = ""
            MstcRACE_ID.JyoCD = ""
            MstcRACE_ID.Kaiji = ""
            MstcRACE_ID.Nichiji = ""
            MstcRACE_ID.RaceNum = ""
            RaceName = ""
            KettoNum = ""
            UmaName = ""                             '馬名
        End Sub
    End Structure


#Region "他画面連携"

    ''' <summary>
    ''' JumpListから選択した項目を処理する
    ''' </summary>
    ''' <param name="VintKbn">区分(着回数用)</param>
    ''' <param name="VintIndex">区分用添字</param>
    ''' <remarks></remarks>
    Private Sub MsbSendLinkFrom(ByVal VintKbn As Integer, ByVal VintIndex As Integer)

        ' frm starts as the default instance and is replaced by a new instance only when a chooser
        ' is needed. blnNewFrm makes sure that only this new instance is disposed in Finally,
        ' never the default one.
        Dim frm As frmJumpList = My.Forms.frmJumpList
        Dim blnNewFrm As Boolean = False

        'レース情報
        Dim strRace_Id As String
        Dim strRaceName As String
        Dim strKettoNum As String
        Dim strBamei As String

        Try

            strRace_Id = ""
            strRaceName = ""
            strKettoNum = ""
            strBamei = ""

            ' The race entry's code is the slot index as text, not a race key. For example, slot 3
            ' is sent as "3".
            strRace_Id = VintIndex.ToString
            strRaceName = MstcRACE_INF(VintIndex).RaceName
            strKettoNum = MstcRACE_INF(VintIndex).KettoNum
            strBamei = MstcRACE_INF(VintIndex).UmaName

            ' With both a race and a horse known, the user picks one from a dialog. With only one
            ' known, that screen opens directly. With neither, nothing happens.
            If strRaceName <> "" AndAlso strBamei <> "" Then
                frm = New frmJumpList
                blnNewFrm = True

                'ジャンプ先のリストから選択する画面を表示
                frm.GsbListDataAdd(clsMasterCom.eSyubetsu.RACE, strRaceName, strRace_Id, MstcRACE_INF(VintIndex).DataKubun, MstcRACE_INF(VintIndex).MstcRACE_ID)
                ' The horse entry carries an empty data kind and no race ID. The check after the
                ' dialog relies on this to tell the two entries apart.
                frm.GsbListDataAdd(clsMasterCom.eSyubetsu.UMA, strBamei, strKettoNum, "", Nothing)
                frm.ShowDialog(Me.Owner)

                '競走馬が選択された場合
                If frm.RaceDataKbn Is Nothing Then
                    With CType(Me.ParentForm, frmUmaMain)
                        .GsbOpenFromJumpList(1, frm.MasterCode, Me)
                    End With
                Else 'レースが選択された場合
                    With CType(Me.ParentForm, frmUmaMain)
                        .GsbOpenFromJumpList(0, frm.MasterCode, Me, frm.RaceDataKbn, frm.RACE_ID)
                    End With
                End If

            Else
                ' Only one of the two names can be non-empty at this point. A race alone opens the
                ' race screen, and a horse alone opens the horse screen by its KettoNum.
                If strRaceName <> "" Then
                    GsbLoadfrmSBH0020(MstcRACE_INF(VintIndex).DataKubun, MstcRACE_INF(VintIndex).MstcRACE_ID, Me)
                ElseIf strBamei <> "" Then
                    With CType(Me.ParentForm, frmUmaMain)
                        .GsbOpenFromJumpList(1, strKettoNum, Me)
                    End With

                End If
            End If

        Catch ex As Exception
            ' Errors are reported here and not rethrown, unlike the other methods in this class,
            ' which pass exceptions to their caller.
            Call GsbError(ex.ToString) 'エラー処理
        Finally
            If blnNewFrm AndAlso frm IsNot Nothing Then
                frm.Dispose()
            End If
            frm = Nothing

        End Try
    End Sub

#End Region


#Region "特徴馬情報処理"
    ''' <summary>
    ''' 特徴馬入力情報をセット
    ''' </summary>
    ''' <param name="VintKbn">区分</param>
    ''' <param name="RstcSAIKIN_JYUSYO_INFO">特徴馬構造体レコード</param>
    ''' <param name="RlblDate">ラベル日時</param>
    ''' <param name="RlblGrade">ラベルグレード</param>
    ''' <param name="RlblRece">ラベルレース名</param>
    ''' <param name="RlblShussou">ラベル出走頭数</param>
    ''' <param name="RlblChaku">ラベル着順</param>
    ''' <param name="RlblUma">ラベル馬名</param>
    ''' <remarks></remarks>
    Private Function MfnSetDataJyushoShori(ByVal VintKbn As Integer,
                                           ByRef RstcSAIKIN_JYUSYO_INFO As SAIKIN_JYUSYO_INFO,
                                           ByRef RlblDate As AMSLabel,
                                           ByRef RlblGrade As AMSLabel,
                                           ByRef RlblRece As AMSLabel,
                                           ByRef RlblShussou As AMSLabel,
                                           ByRef RlblChaku As AMSLabel,
                                           ByRef RlblUma As AMSLabel) As Boolean

        Dim strRaceInf As clsMasterCom.MASTER_RACE_INF
        Dim strData As String = ""
        Dim strName As String = ""
        Dim strRace As String = ""
        Dim strSeiseki As String = ""
        Try
            strRaceInf = New clsMasterCom.MASTER_RACE_INF

            ' The shared routine converts the record into display strings and the race-info
            ' structure. When RetryFlag is True afterwards, the method returns False before
            ' touching the slot or any label.
            clsMasterCom.GfnSetDataJyushoShori(RstcSAIKIN_JYUSYO_INFO, strRaceInf, strData, strName, strRace, strSeiseki, RetryFlag,
                                  Me)
            If RetryFlag = True Then
                Return False
            End If

            '画面上の特徴馬構造体にセット
            If RstcSAIKIN_JYUSYO_INFO.SaikinJyusyoid.Year.Trim.ToString <> "0000" Then
                ' The slot is stored before the labels are filled, so a later click on these
                ' labels finds matching link data.
                MstcRACE_INF(VintKbn).DataKubun = strData
                MstcRACE_INF(VintKbn).MstcRACE_ID = RstcSAIKIN_JYUSYO_INFO.SaikinJyusyoid
                MstcRACE_INF(VintKbn).RaceName = strRace
                MstcRACE_INF(VintKbn).KettoNum = RstcSAIKIN_JYUSYO_INFO.KettoNum.Trim.ToString

                MstcRACE_INF(VintKbn).UmaName = RstcSAIKIN_JYUSYO_INFO.Bamei.Trim.ToString

                RlblDate.Text = strRaceInf.Nichiji
                ' Each label's Tag holds the slot number as text, for example "2" for slot 2. This
                ' ties the label back to MstcRACE_INF.
                RlblDate.Tag = VintKbn.ToString

                RlblGrade.Text = strRaceInf.Grade
                RlblGrade.ForeColor = strRaceInf.GradeColor
                RlblGrade.Tag = VintKbn.ToString

                RlblRece.Text = strName
                RlblRece.Tag = VintKbn.ToString

                RlblShussou.Text = strRaceInf.Shussou
                RlblShussou.Tag = VintKbn.ToString

                RlblChaku.Text = strRaceInf.Chakujun
                RlblChaku.Tag = VintKbn.ToString

                RlblUma.Text = RstcSAIKIN_JYUSYO_INFO.Bamei.Trim.ToString
                RlblUma.Tag = VintKbn.ToString

                'リンク用にカーソル変更
                Call GsbSetLinkCursor(RlblRece, True)

                ' Race labels always get the link cursor. The start-count, placing and horse-name
                ' labels get it only when a pedigree number exists, because the horse link needs
                ' one.
                Call GsbSetLinkCursor(RlblDate, True)
                Call GsbSetLinkCursor(RlblGrade, True)
                If MstcRACE_INF(VintKbn).KettoNum <> "" Then
                    Call GsbSetLinkCursor(RlblShussou, True)
                    Call GsbSetLinkCursor(RlblChaku, True)
                    Call GsbSetLinkCursor(RlblUma, True)
                End If

                'ツールチップの設定
                MsbSetToolTip(RlblRece, 100, 100, 2000, strSeiseki)
            Else
                'データがない場合
                If VintKbn = 4 Then
                    RlblDate.Text = "無し"
                End If
            End If
            ' True is also returned for an empty record. False is returned only for the retry
            ' case.
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region


#Region "スプリットコンテナ操作"

    ''' <summary>
    ''' 成績情報画面作成（平坦）
    ''' </summary>
    ''' <param name="VintKbn">芝ダート障害区分</param>
    ''' <param name="RobjPnll">パネルオブジェクト</param>
    ''' <param name="VstrFormNm">ロードするフォーム名</param>
    ''' <param name="RstcHON_ZEN_RUIKEISEI_INFO">本賞金制度レース型</param>
    ''' <param name="RfrmDBS0011">RfrmDBS0011</param>
    ''' <remarks></remarks>
    Private Sub MsbInitSeisekiHiraSyo(ByVal VintKbn As Integer,
                                      ByRef RobjPnll As SplitContainer,
                                      ByVal VstrFormNm As String,
                                      ByRef RstcHON_ZEN_RUIKEISEI_INFO As HON_ZEN_RUIKEISEI_INFO,
                                      ByRef RfrmDBS0011 As frmDBS0011)
        Dim intCnt As Integer
        Try
            'フォーム初期化&表示
            RfrmDBS0011 = New frmDBS0011
            RfrmDBS0011.SyoriKbn = VintKbn                                      '処理区分(芝ダート障害区分)
            RfrmDBS0011.HonZenRuikei = RstcHON_ZEN_RUIKEISEI_INFO               '本賞金制度レース型
            RfrmDBS0011.Name = VstrFormNm                                       'フォーム名はsetname
            RfrmDBS0011.Owner = Me                                              '親フォーム指定

            '読み込み先画面に成績情報を渡す
            If RfrmDBS0011.GfnShowFormSubMain() Then '成功

                'オーナー画面（フォームが結合された画面）
                'パネル（Name="pnlHon"）

                'パネルのフォームを破棄
                If RobjPnll.Panel2.Controls.Count <> 0 Then
                    For intCnt = RobjPnll.Panel2.Controls.Count - 1 To 0 Step -1
                        If (RobjPnll.Panel2.Controls(intCnt).Name = VstrFormNm) Then
                            RobjPnll.Panel2.Controls(intCnt).Dispose()
                            Exit For
                        End If
                    Next intCnt
                End If
                'フォーム遷移
                GsPanelFrmTransition(Me, RfrmDBS0011, RobjPnll.Name)
            Else 'リトライ時は、タイマーを発動
                'リトライフラグON
                RetryFlag = True
                RfrmDBS0011.Close()
                RfrmDBS0011.Dispose()
                RfrmDBS0011 = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' 成績情報画面作成(距離別着回数)
    ''' </summary>
    ''' <param name="VintKbn">芝ダート障害区分</param>
    ''' <param name="RobjPnll">パネルオブジェクト</param>
    ''' <param name="VstrFormNm">ロードするフォーム名</param>
    ''' <param name="RstcHON_ZEN_RUIKEISEI_INFO">本賞金制度レース型</param>
    ''' <param name="RfrmDBS0012">RfrmDBS0012</param>
    ''' <remarks></remarks>
    Private Sub MsbInitSeisekiKyori(ByVal VintKbn As Integer,
                                    ByRef RobjPnll As SplitContainer,
                                    ByVal VstrFormNm As String,
                                    ByRef RstcHON_ZEN_RUIKEISEI_INFO As HON_ZEN_RUIKEISEI_INFO,
                                    ByRef RfrmDBS0012 As frmDBS0012)
        Dim strChakukaiInf() As clsMasterCom.CHAKUKAI_INFO
        Dim intKyoriBetsuCnt As Integer
        Dim intChakuKaiCnt As Integer
        Dim intCnt As Integer
        Try
            '成績情報を編集
            ReDim strChakukaiInf(RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori.Count - 1)

            For intKyoriBetsuCnt = 0 To RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori.Count - 1
                ReDim strChakukaiInf(intKyoriBetsuCnt).Chakukaisu(RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori(intKyoriBetsuCnt).Chakukaisu.Count - 1)
                For intChakuKaiCnt = 0 To RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori(intKyoriBetsuCnt).Chakukaisu.Count - 1
                    '登録
                    strChakukaiInf(intKyoriBetsuCnt).Chakukaisu(intChakuKaiCnt) = RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori(intKyoriBetsuCnt).Chakukaisu(intChakuKaiCnt)
                Next intChakuKaiCnt
            Next intKyoriBetsuCnt

            'フォーム初期化&表示
            RfrmDBS0012 = New frmDBS0012
            ' The child always receives 1 as its processing kind in this method, whatever VintKbn
            ' holds.
            RfrmDBS0012.SyoriKbn = 1                                            '処理区分(芝ダート障害区分)
            RfrmDBS0012.ChakuKaiTitle = "距離別着回数"                              '表題設定
            RfrmDBS0012.ChakuKaiColumn = MstrKyoriBetsu                         '距離別着回数用マスター
            RfrmDBS0012.ChakuKai = strChakukaiInf                               '着回数構造体
            RfrmDBS0012.Name = VstrFormNm                                       'フォーム名はsetname
            RfrmDBS0012.Owner = Me                                              '親フォーム指定

            '読み込み先画面に成績情報を渡す
            If RfrmDBS0012.GfnShowFormSubMain() Then '成功

                'オーナー画面（フォームが結合された画面）
                'パネル（Name="pnlHon"）

                'パネルのフォームを破棄
                If RobjPnll.Panel2.Controls.Count <> 0 Then
                    For intCnt = RobjPnll.Panel2.Controls.Count - 1 To 0 Step -1
                        If (RobjPnll.Panel2.Controls(intCnt).Name = VstrFormNm) Then
                            RobjPnll.Panel2.Controls(intCnt).Dispose()
                            ' The new form's name, VstrFormNm, must match the view buttons' Tag
                            ' values, or MsbSwitchSeisekiJohoInf cannot find it.
                            Exit For
                        End If
                    Next intCnt
                End If
                'フォーム遷移
                GsPanelFrmTransition(Me, RfrmDBS0012, RobjPnll.Name)
            Else 'リトライ時は、タイマーを発動
                'リトライフラグON
                RetryFlag = True
                RfrmDBS0012.Close()
                RfrmDBS0012.Dispose()
                RfrmDBS0012 = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "ツールチップ生成"

    ''' <summary>
    ''' ボタンへのツールチップを表示
    ''' </summary>
    ''' <param name="RobjSet">ツールチップセットするオブジェクト</param>
    ''' <param name="VintInitialDelay">InitialDelay</param>
    ''' <param name="VintReshowDelay">ReshowDelay</param>
    ''' <param name="VintAutoPopDelay">AutoPopDelay</param>
    ''' <param name="VstrBuff">表示する文字列</param>
    ''' <remarks></remarks>
    Private Sub MsbSetToolTip(ByRef RobjSet As Object,
                             ByVal VintInitialDelay As Integer,
                             ByVal VintReshowDelay As Integer,
                             ByVal VintAutoPopDelay As Integer,
                             ByVal VstrBuff As String)
        Try

            ' Empty text skips everything, so the control keeps any tooltip it already had. The
            ' delays belong to the shared TlpBtn, so they apply to every control using it.
            If VstrBuff <> "" Then
                'ツールチップの表示方法の初期値(マウスをポインタがコントロール内にある時)を設定
                TlpBtn.InitialDelay = VintInitialDelay
                'ツールチップが表示されている時に、別のツールチップを表示するまでの時間
                TlpBtn.ReshowDelay = VintReshowDelay
                '一定時間表示したときにツールチップを非表示にする時間をセット
                TlpBtn.AutoPopDelay = VintAutoPopDelay

                'ツールチップの表示
                TlpBtn.SetToolTip(RobjSet, VstrBuff)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "フォーム再読込・再表示"

    ''' <summary>
    ''' 表内容のスイッチ
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbSwitchJohoInf()
        Try
            'ボタンの表示・非表示
            Call GsbChngAMSButton(btnHon, MstcHon.Seiseki)
            Call GsbChngAMSButton(btnZen, MstcZen.Seiseki)
            Call GsbChngAMSButton(btnRui, MstcRui.Seiseki)

            If MstcHon.Seiseki = True Then
                pnlHon.Visible = True
            Else
                pnlHon.Visible = False
            End If

            If MstcZen.Seiseki = True Then
                pnlZen.Visible = True
            Else
                pnlZen.Visible = False
            End If

            If MstcRui.Seiseki = True Then
                pnlRui.Visible = True
            Else
                pnlRui.Visible = False
            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub MsbSwitchSeisekiJohoInf(ByVal VstcSelectBtn As stcSelectBtn,
                                        ByRef RspcSeiseki As SplitContainer,
                                        ByRef RbtnHeichi As AMSControl.AMSButton,
                                        ByRef RbtnShogai As AMSControl.AMSButton,
                                        ByRef RbtnKyori As AMSControl.AMSButton)
        Try
            Dim ctlTarget As Control
            Dim strTag As String = ""
            Call GsbChngAMSButton(RbtnHeichi, VstcSelectBtn.Heichi)
            Call GsbChngAMSButton(RbtnShogai, VstcSelectBtn.Shogai)
            Call GsbChngAMSButton(RbtnKyori, VstcSelectBtn.Kyori)

            ' Later checks overwrite earlier ones, so if several flags are set, Kyori wins over
            ' Shogai, and Shogai wins over Heichi.
            If VstcSelectBtn.Heichi = True Then
                strTag = RbtnHeichi.Tag
            End If
            If VstcSelectBtn.Shogai = True Then
                strTag = RbtnShogai.Tag
            End If
            If VstcSelectBtn.Kyori = True Then
                strTag = RbtnKyori.Tag
            End If

            If strTag <> "" Then
                ' The button's Tag is looked up by name among Panel2's children. If no child has
                ' that name, the lookup returns Nothing and BringToFront throws, which reaches the
                ' caller.
                ctlTarget = RspcSeiseki.Panel2.Controls(strTag)
                ctlTarget.BringToFront()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' フォーム再読込処理
    ''' </summary>
    ''' <returns>読込結果(True=成功 False=失敗)</returns>
    ''' <remarks></remarks>
    Public Overrides Function GfnReloadMain() As Boolean
        Try
            Try

                '描画停止
                Me.SuspendLayout()
                Me.Cursor = Cursors.WaitCursor

                '一旦読み込み中の情報想定
                Call GfnShowForm()

                '表内容のスイッチ
                Call MsbSwitchJohoInf()

                '選択されているボタンを押して、成績情報を表示
                Call MsbSwitchSeisekiJohoInf(MstcHon, spcHon, btnHonHeichi, btnHonShogai, btnHonKyori)
                ' The same routine runs for each of the three sections, with that section's flag
                ' structure, split container and three view buttons.
                Call MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)
                Call MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)

                If ReloadFlag = True Then
                    'リロードフラグOFF
                    ReloadFlag = False

                End If

            Catch ex As Exception
                Throw ex

            End Try

        Finally
            '再表示必須
            Me.Cursor = Cursors.Default
            '描画再開
            Call Me.ResumeLayout()

        End Try

        ' True is returned whenever no exception escapes. Exceptions propagate after the Finally
        ' block has restored the cursor and layout.
        Return True

    End Function

#End Region


End Class
