' Handles the two three-way selectors on the jockey detail form, 前歴 and 累計, each switching among
' flat, jump and distance views, and prepares the form before any data is loaded. GfnShowFormMain
' runs first: it clears the display labels, docks the panels, tags the buttons, fills the
' distance-band captions and then returns the result of the jockey master fetch. Each click
' handler changes only its own selector's flags, in MstcZen or MstcRui, so that after a handled
' click exactly one of Heichi, Shogai and Kyori is True. It then passes that state, the matching
' split container and the three buttons to MsbSwitchSeisekiJohoInf.
Imports System.Data.SqlTypes
Imports UmaViewNext.mdlUmaConst
Imports UmaViewNext.AmsDbAccess
Imports UmaViewNext.mdlConversion
Imports UmaViewNext.mdlInputCheck
Imports UmaViewNext.mdlPreProcess
Imports UmaViewNext.UmaLogic
Imports UmaViewNext.clsRaceLogic
Imports UmaViewNext.WrkDictionaryLogic
Imports UmaViewNext.UmaDbLogic

Partial Public Class frmDBS0030
    Inherits frmUmaBase

#Region "メンバー宣言"
    ''' <summary>馬名・文字列処理用</summary>
    Private MstrName As String

    ''' <summary>前歴選択ボタン格納用</summary>
    Private MstcZen As stcSelectBtn

    ''' <summary>累計選択ボタン格納用</summary>
    Private MstcRui As stcSelectBtn

#End Region

#Region "イベントプロシージャ"
    ''' <summary>
    ''' 前歴 平地ボタンクリック時に発生するイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元のオブジェクト</param>
    ''' <param name="e">イベント発生時に渡されるデータ</param>
    ''' <remarks >ボタンの押下フラグをＯＮにし、他をＯＦＦにした上で、対応するパネルを前面表示する</remarks>
    Private Sub btnZenHeichi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZenHeichi.Click

        ' SuspendLayout here pairs with ResumeLayout in Finally, so layout is always resumed, even
        ' when an exception is routed to GsbError.
        Try
            ' 初期化
            Me.SuspendLayout()
            '------------------------------
            ' 平地ボタンが押されていない場合
            '------------------------------
            If MstcZen.Heichi = False Then
                ' 平地ボタンの押下フラグをON、障害・距離別ボタンの押下フラグをOFFにする
                MstcZen.Heichi = True
                ' The three flags are kept mutually exclusive, so MsbSwitchSeisekiJohoInf can tell
                ' from the struct which single view was chosen.
                MstcZen.Shogai = False
                MstcZen.Kyori = False
                ' 前歴用のボタンの背景色を設定する
                Me.MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)
            End If
        Catch ex As Exception
            ' エラー時処理
            Call mdlMain.GsbError(ex.ToString)
        Finally
            ' This runs whether or not the button was already selected, because the guard above
            ' only skips the flag update and the restyling.
            Me.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' 前歴 障害ボタンクリック時に発生するイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元のオブジェクト</param>
    ''' <param name="e">イベント発生時に渡されるデータ</param>
    ''' <remarks >ボタンの押下フラグをＯＮにし、他をＯＦＦにした上で、対応するパネルを前面表示する</remarks>
    Private Sub btnZenShogai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZenShogai.Click

        ' Same pattern as the flat handler: if 障害 is already selected, the click does nothing
        ' apart from suspending and resuming layout.
        Try
            ' 初期化
            Me.SuspendLayout()
            '------------------------------
            ' 障害ボタンが押されていない場合
            '------------------------------
            If MstcZen.Shogai = False Then
                ' 障害ボタンの押下フラグをON、平地・距離別ボタンの押下フラグをOFFにする
                MstcZen.Heichi = False
                ' Turning Heichi and Kyori off together with this keeps the one-of-three rule in
                ' MstcZen.
                MstcZen.Shogai = True
                MstcZen.Kyori = False
                ' 前歴用のボタンの背景色を設定する
                Me.MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)
            End If
        Catch ex As Exception
            ' エラー時処理
            Call mdlMain.GsbError(ex.ToString)
        Finally
            ' This always balances the SuspendLayout at the start of the Try block.
            Me.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' 前歴 距離別ボタンクリック時に発生するイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元のオブジェクト</param>
    ''' <param name="e">イベント発生時に渡されるデータ</param>
    ''' <remarks >ボタンの押下フラグをＯＮにし、他をＯＦＦにした上で、対応するパネルを前面表示する</remarks>
    Private Sub btnZenKyori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZenKyori.Click

        ' A repeated click on an already active 距離別 button falls through the guard without
        ' changing MstcZen or calling the restyle.
        Try
            ' 初期化
            Me.SuspendLayout()
            '------------------------------
            ' 距離別ボタンが押されていない場合
            '------------------------------
            If MstcZen.Kyori = False Then
                ' 距離別ボタンの押下フラグをON、平地・障害ボタンの押下フラグをOFFにする
                MstcZen.Heichi = False
                ' All three flags are written, not only the new one, so the result is the same
                ' whichever button was active before.
                MstcZen.Shogai = False
                MstcZen.Kyori = True
                ' 前歴用のボタンの背景色を設定する
                Me.MsbSwitchSeisekiJohoInf(MstcZen, spcZen, btnZenHeichi, btnZenShogai, btnZenKyori)
            End If
        Catch ex As Exception
            ' エラー時処理
            Call mdlMain.GsbError(ex.ToString)
        Finally
            ' Layout resumes here on both the normal path and the error path.
            Me.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' 累計 平地ボタンクリック時に発生するイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元のオブジェクト</param>
    ''' <param name="e">イベント発生時に渡されるデータ</param>
    ''' <remarks >ボタンの押下フラグをＯＮにし、他をＯＦＦにした上で、対応するパネルを前面表示する</remarks>
    Private Sub btnRuiHeichi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRuiHeichi.Click

        ' The 累計 handlers mirror the 前歴 ones but work on MstcRui, spcRui and the btnRui buttons,
        ' so the two selectors change independently of each other.
        Try
            ' 初期化
            Me.SuspendLayout()
            '------------------------------
            ' 平地ボタンが押されていない場合
            '------------------------------
            If MstcRui.Heichi = False Then
                ' 平地ボタンの押下フラグをON、障害・距離別ボタンの押下フラグをOFFにする
                MstcRui.Heichi = True
                ' After this, MstcRui holds only Heichi = True, whatever the earlier state was.
                MstcRui.Shogai = False
                MstcRui.Kyori = False
                ' 累計用のボタンの背景色を設定する
                Me.MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)
            End If
        Catch ex As Exception
            ' エラー時処理
            Call mdlMain.GsbError(ex.ToString)
        Finally
            ' This always balances the SuspendLayout above.
            Me.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' 累計 障害ボタンクリック時に発生するイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元のオブジェクト</param>
    ''' <param name="e">イベント発生時に渡されるデータ</param>
    ''' <remarks >ボタンの押下フラグをＯＮにし、他をＯＦＦにした上で、対応するパネルを前面表示する</remarks>
    Private Sub btnRuiShogai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRuiShogai.Click

        ' If 障害 is already the active 累計 view, the click leaves the flags and the button styling
        ' as they are.
        Try
            ' 初期化
            Me.SuspendLayout()
            '------------------------------
            ' 障害ボタンが押されていない場合
            '------------------------------
            If MstcRui.Shogai = False Then
                ' 障害ボタンの押下フラグをON、平地・距離別ボタンの押下フラグをOFFにする
                MstcRui.Heichi = False
                ' Clearing the other two flags keeps exactly one view selected for the 累計 section.
                MstcRui.Shogai = True
                MstcRui.Kyori = False
                ' 累計用のボタンの背景色を設定する
                Me.MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)
            End If
        Catch ex As Exception
            ' エラー時処理
            Call mdlMain.GsbError(ex.ToString)
        Finally
            ' Layout resumes even when GsbError has handled an exception.
            Me.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' 累計 距離別ボタンクリック時に発生するイベント
    ''' </summary>
    ''' <param name="sender">イベント発生元のオブジェクト</param>
    ''' <param name="e">イベント発生時に渡されるデータ</param>
    ''' <remarks >ボタンの押下フラグをＯＮにし、他をＯＦＦにした上で、対応するパネルを前面表示する</remarks>
    Private Sub btnRuiKyori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRuiKyori.Click

        ' The 距離別 button follows the same guard pattern: only a change of selection triggers the
        ' restyle.
        Try
            ' 初期化
            Me.SuspendLayout()
            '------------------------------
            ' 距離別ボタンが押されていない場合
            '------------------------------
            If MstcRui.Kyori = False Then
                ' 距離別ボタンの押下フラグをON、平地・障害ボタンの押下フラグをOFFにする
                MstcRui.Heichi = False
                ' Heichi and Shogai are cleared explicitly, so MstcRui never has two views marked
                ' at once.
                MstcRui.Shogai = False
                MstcRui.Kyori = True
                ' 累計用のボタンの背景色を設定する
                Me.MsbSwitchSeisekiJohoInf(MstcRui, spcRui, btnRuiHeichi, btnRuiShogai, btnRuiKyori)
            End If
        Catch ex As Exception
            ' エラー時処理
            Call mdlMain.GsbError(ex.ToString)
        Finally
            ' This always balances the SuspendLayout above.
            Me.ResumeLayout()
        End Try

    End Sub
#End Region

#Region "一般プロシージャ"
    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <returns>騎手マスタ取得処理の結果</returns>
    ''' <remarks></remarks>
    Public Overrides Function GfnShowFormMain() As Boolean
        ' The return value starts as False and becomes True only if MfnSelectJV_KS_KISYU reports
        ' success. MsbInitForm must run first so the fetch fills a form that has already been
        ' cleared.
        Try
            ' 初期処理
            GfnShowFormMain = False
            ' 画面の初期化
            MsbInitForm()

            ' ＪＶＤ騎手マスタ取得処理
            GfnShowFormMain = MfnSelectJV_KS_KISYU()

        Catch ex As Exception
            ' Unlike the click handlers, errors here are not passed to GsbError but are rethrown,
            ' so the code that calls this function decides how to handle them.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 画面の初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MsbInitForm()
        ' Any exception in the reset is rethrown to GfnShowFormMain, which rethrows it in turn, so
        ' the fetch is skipped.
        Try
            ' MstrName is reset together with the labels, so nothing from an earlier display is
            ' kept.
            MstrName = ""
            Dim I As Integer

            'ラベルのクリア
            lblDelDate.Text = ""
            lblMakeDate.Text = ""
            lblName.Text = ""
            lblNameEng.Text = ""
            lblIssueDate.Text = ""
            lblBirthDate.Text = ""
            lblSex.Text = ""
            lblShozoku.Text = ""
            lblChoukyoshi.Text = ""
            ' lblChoukyoshi is the only profile label whose Tag is also cleared. The labels above
            ' it are reset by Text only.
            lblChoukyoshi.Tag = ""
            lblShikaku.Text = ""
            ' Each result label from here down has both Text and Tag reset, so neither the visible
            ' value nor the value stored in Tag remains from an earlier display.
            lblHKijoHeichiDate.Text = ""
            lblHKijoHeichiDate.Tag = ""
            lblHKijoHeichiGrade.Text = ""
            lblHKijoHeichiGrade.Tag = ""
            lblHKijoHeichiRace.Text = ""
            lblHKijoHeichiRace.Tag = ""
            lblHKijoHeichiShussou.Text = ""
            lblHKijoHeichiShussou.Tag = ""
            lblHKijoHeichiChaku.Text = ""
            lblHKijoHeichiChaku.Tag = ""
            lblHKijoHeichiUma.Text = ""
            lblHKijoHeichiUma.Tag = ""
            lblHKijoShogaiDate.Text = ""
            lblHKijoShogaiDate.Tag = ""
            lblHKijoShogaiGrade.Text = ""
            lblHKijoShogaiGrade.Tag = ""
            lblHKijoShogaiRace.Text = ""
            lblHKijoShogaiRace.Tag = ""
            lblHKijoShogaiShussou.Text = ""
            lblHKijoShogaiShussou.Tag = ""
            lblHKijoShogaiChaku.Text = ""
            lblHKijoShogaiChaku.Tag = ""
            lblHKijoShogaiUma.Text = ""
            lblHKijoShogaiUma.Tag = ""
            lblHShoriHeichiDate.Text = ""
            lblHShoriHeichiDate.Tag = ""
            lblHShoriHeichiGrade.Text = ""
            lblHShoriHeichiGrade.Tag = ""
            lblHShoriHeichiRace.Text = ""
            lblHShoriHeichiRace.Tag = ""
            lblHShoriHeichiShussou.Text = ""
            lblHShoriHeichiShussou.Tag = ""
            lblHShoriHeichiChaku.Text = ""
            lblHShoriHeichiChaku.Tag = ""
            lblHShoriHeichiUma.Text = ""
            lblHShoriHeichiUma.Tag = ""
            lblHShoriShogaiDate.Text = ""
            lblHShoriShogaiDate.Tag = ""
            lblHShoriShogaiGrade.Text = ""
            lblHShoriShogaiGrade.Tag = ""
            lblHShoriShogaiRace.Text = ""
            lblHShoriShogaiRace.Tag = ""
            lblHShoriShogaiShussou.Text = ""
            lblHShoriShogaiShussou.Tag = ""
            lblHShoriShogaiChaku.Text = ""
            lblHShoriShogaiChaku.Tag = ""
            lblHShoriShogaiUma.Text = ""
            lblHShoriShogaiUma.Tag = ""
            ' The 重勝 labels are numbered 1 to 3, and each row has the same six fields (Date,
            ' Grade, Race, Shussou, Chaku, Uma) as the flat and jump rows above.
            lblJushoShoriDate1.Text = ""
            lblJushoShoriDate1.Tag = ""
            lblJushoShoriGrade1.Text = ""
            lblJushoShoriGrade1.Tag = ""
            lblJushoShoriRace1.Text = ""
            lblJushoShoriRace1.Tag = ""
            lblJushoShoriShussou1.Text = ""
            lblJushoShoriShussou1.Tag = ""
            lblJushoShoriChaku1.Text = ""
            lblJushoShoriChaku1.Tag = ""
            lblJushoShoriUma1.Text = ""
            lblJushoShoriUma1.Tag = ""
            lblJushoShoriDate2.Text = ""
            lblJushoShoriDate2.Tag = ""
            lblJushoShoriGrade2.Text = ""
            lblJushoShoriGrade2.Tag = ""
            lblJushoShoriRace2.Text = ""
            lblJushoShoriRace2.Tag = ""
            lblJushoShoriShussou2.Text = ""
            lblJushoShoriShussou2.Tag = ""
            lblJushoShoriChaku2.Text = ""
            lblJushoShoriChaku2.Tag = ""
            lblJushoShoriUma2.Text = ""
            lblJushoShoriUma2.Tag = ""
            lblJushoShoriDate3.Text = ""
            lblJushoShoriDate3.Tag = ""
            lblJushoShoriGrade3.Text = ""
            lblJushoShoriGrade3.Tag = ""
            lblJushoShoriRace3.Text = ""
            lblJushoShoriRace3.Tag = ""
            lblJushoShoriShussou3.Text = ""
            lblJushoShoriShussou3.Tag = ""
            lblJushoShoriChaku3.Text = ""
            lblJushoShoriChaku3.Tag = ""
            lblJushoShoriUma3.Text = ""
            lblJushoShoriUma3.Tag = ""

            ' The Hon, Zen and Rui sections are set up the same way: the panel is made visible and
            ' fills its container, the split container fills the panel, and each of the three
            ' buttons gets its own Tag string.
            pnlHon.Visible = True
            pnlHon.Dock = DockStyle.Fill
            spcHon.Dock = DockStyle.Fill
            btnHonHeichi.Tag = "frmDBS001101"
            btnHonShogai.Tag = "frmDBS001102"
            btnHonKyori.Tag = "frmDBS001203"

            '前歴_平地表示
            pnlZen.Visible = True
            pnlZen.Dock = DockStyle.Fill
            spcZen.Dock = DockStyle.Fill
            ' Within each section, the flat and jump Tags differ only in their last digit, while
            ' the distance Tag uses a different middle part. The three sections differ in the
            ' second-to-last digit.
            btnZenHeichi.Tag = "frmDBS001111"
            btnZenShogai.Tag = "frmDBS001112"
            btnZenKyori.Tag = "frmDBS001213"

            '累計_平地表示
            pnlRui.Visible = True
            pnlRui.Dock = DockStyle.Fill
            spcRui.Dock = DockStyle.Fill
            btnRuiHeichi.Tag = "frmDBS001121"
            btnRuiShogai.Tag = "frmDBS001122"
            btnRuiKyori.Tag = "frmDBS001223"

            'レース情報の初期化
            MstrKyoriBetsu(0) = "芝1600ｍ以下"
            ' Indexes 0 to 2 are the turf distance bands and 3 to 5 are the dirt bands, with the
            ' same cut-offs of 1600 and 2200 for both surfaces.
            MstrKyoriBetsu(1) = "芝2200ｍ以下"
            MstrKyoriBetsu(2) = "芝2200ｍ超"
            MstrKyoriBetsu(3) = "ダート1600ｍ以下"
            MstrKyoriBetsu(4) = "ダート2200ｍ以下"
            MstrKyoriBetsu(5) = "ダート2200ｍ超"

            ' The loop runs from 0 to 6 inclusive, so seven MstcRACE_INF entries are reset, one
            ' more than the six distance captions set above.
            For I = 0 To 6
                ' Initialize is called on each entry so that race data from an earlier load is
                ' cleared before MfnSelectJV_KS_KISYU runs.
                Call MstcRACE_INF(I).Initialize()
            Next

        Catch ex As Exception
            ' The exception is passed on unchanged to GfnShowFormMain.
            Throw ex
        End Try
    End Sub

#End Region

End Class
