' Shows one trainer's master record on a child form of frmUmaMain: basic details, deletion and
' creation dates, up to three recent graded-stakes wins, and this-year, previous-year and career
' results. Code must be set first, because GfnShowFormMain clears the screen with MsbInitForm and
' then fills it through MfnSelectJV_CH_CHOKYOSI. That fill stores each win in MstcRACE_INF and
' tags its labels with the slot index, which the double-click handlers read back to open the race
' or horse. Each of the three result periods owns a SplitContainer holding three child forms,
' which are created again on every load. The MstcHon, MstcZen and MstcRui flags decide which panel
' is visible and which child form is brought to the front.
Imports UmaJVData

Public Class frmDBS0040

    ''' <summary>
    ''' Filled only from the fetched record's ChokyosiName. Load passes it to the parent form, so it
    ''' must be at least "" (set by MsbInitForm) before Load runs.
    ''' </summary>
    Private MstrCode As String                  '調教師コード
    Private MstrName As String                  '調教師名
    Private MdtdgvJyushoShori As New DataTable  '主な重賞勝利DataGridView用データソース
    ''' <summary>
    ''' Six column headings, indexes 0 to 5, filled by MsbInitForm and handed to every
    ''' distance/finish-count child form as its column labels.
    ''' </summary>
    Private MstrKyoriBetsu(5) As String         '距離別
    ''' <summary>
    ''' Three win slots, indexes 0 to 2, matching the three label rows. The labels carry the slot
    ''' index in Tag, and MsbSendLinkFrom reads the race ID, race name and horse from here.
    ''' </summary>
    Private MstcRACE_INF(2) As stcRACE_INF      '重賞勝利DataTable保持用(１年ごと)
    ''' <summary>
    ''' In each of these three, Seiseki says whether that period's panel is shown, and
    ''' Heichi/Shogai/Kyori say which of its three child forms is in front. The click handlers keep
    ''' exactly one of each group True. MsbInitForm never resets them, so a reload keeps the user's
    ''' choice.
    ''' </summary>
    Private MstcHon As stcSelectBtn             '本年の表示対象区分
    Private MstcZen As stcSelectBtn             '前年の表示対象区分
    Private MstcRui As stcSelectBtn             '累計の表示対象区分

    ''' <summary>
    ''' These nine fields are written through the ByRef parameter of MsbInitSeisekiHiraSyo or
    ''' MsbInitSeisekiKyori. A field becomes Nothing when its child form fails to show.
    ''' </summary>
    Private MfrmHonHirachi As frmDBS0011        '本年 平地成績用フォーム
    Private MfrmHonShogai As frmDBS0011         '本年 障害成績用フォーム
    Private MfrmHonKyori As frmDBS0012          '本年 距離／着回数用フォーム
    Private MfrmZenHirachi As frmDBS0011        '前年 平地成績用フォーム
    Private MfrmZenShogai As frmDBS0011         '前年 障害成績用フォーム
    Private MfrmZenKyori As frmDBS0012          '前年 距離／着回数用フォーム
    Private MfrmRuiHirachi As frmDBS0011        '累計 平地成績用フォーム
    Private MfrmRuiShogai As frmDBS0011         '累計 障害成績用フォーム
    Private MfrmRuiKyori As frmDBS0012          '累計 距離／着回数用フォーム

    'レース情報を保持する構造体
    Private Structure stcRACE_INF
        ''' <summary>
        ''' Holds the data kind (passed on when opening a race), the race ID, the display race name,
        ''' the horse's registration number and the horse name for one win slot.
        ''' </summary>
        Dim DataKubun As String
        Dim MstcRACE_ID As JVLink_Stluct.RACE_ID
        Dim RaceName As String
        Dim KettoNum As String
        Dim UmaName As String

        ''' <summary>
        ''' Blanking RaceName and UmaName makes MsbSendLinkFrom fall through all of its branches, so
        ''' double-clicking an unused slot opens nothing.
        ''' </summary>
        Sub Initialize()
            DataKubun = ""
            MstcRACE_ID.Year = "" : MstcRACE_ID.MonthDay = "" : MstcRACE_ID.JyoCD = "" : MstcRACE_ID.Kaiji = "" : MstcRACE_ID.Nichiji = "" : MstcRACE_ID.RaceNum = ""
            RaceName = ""
            KettoNum = ""
            UmaName = ""
        End Sub
    End Structure

    '表示対象区分を保持する構造体
    Private Structure stcSelectBtn
        ''' <summary>
        ''' A Boolean set for one result period. Because it is a Structure, MsbSwitchSeisekiJohoInf
        ''' gets a copy and only reads it; the click handlers change the fields directly.
        ''' </summary>
        Dim Seiseki As Boolean
        Dim Heichi As Boolean
        Dim Shogai As Boolean
        Dim Kyori As Boolean

        Sub Initialize()
            Seiseki = False
            Heichi = False
            Shogai = False
            Kyori = False
        End Sub
    End Structure


    'メインフォームに渡す為の調教師コード
    '　<パラメータ>
    '　なし
    '
    '　【返り値】
    '　Public  　  :MstrCode As String   調教師コード
    Public Property Code As String
        Get
            ' MfnSelectJV_CH_CHOKYOSI looks up the trainer with this value, so it has to be
            ' assigned before GfnShowFormMain is called.
            Return MstrCode
        End Get

        Set(ByVal value As String)
            MstrCode = value
        End Set
    End Property


    ''' <summary>
    ''' Runs after the data has been loaded, since it uses MstrName. The simulated clicks start from
    ''' all-False flags, so each one passes its handler's guard and acts.
    ''' </summary>
    Private Sub frmDBS0040_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Registers this window with the main form under its own Name, the literal 調教師 and the
            ' trimmed trainer name. If MstrName were still Nothing, Trim would throw and GsbError
            ' would report it.
            CType(Me.ParentForm, frmUmaMain).GbsAddFormBtn(Me.Name, "調教師", MstrName.Trim())
            Me.SuspendLayout()

            ' Career and previous year get their flat-race form brought to the front first. btnHon
            ' then makes this year the only visible panel, leaving the other two hidden with flat
            ' already chosen, and btnHonHeichi picks flat for this year.
            btnRuiHeichi.PerformClick()
            btnZenHeichi.PerformClick()
            btnHon.PerformClick()
            btnHonHeichi.PerformClick()
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：重賞勝利ラベルダブルクリックイベント
    '　　　：ジャンプリストより選択になったレースを表示する
    '　引数：sender  As Object              イベント発生オブジェクト情報
    '　　　：e       As MouseEventArgs      マウスイベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub lblRaceInf_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblJushoShoriRace1.MouseDoubleClick, lblJushoShoriRace2.MouseDoubleClick, _
                                                                                           lblJushoShoriRace3.MouseDoubleClick, _
                                                                                           lblJushoShoriDate1.MouseDoubleClick, lblJushoShoriDate2.MouseDoubleClick, _
                                                                                           lblJushoShoriDate3.MouseDoubleClick, _
                                                                                           lblJushoShoriGrade1.MouseDoubleClick, lblJushoShoriGrade2.MouseDoubleClick, _
                                                                                           lblJushoShoriGrade3.MouseDoubleClick

        ' Receives the slot index parsed from the clicked label's Tag.
        Dim intIndex As Integer

        Try

            '2重起動チェック
            If GfnIsCheckWatchEvent() = True Then
                Exit Sub
            End If

            If e.Button <> Windows.Forms.MouseButtons.Left Then
                'マウス左ボタン以外押下の場合は、何もしない
                Exit Sub
            End If

            ' MsbInitForm sets every win label's Tag to "", so an empty row fails TryParse and
            ' nothing happens. A filled row carries "0", "1" or "2" from MfnSetDataJyushoShori.
            Dim strTag As String = CType(sender, AMSControl.AMSLabel).Tag.ToString()
            ' A Tag of "1", for example, parses to 1 and selects MstcRACE_INF(1), the second row.
            If Integer.TryParse(strTag, intIndex) = True Then
                'マウスの左ボタンの場合、ジャンプリストウィンドウオープン

                If intIndex >= 0 Then
                    'マスタコード、マスタ名称をセット
                    Call MsbSendLinkFrom(1, intIndex)
                End If
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        End Try

    End Sub


    '******************************************************************************
    '　機能：馬名ラベルダブルクリックイベント
    '　　　：ジャンプリストより選択になったレースに出走した馬を表示する
    '　引数：sender  As Object              イベント発生オブジェクト情報
    '　　　：e       As MouseEventArgs      マウスイベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub lblUmaInf_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblJushoShoriUma1.MouseDoubleClick, _
                                                                                       lblJushoShoriUma2.MouseDoubleClick, _
                                                                                       lblJushoShoriUma3.MouseDoubleClick, _
                                                                                       lblJushoShoriShussou1.MouseDoubleClick, lblJushoShoriShussou2.MouseDoubleClick, _
                                                                                       lblJushoShoriShussou3.MouseDoubleClick, _
                                                                                       lblJushoShoriChaku1.MouseDoubleClick, lblJushoShoriChaku2.MouseDoubleClick, _
                                                                                        lblJushoShoriChaku3.MouseDoubleClick

        ' Receives the slot index parsed from the clicked label's Tag.
        Dim intIndex As Integer

        Try
            '2重起動チェック
            If GfnIsCheckWatchEvent() = True Then
                Exit Sub
            End If

            If e.Button <> Windows.Forms.MouseButtons.Left Then
                'マウス左ボタン以外押下の場合は、何もしない
                Exit Sub
            End If

            ' The horse, runner-count and finish labels use the same Tag scheme as the race
            ' labels. Empty rows therefore do nothing, and a filled row passes its slot number.
            Dim strTag As String = CType(sender, AMSControl.AMSLabel).Tag.ToString()
            If Integer.TryParse(strTag, intIndex) = True Then
                'マウスの左ボタンの場合、ジャンプリストウィンドウオープン

                If intIndex >= 0 Then
                    'マスタコード、マスタ名称をセット
                    Call MsbSendLinkFrom(2, intIndex)
                End If
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        End Try

    End Sub


    '******************************************************************************
    '　機能：本年年度セットボタンクリック処理
    '　　　：年度切り替えボタンにより切り替えがあった場合に、全てのモジュールの
    '　　　：年度を切り替わった年度に切り替える

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnHon_Click(sender As System.Object, e As System.EventArgs) Handles btnHon.Click
        ' Switches the visible result period to this year. The guard makes a click on the period
        ' already shown do nothing.
        Try
            Me.SuspendLayout()

            If MstcHon.Seiseki = False Then                                              '本年チェック状態が変更された
                ' Setting all three flags together keeps exactly one period selected.
                ' MsbSwitchJohoInf relies on this to show a single panel.
                MstcHon.Seiseki = True : MstcZen.Seiseki = False : MstcRui.Seiseki = False
                Call MsbSwitchJohoInf()                                                 '表示状態を変更する
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    '******************************************************************************
    '　機能：前年年度セットボタンクリック処理
    '　　　：年度切り替えボタンにより切り替えがあった場合に、全てのモジュールの
    '　　　：年度を切り替わった年度に切り替える
    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnZen_Click(sender As System.Object, e As System.EventArgs) Handles btnZen.Click
        ' Same pattern as btnHon_Click, but for the previous-year period.
        Try
            Me.SuspendLayout()

            If MstcZen.Seiseki = False Then                                              '前年チェック状態が変更された
                MstcHon.Seiseki = False : MstcZen.Seiseki = True : MstcRui.Seiseki = False
                Call MsbSwitchJohoInf()                                                 '表示状態を変更する
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    '******************************************************************************
    '　機能：累計年度セットボタンクリック処理
    '　　　：年度切り替えボタンにより切り替えがあった場合に、全てのモジュールの
    '　　　：年度を切り替わった年度に切り替える
    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnRui_Click(sender As System.Object, e As System.EventArgs) Handles btnRui.Click
        ' Same pattern as btnHon_Click, but for the career period.
        Try
            Me.SuspendLayout()

            If MstcRui.Seiseki = False Then                                              '累計チェック状態が変更された
                MstcHon.Seiseki = False : MstcZen.Seiseki = False : MstcRui.Seiseki = True
                Call MsbSwitchJohoInf()                                                 '表示状態を変更する
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try
    End Sub


    '******************************************************************************
    '　機能：本年平地判定ボタンクリック処理
    '　　　：本年が選択されていた場合に、本年成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う
    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnHonHeichi_Click(sender As System.Object, e As EventArgs) Handles btnHonHeichi.Click
        ' Chooses the flat-race child form inside this year's panel. Nothing happens if flat is
        ' already in front.
        Try
            Me.SuspendLayout()

            If MstcHon.Heichi = False Then                                               '平地チェック状態が変更された
                ' One of the three view flags stays True. MsbSwitchSeisekiJohoInf picks the panel
                ' name from whichever flag is set.
                MstcHon.Heichi = True : MstcHon.Shogai = False : MstcHon.Kyori = False
                Call MsbSwitchSeisekiJohoInf(MstcHon, spcHon, btnHonHeichi, btnHonShogai, btnHonKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：本年障害判定ボタンクリック処理
    '　　　：本年が選択されていた場合に、本年成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnHonShogai_Click(sender As System.Object, e As System.EventArgs) Handles btnHonShogai.Click
        ' Chooses the steeplechase child form inside this year's panel. Nothing happens if it is
        ' already in front.
        Try
            Me.SuspendLayout()

            If MstcHon.Shogai = False Then                                               '障害チェック状態が変更された
                MstcHon.Heichi = False : MstcHon.Shogai = True : MstcHon.Kyori = False
                Call MsbSwitchSeisekiJohoInf(MstcHon, spcHon, btnHonHeichi, btnHonShogai, btnHonKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：本年距離・着回数判定ボタンクリック処理
    '　　　：本年が選択されていた場合に、本年成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnHonKyori_Click(sender As System.Object, e As System.EventArgs) Handles btnHonKyori.Click
        ' Chooses the distance/finish-count child form inside this year's panel. Nothing happens
        ' if it is already in front.
        Try
            Me.SuspendLayout()

            If MstcHon.Kyori = False Then                                                '距離・着回数チェック状態が変更された
                MstcHon.Heichi = False : MstcHon.Shogai = False : MstcHon.Kyori = True
                Call MsbSwitchSeisekiJohoInf(MstcHon, spcHon, btnHonHeichi, btnHonShogai, btnHonKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：前年平地判定ボタンクリック処理
    '　　　：前年が選択されていた場合に、前年成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnZenHeichi_Click(sender As System.Object, e As System.EventArgs) Handles btnZenHeichi.Click
        ' Previous-year counterpart of btnHonHeichi_Click. It works on MstcZen and spcZen.
        Try
            Me.SuspendLayout()

            If MstcZen.Heichi = False Then                                               '平地チェック状態が変更された
                MstcZen.Heichi = True : MstcZen.Shogai = False : MstcZen.Kyori = False
                Call MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：前年障害判定ボタンクリック処理
    '　　　：前年が選択されていた場合に、前年成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnZenShogai_Click(sender As System.Object, e As System.EventArgs) Handles btnZenShogai.Click
        ' Previous-year counterpart of btnHonShogai_Click. It works on MstcZen and spcZen.
        Try
            Me.SuspendLayout()

            If MstcZen.Shogai = False Then                                               '障害チェック状態が変更された
                MstcZen.Heichi = False : MstcZen.Shogai = True : MstcZen.Kyori = False
                Call MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：前年距離・着回数判定ボタンクリック処理
    '　　　：前年が選択されていた場合に、前年成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnZenKyori_Click(sender As System.Object, e As System.EventArgs) Handles btnZenKyori.Click
        ' Previous-year counterpart of btnHonKyori_Click. It works on MstcZen and spcZen.
        Try
            Me.SuspendLayout()

            If MstcZen.Kyori = False Then                                                '距離・着回数チェック状態が変更された
                MstcZen.Heichi = False : MstcZen.Shogai = False : MstcZen.Kyori = True
                Call MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：累計平地判定ボタンクリック処理
    '　　　：累計が選択されていた場合に、累計成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnRuiHeichi_Click(sender As System.Object, e As System.EventArgs) Handles btnRuiHeichi.Click
        ' Career counterpart of btnHonHeichi_Click. It works on MstcRui and spcRui.
        Try
            Me.SuspendLayout()

            If MstcRui.Heichi = False Then                                               '平地チェック状態が変更された
                MstcRui.Heichi = True : MstcRui.Shogai = False : MstcRui.Kyori = False
                Call MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：累計障害判定ボタンクリック処理
    '　　　：累計が選択されていた場合に、累計成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnRuiShogai_Click(sender As System.Object, e As System.EventArgs) Handles btnRuiShogai.Click
        ' Career counterpart of btnHonShogai_Click. It works on MstcRui and spcRui.
        Try
            Me.SuspendLayout()

            If MstcRui.Shogai = False Then                                               '障害チェック状態が変更された
                MstcRui.Heichi = False : MstcRui.Shogai = True : MstcRui.Kyori = False
                Call MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try

    End Sub

    '******************************************************************************
    '　機能：累計距離・着回数判定ボタンクリック処理
    '　　　：累計が選択されていた場合に、累計成績情報の平地、障害、距離・着回数
    '　　　：のどれを表示するかの切り替えを行う

    '　引数：sender  As Object      オブジェクト情報
    '　　　：e       As EvntArgs    イベント情報
    '　戻値：無し
    '******************************************************************************
    Private Sub btnRuiKyori_Click(sender As System.Object, e As System.EventArgs) Handles btnRuiKyori.Click
        ' Career counterpart of btnHonKyori_Click. It works on MstcRui and spcRui.
        Try
            Me.SuspendLayout()

            If MstcRui.Kyori = False Then                                                '距離・着回数チェック状態が変更された
                MstcRui.Heichi = False : MstcRui.Shogai = False : MstcRui.Kyori = True
                Call MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)  '表示状態を変更する
            End If
        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            Me.ResumeLayout()
        End Try
    End Sub


    '******************************************************************************
    '　機能：フォームの初期表示ロジック
    '　引数：なし
    '　戻値：成功 = True ／ 失敗 = False
    '******************************************************************************
    Public Overrides Function GfnShowFormMain() As Boolean

        ' Clearing must come before the fetch. The fetch fills only the labels and slots that have
        ' data, so anything not cleared would keep values from an earlier trainer.
        Try
            ' Returning through the function name gives False when the record lookup fails.
            ' Exceptions are passed up to the caller rather than reported here.
            GfnShowFormMain = False

            'フォーム初期化
            Call MsbInitForm()

            'レコードセット
            If MfnSelectJV_CH_CHOKYOSI() = False Then Exit Function

        Catch ex As Exception
            Throw ex
        End Try

        Return True

    End Function

    '******************************************************************************
    '　機能：フォーム初期化
    '　　　：フォームを初期化する。
    '　引数：なし
    '　戻値：無し
    '******************************************************************************
    Private Sub MsbInitForm()

        ' Loop counter for resetting the three win slots.
        Dim i As Integer

        ' Every Text and Tag here is blanked so that rows the new record leaves empty show nothing
        ' and ignore double-clicks.
        Try
            '調教師名
            MstrName = ""

            '抹消情報
            lblDelDate.Text = ""
            lblMakeDate.Text = ""

            '調教師基本
            lblName.Text = ""
            lblNameEng.Text = ""
            lblIssueDate.Text = ""
            lblBirthDate.Text = ""
            lblSex.Text = ""

            '主な重賞勝利
            lblJushoShoriDate1.Text = "" : lblJushoShoriDate1.Tag = ""
            lblJushoShoriGrade1.Text = "" : lblJushoShoriGrade1.Tag = ""
            lblJushoShoriRace1.Text = "" : lblJushoShoriRace1.Tag = ""
            lblJushoShoriShussou1.Text = "" : lblJushoShoriShussou1.Tag = ""
            lblJushoShoriChaku1.Text = "" : lblJushoShoriChaku1.Tag = ""
            lblJushoShoriUma1.Text = "" : lblJushoShoriUma1.Tag = ""

            lblJushoShoriDate2.Text = "" : lblJushoShoriDate2.Tag = ""
            lblJushoShoriGrade2.Text = "" : lblJushoShoriGrade2.Tag = ""
            lblJushoShoriRace2.Text = "" : lblJushoShoriRace2.Tag = ""
            lblJushoShoriShussou2.Text = "" : lblJushoShoriShussou2.Tag = ""
            lblJushoShoriChaku2.Text = "" : lblJushoShoriChaku2.Tag = ""
            lblJushoShoriUma2.Text = "" : lblJushoShoriUma2.Tag = ""

            lblJushoShoriDate3.Text = "" : lblJushoShoriDate3.Tag = ""
            lblJushoShoriGrade3.Text = "" : lblJushoShoriGrade3.Tag = ""
            lblJushoShoriRace3.Text = "" : lblJushoShoriRace3.Tag = ""
            lblJushoShoriShussou3.Text = "" : lblJushoShoriShussou3.Tag = ""
            lblJushoShoriChaku3.Text = "" : lblJushoShoriChaku3.Tag = ""
            lblJushoShoriUma3.Text = "" : lblJushoShoriUma3.Tag = ""

            '成績情報・本年
            pnlHon.Visible = True : pnlHon.Dock = DockStyle.Fill
            spcHon.Dock = DockStyle.Fill
            ' Each button's Tag is used twice: as the Name of the child form built for that view,
            ' and as the key MsbSwitchSeisekiJohoInf uses to find that form in Panel2 and bring it
            ' forward.
            btnHonHeichi.Tag = "frmDBS001101"
            btnHonShogai.Tag = "frmDBS001102"
            btnHonKyori.Tag = "frmDBS001203"
            '成績情報・前年
            pnlZen.Visible = True : pnlZen.Dock = DockStyle.Fill
            spcZen.Dock = DockStyle.Fill
            btnZenHeichi.Tag = "frmDBS001111"
            btnZenShogai.Tag = "frmDBS001112"
            btnZenKyori.Tag = "frmDBS001213"
            '成績情報・累計
            pnlRui.Visible = True : pnlRui.Dock = DockStyle.Fill
            spcRui.Dock = DockStyle.Fill
            btnRuiHeichi.Tag = "frmDBS001121"
            btnRuiShogai.Tag = "frmDBS001122"
            btnRuiKyori.Tag = "frmDBS001223"

            ' Element order is the column order shown by each distance/finish-count child form.
            MstrKyoriBetsu(0) = "芝1600ｍ以下"
            MstrKyoriBetsu(1) = "芝2200ｍ以下"
            MstrKyoriBetsu(2) = "芝2200ｍ超"
            MstrKyoriBetsu(3) = "ダート1600ｍ以下"
            MstrKyoriBetsu(4) = "ダート2200ｍ以下"
            MstrKyoriBetsu(5) = "ダート2200ｍ超"

            '重賞勝利の構造体初期化
            For i = 0 To 2
                ' Clears race IDs, names and horses so that slots the record does not fill stay
                ' blank for MsbSendLinkFrom.
                MstcRACE_INF(i).Initialize()
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '******************************************************************************
    '　機能：トレーナー情報マスタからのレコードセット
    '　引数：なし
    '　戻値：成功 = True ／ 失敗 = False
    '******************************************************************************
    Private Function MfnSelectJV_CH_CHOKYOSI() As Boolean

        ' Filled by the lookup call with the trainer's full master record.
        Dim RstcJVCHOKYOSI As JVLink_Stluct.JV_CH_CHOKYOSI

        Try
            MfnSelectJV_CH_CHOKYOSI = False
            ' The lookup fills the structure. On False the function exits with its earlier False
            ' result, and no label is touched.
            RstcJVCHOKYOSI = Nothing

            'トレーナー情報マスタレコードセット
            If clsMasterCom.GfnSelectJV_CH_CHOKYOSI(MstrCode, RstcJVCHOKYOSI, Me) = False Then Exit Function

            '削除区分
            lblDelDate.Text = GfnSetFormaDelDate(RstcJVCHOKYOSI.DelKubun, RstcJVCHOKYOSI.DelDate)
            '作成年月日
            lblMakeDate.Text = GfnSetFormatMakeDate(RstcJVCHOKYOSI.head.MakeDate)

            '調教師名
            MstrName = RstcJVCHOKYOSI.ChokyosiName.Trim.ToString()

            '調教師名
            lblName.Text = MstrName
            '調教師名 (欧字表記)
            lblNameEng.Text = RstcJVCHOKYOSI.ChokyosiNameEng.Trim.ToString()
            '免許交付年月日
            lblIssueDate.Text = GfnSetSlashFormatDate(RstcJVCHOKYOSI.IssueDate)
            '生年月日
            lblBirthDate.Text = GfnSetSlashFormatDate(RstcJVCHOKYOSI.BirthDate)
            '性別
            lblSex.Text = GfnGetSexNm(RstcJVCHOKYOSI.SexCD)
            '東西所属
            Call GsbGetTozaiSyotai(RstcJVCHOKYOSI.TozaiCD, RstcJVCHOKYOSI.Syotai, lblTitleShozoku.Text, lblShozoku.Text)

            '最近の重賞勝利
            If MfnSetDataJyushoShori(0, RstcJVCHOKYOSI.SaikinJyusyo(0), lblJushoShoriDate1, lblJushoShoriGrade1, lblJushoShoriRace1, _
                                     lblJushoShoriShussou1, lblJushoShoriChaku1, lblJushoShoriUma1) = False Then Return False
            ' Rows 2 and 3 repeat row 1 with slots 1 and 2 of the record. Any failed row stops the
            ' load with False before the result forms are built.
            If MfnSetDataJyushoShori(1, RstcJVCHOKYOSI.SaikinJyusyo(1), lblJushoShoriDate2, lblJushoShoriGrade2, lblJushoShoriRace2, _
                                     lblJushoShoriShussou2, lblJushoShoriChaku2, lblJushoShoriUma2) = False Then Return False
            If MfnSetDataJyushoShori(2, RstcJVCHOKYOSI.SaikinJyusyo(2), lblJushoShoriDate3, lblJushoShoriGrade3, lblJushoShoriRace3, _
                                     lblJushoShoriShussou3, lblJushoShoriChaku3, lblJushoShoriUma3) = False Then Return False

            '成績情報・本年
            '抹消の処理
            If RstcJVCHOKYOSI.DelKubun = "1" Then
                ' Uses the retirement wording only when the record is marked deleted and its
                ' TozaiCD is "1" or "2". Any other code keeps the normal wording.
                If RstcJVCHOKYOSI.TozaiCD.Trim.ToString = "1" OrElse RstcJVCHOKYOSI.TozaiCD.Trim.ToString = "2" Then
                    btnHon.Text = "引退年成績" : btnZen.Text = "引退前年成績"
                Else
                    btnHon.Text = "本年成績" : btnZen.Text = "前年成績"
                End If
            Else
                btnHon.Text = "本年成績" : btnZen.Text = "前年成績"
            End If

            '本年
            If RstcJVCHOKYOSI.HonZenRuikei(0).SetYear.Trim.ToString <> "" Then btnHon.Text &= "[" & RstcJVCHOKYOSI.HonZenRuikei(0).SetYear & "年]"
            '前年
            If RstcJVCHOKYOSI.HonZenRuikei(1).SetYear.Trim.ToString <> "" Then btnZen.Text &= "[" & RstcJVCHOKYOSI.HonZenRuikei(1).SetYear & "年]"
            '本年 平地成績
            Call MsbInitSeisekiHiraSyo(1, spcHon, CStr(btnHonHeichi.Tag), RstcJVCHOKYOSI.HonZenRuikei(0), MfrmHonHirachi)
            '本年 障害成績
            Call MsbInitSeisekiHiraSyo(2, spcHon, CStr(btnHonShogai.Tag), RstcJVCHOKYOSI.HonZenRuikei(0), MfrmHonShogai)
            '本年 距離・着回数
            Call MsbInitSeisekiKyori(3, spcHon, CStr(btnHonKyori.Tag), RstcJVCHOKYOSI.HonZenRuikei(0), MfrmHonKyori)
            '前年 平地成績
            Call MsbInitSeisekiHiraSyo(1, spcZen, CStr(btnZenHeichi.Tag), RstcJVCHOKYOSI.HonZenRuikei(1), MfrmZenHirachi)
            '前年 障害成績
            Call MsbInitSeisekiHiraSyo(2, spcZen, CStr(btnZenShogai.Tag), RstcJVCHOKYOSI.HonZenRuikei(1), MfrmZenShogai)
            '前年 距離・着回数
            Call MsbInitSeisekiKyori(3, spcZen, CStr(btnZenKyori.Tag), RstcJVCHOKYOSI.HonZenRuikei(1), MfrmZenKyori)
            '累計 平地成績
            Call MsbInitSeisekiHiraSyo(1, spcRui, CStr(btnRuiHeichi.Tag), RstcJVCHOKYOSI.HonZenRuikei(2), MfrmRuiHirachi)
            '累計 障害成績
            Call MsbInitSeisekiHiraSyo(2, spcRui, CStr(btnRuiShogai.Tag), RstcJVCHOKYOSI.HonZenRuikei(2), MfrmRuiShogai)
            '累計 距離・着回数
            Call MsbInitSeisekiKyori(3, spcRui, CStr(btnRuiKyori.Tag), RstcJVCHOKYOSI.HonZenRuikei(2), MfrmRuiKyori)

            ' Child forms that fail to show do not change this result. They only set RetryFlag.
            Return True

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    '******************************************************************************
    '　機能：主な重賞勝利　DB検索レコードセットデータ画面セット
    '　引数：VintKbn        As Integer           区分(0:最近,1:前年,2:前前年)
    '　　　：RstcSAIKIN_JYUSYO_INFO    As Structure        最近の重賞勝利情報構造体
    '　　　：RlblDate       As AMSControl.AMSLabel       日付出力先ラベル
    '　　　：RlblGrade      As AMSControl.AMSLabel       グレード出力先ラベル
    '　　　：RlblRece       As AMSControl.AMSLabel       レース名出力先ラベル
    '　　　：RlblShussou    As AMSControl.AMSLabel       出走頭数出力先ラベル
    '　　　：RlblChaku      As AMSControl.AMSLabel       着順出力先ラベル
    '　　　：RlblUma        As AMSControl.AMSLabel       馬名出力先ラベル
    '　戻値：成功 = True ／ 失敗 = False
    '******************************************************************************
    Private Function MfnSetDataJyushoShori(ByVal VintKbn As Integer,
                                           ByRef RstcSAIKIN_JYUSYO_INFO As JVLink_Stluct.SAIKIN_JYUSYO_INFO,
                                           ByRef RlblDate As AMSControl.AMSLabel,
                                           ByRef RlblGrade As AMSControl.AMSLabel,
                                           ByRef RlblRece As AMSControl.AMSLabel,
                                           ByRef RlblShussou As AMSControl.AMSLabel,
                                           ByRef RlblChaku As AMSControl.AMSLabel,
                                           ByRef RlblUma As AMSControl.AMSLabel) As Boolean

        ' Filled by clsMasterCom.GfnSetDataJyushoShori with the date, grade, grade colour, runner
        ' count and finish position.
        Dim stcRaceInf As clsMasterCom.MASTER_RACE_INF
        Dim strRaceJoho As String = ""
        Dim strRaceInfKbn As String = ""
        Dim strRace As String = ""
        Dim strToolTip As String = ""

        Try
            ' Start from Nothing so the shared routine always fills a fresh structure.
            stcRaceInf = Nothing

            'レースIDセット
            Call clsMasterCom.GfnSetDataJyushoShori(RstcSAIKIN_JYUSYO_INFO, stcRaceInf, strRaceInfKbn, strRaceJoho, strRace, strToolTip, RetryFlag, Me)
            ' RetryFlag is set by the shared routine. When it is True, this returns False and
            ' MfnSelectJV_CH_CHOKYOSI stops loading.
            If RetryFlag = True Then Return False

            '重賞勝利処理
            If RstcSAIKIN_JYUSYO_INFO.SaikinJyusyoid.Year.Trim.ToString <> "0000" Then
                'レース情報セット
                MstcRACE_INF(VintKbn).DataKubun = strRaceInfKbn
                ' VintKbn is used directly as the index into MstcRACE_INF, so only 0, 1 and 2 are
                ' valid.
                MstcRACE_INF(VintKbn).MstcRACE_ID = RstcSAIKIN_JYUSYO_INFO.SaikinJyusyoid
                MstcRACE_INF(VintKbn).RaceName = strRace
                MstcRACE_INF(VintKbn).KettoNum = RstcSAIKIN_JYUSYO_INFO.KettoNum.Trim.ToString
                MstcRACE_INF(VintKbn).UmaName = RstcSAIKIN_JYUSYO_INFO.Bamei.Trim.ToString
                '日付
                RlblDate.Text = stcRaceInf.Nichiji
                ' Writing the slot number into Tag is what lets the double-click handlers find
                ' this row's MstcRACE_INF entry again.
                RlblDate.Tag = VintKbn.ToString
                'グレード
                RlblGrade.Text = stcRaceInf.Grade
                RlblGrade.ForeColor = stcRaceInf.GradeColor
                RlblGrade.Tag = VintKbn.ToString
                'レース名
                RlblRece.Text = strRaceJoho
                RlblRece.Tag = VintKbn.ToString
                '出走頭数
                RlblShussou.Text = stcRaceInf.Shussou
                RlblShussou.Tag = VintKbn.ToString
                '着順
                RlblChaku.Text = stcRaceInf.Chakujun
                RlblChaku.Tag = VintKbn.ToString
                '馬名
                RlblUma.Text = RstcSAIKIN_JYUSYO_INFO.Bamei.Trim.ToString()
                RlblUma.Tag = VintKbn.ToString

                'レース名
                Call GsbSetLinkCursor(RlblRece, True)
                '日付
                Call GsbSetLinkCursor(RlblDate, True)
                'グレード
                Call GsbSetLinkCursor(RlblGrade, True)

                ' The runner-count, finish and horse labels show as links only when a registration
                ' number exists. Without one there is no horse to open.
                If MstcRACE_INF(VintKbn).KettoNum <> "" Then
                    '出走頭数
                    Call GsbSetLinkCursor(RlblShussou, True)
                    '着順
                    Call GsbSetLinkCursor(RlblChaku, True)
                    '馬名
                    Call GsbSetLinkCursor(RlblUma, True)
                End If

                'ツールチップ
                Call MsbSetToolTip(RlblRece, 100, 100, 2000, strToolTip)

            Else
                ' Only the first row shows 無し when it has no win. Rows 2 and 3 are left blank, so
                ' one "none" line covers the whole section.
                If VintKbn = 0 Then
                    '無しセット
                    RlblDate.Text = "無し"
                End If
            End If


            ' Returns True for both a filled slot and an empty one.
            Return True

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    '******************************************************************************
    '　機能：本年、前年、累計の平地、障害成績セット　（仮）
    '　引数：VintKbn                  As Integer      区分(1:平地,2:障害)
    '　　　：RobjPnll                 As SplitContainer       出力するパネル
    '　　　：VstrFormNm               As String       出力するフォーム識別用名
    '　　　：RstcHON_ZEN_RUIKEISEI_INFO As Structure    成績情報構造体
    '　　　：RfrmDBS0011              As frmDBS0011    出力するパネルに渡すフォーム
    '　戻値：なし
    '******************************************************************************
    Private Sub MsbInitSeisekiHiraSyo(ByVal VintKbn As Integer, _
                                      ByRef RobjPnll As SplitContainer, _
                                      ByVal VstrFormNm As String, _
                                      ByRef RstcHON_ZEN_RUIKEISEI_INFO As JVLink_Stluct.HON_ZEN_RUIKEISEI_INFO, _
                                      ByRef RfrmDBS0011 As frmDBS0011)

        ' Index used to search the panel's existing controls from the end.
        Dim i As Integer

        Try


            ' A new form is created on every call, including reloads. The ByRef parameter stores
            ' it in the matching Mfrm field.
            RfrmDBS0011 = New frmDBS0011
            ' VintKbn goes straight to the child: callers pass 1 for flat and 2 for steeplechase.
            RfrmDBS0011.SyoriKbn = VintKbn
            RfrmDBS0011.HonZenRuikei = RstcHON_ZEN_RUIKEISEI_INFO
            RfrmDBS0011.Name = VstrFormNm
            RfrmDBS0011.Owner = Me
            ' The old form with the same Name is removed only after the new one has shown without
            ' error. A failed reload therefore leaves the earlier form in place.
            If RfrmDBS0011.GfnShowFormSubMain = True Then     '表示時にエラーが発生していない場合

                If Me.spcHon.Panel2.Controls.Count <> 0 Then
                    ' Searches this period's Panel2 from the end and disposes the first control
                    ' whose Name matches, so a reload does not leave two forms under the same key
                    ' for MsbSwitchSeisekiJohoInf.
                    For i = RobjPnll.Panel2.Controls.Count - 1 To 0 Step -1
                        If RobjPnll.Panel2.Controls(i).Name = VstrFormNm Then
                            RobjPnll.Panel2.Controls(i).Dispose()
                            Exit For
                        End If
                    Next i
                End If
                ' Attaches the new form to the panel named after the SplitContainer.
                GsPanelFrmTransition(Me, RfrmDBS0011, RobjPnll.Name)        ' パネルにフォームを割り当てる

            Else
                ' Failure is reported only through RetryFlag. The form is closed and disposed, and
                ' the caller's field is set to Nothing.
                RetryFlag = True
                RfrmDBS0011.Close()
                RfrmDBS0011.Dispose()
                RfrmDBS0011 = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    '******************************************************************************
    '　機能：本年、前年、累計の距離・着回数セット
    '　引数：VintKbn                  As Integer      区分
    '　　　：RobjPnll                 As SplitContainer       出力するパネル
    '　　　：VstrFormNm               As String       出力するフォーム識別用名
    '　　　：RstcHON_ZEN_RUIKEISEI_INFO As Structure    成績情報構造体
    '　　　：RfrmDBS0012              As frmDBS0012    出力するパネルに渡すフォーム
    '　戻値：なし
    '******************************************************************************
    Private Sub MsbInitSeisekiKyori(ByVal VintKbn As Integer, _
                                    ByRef RobjPnll As SplitContainer, _
                                    ByVal VstrFormNm As String, _
                                    ByRef RstcHON_ZEN_RUIKEISEI_INFO As JVLink_Stluct.HON_ZEN_RUIKEISEI_INFO, _
                                    ByRef RfrmDBS0012 As frmDBS0012)

        ' A new array of CHAKUKAI_INFO with the same shape as the record's distance rows.
        Dim ChakuKaiTitle() As clsMasterCom.CHAKUKAI_INFO       '着回数情報
        Dim intCnt1 As Integer                      '行ループカウンタ
        Dim intCnt2 As Integer                      '列ループカウンタ
        Dim i As Integer

        Try
            ' ReDim to Count - 1 gives one element per row. A Count of 0 gives an empty array, and
            ' the loops below do nothing.
            ReDim ChakuKaiTitle(RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori.Count - 1)

            For intCnt1 = 0 To RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori.Count - 1
                ' Each row's inner array is sized to that row's own length. For example, rows of 4
                ' counts give Chakukaisu(0 To 3) for every row.
                ReDim ChakuKaiTitle(intCnt1).Chakukaisu(RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori(intCnt1).Chakukaisu.Count - 1)
                For intCnt2 = 0 To RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori(intCnt1).Chakukaisu.Count - 1
                    ChakuKaiTitle(intCnt1).Chakukaisu(intCnt2) = RstcHON_ZEN_RUIKEISEI_INFO.ChakuKaisuKyori(intCnt1).Chakukaisu(intCnt2)
                Next intCnt2
            Next intCnt1

            ' Built the same way as the flat/steeplechase forms, but the processing kind and title
            ' are fixed here rather than taken from VintKbn.
            RfrmDBS0012 = New frmDBS0012
            RfrmDBS0012.SyoriKbn = 1
            RfrmDBS0012.ChakuKaiTitle = "距離別着回数"
            ' Uses the six headings from MstrKyoriBetsu, so MsbInitForm must already have run.
            RfrmDBS0012.ChakuKaiColumn = MstrKyoriBetsu
            RfrmDBS0012.ChakuKai = ChakuKaiTitle
            RfrmDBS0012.Name = VstrFormNm
            RfrmDBS0012.Owner = Me
            ' Same replace-after-success order as MsbInitSeisekiHiraSyo: the old form with this
            ' Name is disposed only once the new one shows.
            If RfrmDBS0012.GfnShowFormSubMain = True Then     '表示時にエラーが発生していない場合

                If Me.spcHon.Panel2.Controls.Count <> 0 Then
                    ' Searches this period's Panel2 from the end and disposes the first control
                    ' whose Name matches before the new form is attached.
                    For i = RobjPnll.Panel2.Controls.Count - 1 To 0 Step -1
                        If RobjPnll.Panel2.Controls(i).Name = VstrFormNm Then
                            RobjPnll.Panel2.Controls(i).Dispose()
                            Exit For
                        End If
                    Next i
                End If
                GsPanelFrmTransition(Me, RfrmDBS0012, RobjPnll.Name)        ' パネルにフォームを割り当てる

            Else
                ' On failure, RetryFlag is set, the form is disposed and the caller's field
                ' becomes Nothing.
                RetryFlag = True
                RfrmDBS0012.Close()
                RfrmDBS0012.Dispose()
                RfrmDBS0012 = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '******************************************************************************
    '　機能：ツールチップ表示処理
    '　引数：RobjSet           As Object      ツールチップ設定オブジェクト
    '　　　：VintInitialDelay  As Integer     マウスをコントロール上に移動して、ツールチップを表示するまでの時間をミリ秒単位で指定します。
    '　　　：VintReshowDelay   As Integer     1つのコントロールから別のコントロールにマウス ポインタを移動させて、次のツールチップを表示するまでの時間をミリ秒単位で指定します。
    '　　　：VintAutoPopDelay  As Integer     ポインタがコントロール上にあるとき、ツールチップを表示する時間をミリ秒単位で指定します。
    '　　　：VstrBuff          As String      ツールチップ表示テキスト
    '　戻値：無し
    '******************************************************************************
    Private Sub MsbSetToolTip(ByRef RobjSet As Object, _
                              ByVal VintInitialDelay As Integer, _
                              ByVal VintReshowDelay As Integer, _
                              ByVal VintAutoPopDelay As Integer, _
                              ByVal VstrBuff As String)

        Try
            ' Empty text leaves the control's tooltip as it is.
            If VstrBuff <> "" Then
                ' The delay properties belong to the single TlpBtn component, not to one control,
                ' so every control using TlpBtn gets the values from the most recent call.
                TlpBtn.InitialDelay = VintReshowDelay
                TlpBtn.ReshowDelay = VintReshowDelay
                TlpBtn.AutoPopDelay = VintAutoPopDelay
                TlpBtn.SetToolTip(RobjSet, VstrBuff)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '******************************************************************************
    '　機能：ジャンプリスト参照処理
    '　　　：ジャンプリストより呼ばれる当関数よりジャンプ先フォームを呼ぶ
    '　　　：関数内で呼ばれた場合にリストを通さず直接呼ぶか選択する
    '　　　：(ジャンプリスト表示フラグが立っておりリスト表示が行われるか
    '　　　：選択されたマスタコード種別が呼び出し元のコード種別と同一の
    '　　　：場合に選択されたマスタコードの情報を表示する
    '　引数：VintKbn   As Integer              呼び出し区分 (1:重賞勝利(レース情報)、2:出走馬情報)
    '　　　：VintIndex As Integer              証票 (重賞勝利レース用、出走馬用)
    '　戻値：無し
    '******************************************************************************
    Private Sub MsbSendLinkFrom(ByVal VintKbn As Integer, _
                                ByVal VintIndex As Integer)

        ' Replaced with a fresh frmJumpList before any use, and cleared in Finally.
        Dim frmJump As frmJumpList = My.Forms.frmJumpList
        Dim strIndex As String = ""          'レース選択時用インデックス
        Dim strRaceName As String = ""       'レース名
        Dim strKettoNum As String = ""       '血統登録番号
        Dim strUmaName As String = ""        '馬名

        Try

            ' The slot index goes to the jump list as the race entry's key string.
            strIndex = VintIndex.ToString         'レース選択時用インデックス
            ' VintIndex outside 0 to 2 throws here. The exception is caught below and reported
            ' with GsbError.
            strRaceName = MstcRACE_INF(VintIndex).RaceName
            strKettoNum = MstcRACE_INF(VintIndex).KettoNum
            strUmaName = MstcRACE_INF(VintIndex).UmaName


            ' With both a race and a horse, the user picks one from the jump list. With only one
            ' of them, it opens directly. With neither, nothing happens.
            If strRaceName <> "" AndAlso strUmaName <> "" Then
                '各情報が存在する場合はジャンプリストに渡し処理を行う

                frmJump = New frmJumpList
                ' The race entry carries its data kind and race ID. The horse entry carries its
                ' registration number, with an empty kind and no race ID.
                frmJump.GsbListDataAdd(clsMasterCom.eSyubetsu.RACE, strRaceName, strIndex, MstcRACE_INF(VintIndex).DataKubun, MstcRACE_INF(VintIndex).MstcRACE_ID)
                frmJump.GsbListDataAdd(clsMasterCom.eSyubetsu.UMA, strUmaName, strKettoNum, "", Nothing)
                ' Modal, so the result properties below are read only after the user closes the
                ' list.
                frmJump.ShowDialog(Me.Owner)

                ' A Nothing RaceDataKbn means the horse entry was chosen. The main form is then
                ' called with kind 1 and the chosen code; otherwise it gets kind 0 with the race's
                ' data kind and ID.
                If frmJump.RaceDataKbn Is Nothing Then
                    '出走馬が選択された場合
                    CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(1, frmJump.MasterCode, Me, "", Nothing)

                Else
                    'レース情報が選択された場合
                    CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(0, frmJump.MasterCode, Me, frmJump.RaceDataKbn, frmJump.RACE_ID)

                End If
                ' The jump list is disposed only in this branch, because the direct-open branches
                ' never create one.
                frmJump.Dispose()
                '各情報が一件のみの場合はジャンプリストを表示せず処理を行う

            ElseIf strRaceName <> "" Then
                'レース情報が一件の場合
                Call GsbLoadfrmSBH0020(MstcRACE_INF(VintIndex).DataKubun, MstcRACE_INF(VintIndex).MstcRACE_ID, Me)

            ElseIf strUmaName <> "" Then
                '出走馬が一件の場合
                CType(Me.ParentForm, frmUmaMain).GsbOpenFromJumpList(1, strKettoNum, Me, "", Nothing)
            End If

        Catch ex As Exception
            GsbError(ex.ToString())
        Finally
            ' Drops the local reference whichever branch ran or failed.
            frmJump = Nothing
        End Try

    End Sub

    '******************************************************************************
    '　機能：表示対象の切り替えに伴い表示を行う成績情報を切り替える
    '　引数：なし
    '　戻値：無し
    '******************************************************************************
    Private Sub MsbSwitchJohoInf()
        Try
            ' Each period button's appearance follows its flag. The handlers keep exactly one flag
            ' True, so one button looks selected.
            Call GsbChngAMSButton(btnHon, MstcHon.Seiseki)
            Call GsbChngAMSButton(btnZen, MstcZen.Seiseki)
            Call GsbChngAMSButton(btnRui, MstcRui.Seiseki)

            ' The three panels share one docked area, so the one left visible is the period the
            ' user sees.
            If MstcHon.Seiseki = True Then                                  '本年チェック
                pnlHon.Visible = True
            Else
                pnlHon.Visible = False
            End If
            If MstcZen.Seiseki = True Then                                  '前年チェック
                pnlZen.Visible = True
            Else
                pnlZen.Visible = False
            End If
            If MstcRui.Seiseki = True Then                                  '累計チェック
                pnlRui.Visible = True
            Else
                pnlRui.Visible = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '******************************************************************************
    '　機能：表示を行う成績情報を取得し、表示対象の切り替えに伴いカラムを切り替える
    '　引数：VstcSelectBtn    As stcSelectBtn    選択状態を保持する構造体
    '　　　：RspcSeiseki      As SplitContainer  スプリットコンテナ
    '　　　：RbtnHeichi       As AMSButton       平地ボタン
    '　　　：RbtnShogai       As AMSButton       障害ボタン
    '　　　：RbtnKyori        As AMSButton       距離・着回数ボタン
    '　戻値：無し
    '******************************************************************************
    Private Sub MsbSwitchSeisekiJohoInf(ByVal VstcSelectBtn As stcSelectBtn, _
                                        ByRef RspcSeiseki As SplitContainer, _
                                        ByRef RbtnHeichi As AMSControl.AMSButton, _
                                        ByRef RbtnShogai As AMSControl.AMSButton, _
                                        ByRef RbtnKyori As AMSControl.AMSButton)

        ' The child form found in Panel2 by the selected button's Tag.
        Dim objCtrl As Control
        Dim strPanelName As String = ""

        Try
            ' Updates the three view buttons of one period from the copied flags, then raises the
            ' matching form.
            Call GsbChngAMSButton(RbtnHeichi, VstcSelectBtn.Heichi)                      '平地ボタン
            Call GsbChngAMSButton(RbtnShogai, VstcSelectBtn.Shogai)                      '障害ボタン
            Call GsbChngAMSButton(RbtnKyori, VstcSelectBtn.Kyori)                       '距離・着回数ボタン

            ' Checked in the order flat, steeplechase, distance, so a later True would win. The
            ' handlers keep only one True.
            If VstcSelectBtn.Heichi = True Then strPanelName = CType(RbtnHeichi.Tag, String)
            If VstcSelectBtn.Shogai = True Then strPanelName = CType(RbtnShogai.Tag, String)
            If VstcSelectBtn.Kyori = True Then strPanelName = CType(RbtnKyori.Tag, String)

            ' When no flag is set, the name stays "" and nothing is brought forward.
            If strPanelName <> "" Then
                ' The lookup is by control Name, which the init routines set from the same Tag. If
                ' that child form was never attached, Item returns Nothing, BringToFront throws,
                ' and the exception goes up to the caller.
                objCtrl = CType(RspcSeiseki.Panel2.Controls.Item(strPanelName), Control)
                '選択された成績フォームを前面に表示
                objCtrl.BringToFront()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '******************************************************************************
    '　機能：再表示処理
    '　引数：なし
    '　戻値：なし
    '******************************************************************************
    Public Overrides Function GfnReloadMain() As Boolean

        Try

            ' Layout is suspended across the rebuild, and the wait cursor shows until Finally
            ' restores both.
            Me.SuspendLayout()

            Me.Cursor = Cursors.WaitCursor

            '初期表示処理
            Call GfnShowForm()

            '表示対象の切り替えに伴い表示を行う成績情報を切り替える
            Call MsbSwitchJohoInf()
            ' The child forms were just recreated and attached, so each period's chosen view has
            ' to be brought to the front again.
            Call MsbSwitchSeisekiJohoInf(MstcHon, spcHon, btnHonHeichi, btnHonShogai, btnHonKyori)                      '本年
            Call MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)                      '前年
            Call MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)                      '累計

            ' Clears ReloadFlag once the reload has finished without an exception.
            If ReloadFlag = True Then
                ReloadFlag = False
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The default cursor and the layout are restored even if the reload threw.
            Me.Cursor = Cursors.Default
            Me.ResumeLayout()
        End Try

        Return True

    End Function

End Class
