' Shows one racehorse record, looked up by the code set through Code, as a header of labels plus
' five switchable detail panels. GfnShowFormMain clears the labels and fills the caption arrays.
' MfnSelectJV_UM_UMA then reads the horse row, fills the labels and builds the pedigree,
' finish-count, track-type and track-condition child forms into their split containers. Race
' results are built later, by btnRace_Click or on reload. The click handlers keep the five Mbln
' button flags mutually exclusive, and MsbSwitchJohoInf turns those flags into button states and
' panel visibility, so Load expects GfnShowFormMain to have run already.
Imports UmaViewNext.clsMasterCom
Imports UmaJVData.JVData_CodeInf

Public Class frmDBS0020
    Inherits frmUmaBase

    Private MstrCode As String              '馬コード
    ''' <summary>
    ''' Set by MfnSelectJV_UM_UMA to the trimmed name plus a trailing full-width space; Load trims
    ''' it again for the main window's button caption.
    ''' </summary>
    Private MstrName As String              '馬名
    Private MdtdgvShokin As New DataTable   '賞金

    ''' <summary>
    ''' Six distance and surface captions (indexes 0 to 5), filled in MsbInitForm in the same order
    ''' as the distance bands listed in MbsInitChakukaiInf.
    ''' </summary>
    Private MstrKyoriBetsu(5) As String
    ''' <summary>
    ''' Seven course captions (indexes 0 to 6), passed alongside ChakuKaisuBa as the column headings
    ''' of the track-type counts.
    ''' </summary>
    Private MstrKyoriBaba(6) As String
    ''' <summary>
    ''' Twelve surface-and-condition captions (indexes 0 to 11), passed alongside ChakuKaisuJyotai
    ''' as the column headings of the track-condition counts.
    ''' </summary>
    Private MstrKyoriJotai(11) As String

    ''' <summary>
    ''' True once building the race-results child form has been attempted; while it is False, the
    ''' first btnRace click runs the watch-event check and builds that form.
    ''' </summary>
    Private MblnRaceInf As Boolean  '競走結果状態
    ''' <summary>
    ''' Selection flags for the five detail buttons; each click handler leaves exactly one of them
    ''' True, and MsbSwitchJohoInf maps them to button state and panel visibility.
    ''' </summary>
    Private MblnbtnKetto As Boolean
    Private MblnbtnChaku As Boolean
    Private MblnbtnChakuBaba As Boolean
    Private MblnbtnChakuJotai As Boolean
    Private MblnbtnRace As Boolean

    ''' <summary>
    ''' Child forms embedded in the split containers; each is recreated on every build and set to
    ''' Nothing when its GfnShowFormSubMain returns False.
    ''' </summary>
    Private MfrmDBS0013 As frmDBS0013
    Private MfrmDBS0014 As frmDBS0014
    ''' <summary>
    ''' Both hold a frmDBS0012 filled by MbsInitChakuBabetsuInf through its ByRef parameter; they
    ''' differ only in caption set, data array and target container.
    ''' </summary>
    Private MfrmChakuBaba As frmDBS0012
    Private MfrmChakuJotai As frmDBS0012
    Private MfrmDBS0015 As frmDBS0015

    ''' <summary>
    ''' The key for the horse and name-origin lookups, and the KettoNum passed to the race-results
    ''' form; it must be set before GfnShowFormMain runs.
    ''' </summary>
    Public Property Code() As String
        Get
            Code = MstrCode
        End Get
        Set(ByVal Value As String)
            MstrCode = Value
        End Set
    End Property

    ''' <summary>
    ''' フォームが開かれた時の処理
    ''' </summary>
    Private Sub frmDBS0020_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ParentForm must be a frmUmaMain and MstrName must already be filled, or the
            ' exception is reported through GsbError and the rest of Load is skipped; Trim removes
            ' the full-width space added in MfnSelectJV_UM_UMA.
            CType(ParentForm, frmUmaMain).GbsAddFormBtn(Name, "競走馬", MstrName.Trim)
            Call Me.SuspendLayout()

            ' All flags are cleared first so that the PerformClick below is not swallowed by the
            ' already-selected early exit in btnKetto_Click.
            MblnbtnKetto = False
            MblnbtnChaku = False
            MblnbtnChakuBaba = False
            MblnbtnChakuJotai = False
            MblnbtnRace = False

            ' Raises btnKetto_Click synchronously, which selects the pedigree panel and shows it
            ' through MsbSwitchJohoInf.
            btnKetto.PerformClick()
            ' Reset after the click so that race results are not built until btnRace is first
            ' pressed; this replaces the True set in GfnShowFormMain.
            MblnRaceInf = False

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            Call Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' jumplist押下時
    ''' </summary>
    Private Sub lblChoukyoshi_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblChoukyoshi.MouseDoubleClick
        Try
            ' When GfnIsCheckWatchEvent returns True the double-click is ignored; only the left
            ' button gets past the next check.
            If GfnIsCheckWatchEvent() = True Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            '調教師
            Dim Choukyoshi As String = CType(sender, AMSControl.AMSLabel).Tag.ToString
            ' The first argument is the selector passed to GsbOpenFromJumpList; this form passes 3
            ' for the trainer label, 5 for the breeder label and 4 for the owner label, together
            ' with the code taken from Tag.
            CType(ParentForm, frmUmaMain).GsbOpenFromJumpList(3, Choukyoshi, Me, "", Nothing)
        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' jumplist押下時
    ''' </summary>
    Private Sub lblBreeder_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBreeder.MouseDoubleClick
        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            '生産者
            Dim Breeder As String = CType(sender, AMSControl.AMSLabel).Tag.ToString
            CType(ParentForm, frmUmaMain).GsbOpenFromJumpList(5, Breeder, Me, "", Nothing)
        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' jumplist押下時
    ''' </summary>
    Private Sub lblBanushi_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblBanushi.MouseDoubleClick
        Try
            If GfnIsCheckWatchEvent() = True Then Exit Sub
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
            '馬主
            Dim Banushi As String = CType(sender, AMSControl.AMSLabel).Tag.ToString
            CType(ParentForm, frmUmaMain).GsbOpenFromJumpList(4, Banushi, Me, "", Nothing)
        Catch ex As Exception
            Call GsbError(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' 血統情報ボタン押下時の処理
    ''' </summary>
    Private Sub btnKetto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKetto.Click
        Try
            ' SuspendLayout runs before the early exit, and the ResumeLayout in Finally balances
            ' it on every path, including the return for an already-selected button.
            Call Me.SuspendLayout()

            ' Clicking the button that is already active does nothing, so the panels are not
            ' toggled again.
            If MblnbtnKetto = True Then Exit Sub

            ' After this block exactly one flag is True; the other four button handlers repeat the
            ' same five-flag pattern for their own panels.
            MblnbtnKetto = True
            MblnbtnChaku = False
            MblnbtnChakuBaba = False
            MblnbtnChakuJotai = False
            MblnbtnRace = False
            Call MsbSwitchJohoInf()

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            Call Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' 着回数ボタン押下時の処理
    ''' </summary>
    Private Sub btnChaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChaku.Click
        Try
            Call Me.SuspendLayout()

            ' Same selection pattern as btnKetto_Click, here for the overall finish-count panel.
            If MblnbtnChaku = True Then Exit Sub

            MblnbtnKetto = False
            MblnbtnChaku = True
            MblnbtnChakuBaba = False
            MblnbtnChakuJotai = False
            MblnbtnRace = False
            Call MsbSwitchJohoInf()

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            Call Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' 馬場別着回数ボタン押下時の処理
    ''' </summary>
    Private Sub btnChakuBaba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChakuBaba.Click
        Try
            Call Me.SuspendLayout()

            ' Same selection pattern, for the track-type finish-count panel.
            If MblnbtnChakuBaba = True Then Exit Sub

            MblnbtnKetto = False
            MblnbtnChaku = False
            MblnbtnChakuBaba = True
            MblnbtnChakuJotai = False
            MblnbtnRace = False
            Call MsbSwitchJohoInf()

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            Call Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' 馬場状態別着回数ボタン押下時の処理
    ''' </summary>
    Private Sub btnChakuJotai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChakuJotai.Click
        Try
            Call Me.SuspendLayout()

            ' Same selection pattern, for the track-condition finish-count panel.
            If MblnbtnChakuJotai = True Then Exit Sub

            MblnbtnKetto = False
            MblnbtnChaku = False
            MblnbtnChakuBaba = False
            MblnbtnChakuJotai = True
            MblnbtnRace = False
            Call MsbSwitchJohoInf()

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            Call Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' 競走結果ボタン押下時の処理
    ''' </summary>
    Private Sub btnRace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRace.Click
        Try
            Call Me.SuspendLayout()

            ' If results are already showing, there is nothing to do.
            If MblnbtnRace = True Then Exit Sub

            ' レース情報表示されていない場合にイベントチェック
            If MblnRaceInf = False Then
                ' Exiting here leaves every flag unchanged, so the previously selected panel stays
                ' selected.
                If GfnIsCheckWatchEvent() = True Then Exit Sub
            End If

            MblnbtnKetto = False
            MblnbtnChaku = False
            MblnbtnChakuBaba = False
            MblnbtnChakuJotai = False
            MblnbtnRace = True

            If MblnRaceInf = False Then
                ' Repaints before MbsInitRaceInf, which shows a wait cursor while it builds the
                ' results form; the flags above are already set, but the panels switch only after
                ' the load.
                Call Me.Refresh()
                Call MbsInitRaceInf(MstrCode)
                ' Set even when the child form fails, because MbsInitRaceInf handles that case
                ' itself by raising ReloadFlag and calling GfnReload.
                MblnRaceInf = True
            End If

            Call MsbSwitchJohoInf()

        Catch ex As Exception
            Call GsbError(ex.ToString)
        Finally
            Call Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' フォームの表示
    ''' </summary>
    Public Overrides Function GfnShowFormMain() As Boolean
        Try
            ' Stays False if the horse row is not found, or if a retry is flagged during the
            ' name-origin or pedigree step; exceptions are passed on to the caller.
            GfnShowFormMain = False
            ' Marks race results as handled so that nothing builds them during this call; Load
            ' later sets the flag back to False.
            MblnRaceInf = True
            ' Must run before the lookup: it clears labels and Tags, and it fills the caption
            ' arrays that MfnSelectJV_UM_UMA passes to the track-type and track-condition child
            ' forms.
            Call MsbInitForm()
            GfnShowFormMain = MfnSelectJV_UM_UMA()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' フォームの初期化
    ''' </summary>
    Private Sub MsbInitForm()
        Try
            ' Empty rather than Nothing, so the Trim in Load still works when the lookup finds no
            ' row.
            MstrName = ""
            lblDelDate.Text = ""
            lblMakeDate.Text = ""                       '作成タイトル
            lblName.Text = ""                           '馬名カナ
            lblNameEng.Text = ""                        '馬名英字
            lblIssueDate.Text = ""                      '競走馬登録日
            lblBirthDate.Text = ""                      '生年月日
            lblSex.Text = ""                            '性別
            lblHinsyu.Text = ""                         '品種
            lblKeiro.Text = ""                          '毛色
            lblShozoku.Text = ""                        '所属（東西）
            lblChoukyoshi.Text = ""                     '調教師
            ' Tags are reset to empty strings, so the jump handlers' Tag.ToString never sees
            ' Nothing and the link-cursor checks find no code.
            lblChoukyoshi.Tag = ""
            lblBreeder.Text = ""
            lblBreeder.Tag = ""
            lblSanchi.Text = ""
            lblBanushi.Text = ""                        '馬主
            lblBanushi.Tag = ""
            lblOrigin.Text = ""                         '馬名の意味由来

            '本賞金　付加賞金　収得賞金　平地
            lblHonshouHeichi.Text = ""
            lblFukaHeichi.Text = ""
            lblTokuHeichi.Text = ""
            '本賞金　付加賞金　収得賞金　障害
            lblHonshouShogai.Text = ""
            lblFukaShogai.Text = ""
            lblTokuShogai.Text = ""

            ' Every detail panel and its split container fill the same client area, so only the
            ' Visible settings in MsbSwitchJohoInf decide which one shows.
            pnlKetto.Dock = DockStyle.Fill
            spcKetto.Dock = DockStyle.Fill
            ' Each button Tag serves both as the Name given to its child form and as the key used
            ' to find and dispose the previous instance in Panel2.
            btnKetto.Tag = "frmDBS001301"

            pnlChaku.Dock = DockStyle.Fill
            spcChaku.Dock = DockStyle.Fill
            btnChaku.Tag = "frmDBS001401"

            pnlChakuBaba.Dock = DockStyle.Fill
            spcChakuBaba.Dock = DockStyle.Fill
            btnChakuBaba.Tag = "frmDBS001201"

            pnlChakuJotai.Dock = DockStyle.Fill
            spcChakuJotai.Dock = DockStyle.Fill
            btnChakuJotai.Tag = "frmDBS001202"

            pnlRace.Dock = DockStyle.Fill
            spcRace.Dock = DockStyle.Fill
            btnRace.Tag = "frmDBS001501"

            '芝 ダート
            MstrKyoriBetsu(0) = "芝1600ｍ以下"
            MstrKyoriBetsu(1) = "芝2200ｍ以下"
            MstrKyoriBetsu(2) = "芝2200ｍ超"
            MstrKyoriBetsu(3) = "ダート1600ｍ以下"
            MstrKyoriBetsu(4) = "ダート2200ｍ以下"
            MstrKyoriBetsu(5) = "ダート2200ｍ超"

            '距離馬場
            MstrKyoriBaba(0) = "芝・直線コース"
            MstrKyoriBaba(1) = "芝・右回りコース"
            MstrKyoriBaba(2) = "芝・左回りコース"
            MstrKyoriBaba(3) = "ダート・直線コース"
            MstrKyoriBaba(4) = "ダート・右回りコース"
            MstrKyoriBaba(5) = "ダート・左回りコース"
            MstrKyoriBaba(6) = "障害レース"

            '距離状態
            MstrKyoriJotai(0) = "芝・良馬場"
            MstrKyoriJotai(1) = "芝・稍重馬場"
            MstrKyoriJotai(2) = "芝・重馬場"
            MstrKyoriJotai(3) = "芝・不良馬場"
            MstrKyoriJotai(4) = "ダート・良馬場"
            MstrKyoriJotai(5) = "ダート・稍重馬場"
            MstrKyoriJotai(6) = "ダート・重馬場"
            MstrKyoriJotai(7) = "ダート・不良馬場"
            MstrKyoriJotai(8) = "障害レース・良馬場"
            MstrKyoriJotai(9) = "障害レース・稍重馬場"
            MstrKyoriJotai(10) = "障害レース・重馬場"
            MstrKyoriJotai(11) = "障害レース・不良馬場"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' JV_UM_UMAテーブルを参照し、情報をセット
    ''' </summary>
    Private Function MfnSelectJV_UM_UMA() As Boolean
        Dim RstcJV_UM_UMA As UmaJVData.JVLink_Stluct.JV_UM_UMA
        Dim RstcJV_HY_BAMEIORIGIN As UmaJVData.JVLink_Stluct.JV_HY_BAMEIORIGIN
        Try
            MfnSelectJV_UM_UMA = False

            ' Both structures are reset so that values from an earlier call are never read.
            RstcJV_UM_UMA = Nothing
            RstcJV_HY_BAMEIORIGIN = Nothing

            '引数の存在チェック
            If GfnSelectJV_UM_UMA(MstrCode, RstcJV_UM_UMA, Me) = True Then
                lblDelDate.Text = GfnSetFormaDelDate(RstcJV_UM_UMA.DelKubun, RstcJV_UM_UMA.DelDate)   '抹消日
                lblMakeDate.Text = GfnSetFormatMakeDate(RstcJV_UM_UMA.head.MakeDate)                 '作成タイトル
                ' The full-width space separates the name from the horse-symbol text added on
                ' lblName; Load trims it off again.
                MstrName = RstcJV_UM_UMA.Bamei.Trim & "　"              '馬名
                lblName.Text = MstrName & GfnGetName_UmaKigo(RstcJV_UM_UMA.UmaKigoCD)
                lblNameEng.Text = RstcJV_UM_UMA.BameiEng.Trim.ToString                               '馬名英字
                lblIssueDate.Text = GfnSetSlashFormatDate(RstcJV_UM_UMA.RegDate)                     '競走馬登録日
                lblBirthDate.Text = GfnSetSlashFormatDate(RstcJV_UM_UMA.BirthDate)                   '生年月日
                lblSex.Text = GfnGetName_Sex(RstcJV_UM_UMA.SexCD)                                   '性別
                lblHinsyu.Text = GfnGetName_Hinsyu(RstcJV_UM_UMA.HinsyuCD)                           '品種
                lblKeiro.Text = GfnGetName_Keiro(RstcJV_UM_UMA.KeiroCD)                             '毛色
                ' Caption and value are both written through ByRef Text arguments, so the
                ' affiliation title label can change with the record.
                Call GsbGetTozaiSyotai(RstcJV_UM_UMA.TozaiCD, RstcJV_UM_UMA.Syotai, lblTitleShozoku.Text, lblShozoku.Text)   '所属（東西）

                lblChoukyoshi.Text = RstcJV_UM_UMA.ChokyosiRyakusyo.Trim.ToString                   '調教師
                ' The code stored in Tag is what lblChoukyoshi_MouseDoubleClick passes on; the
                ' link cursor is set only when the code is not empty.
                lblChoukyoshi.Tag = RstcJV_UM_UMA.ChokyosiCode.Trim.ToString                        '調教師コード
                If lblChoukyoshi.Tag <> "" Then
                    Call GsbSetLinkCursor(lblChoukyoshi, True)  'カーソルをリンクとして表示
                End If

                lblBreeder.Text = RstcJV_UM_UMA.BreederName.Trim.ToString
                ' Same pattern for the breeder: the code goes into Tag, and the link cursor is set
                ' only when it is present.
                lblBreeder.Tag = RstcJV_UM_UMA.BreederCode.Trim.ToString
                If lblBreeder.Tag <> "" Then
                    Call GsbSetLinkCursor(lblBreeder, True)  'カーソルをリンクとして表示
                End If

                lblSanchi.Text = RstcJV_UM_UMA.SanchiName.Trim.ToString                             '産地
                lblBanushi.Text = RstcJV_UM_UMA.BanusiName.Trim.ToString                            '馬主
                ' Same pattern for the owner code used by lblBanushi_MouseDoubleClick.
                lblBanushi.Tag = RstcJV_UM_UMA.BanusiCode.Trim.ToString                             '馬主コード
                If lblBanushi.Tag <> "" Then
                    Call GsbSetLinkCursor(lblBanushi, True)  'カーソルをリンクとして表示
                End If


                ' A missing name-origin record is not treated as an error. The label falls back to
                ' 無し unless RetryFlag is set, in which case the method returns False with the
                ' prize labels and child panels left unfilled.
                If GfnSelectJV_HY_BAMEIORIGIN(MstrCode, RstcJV_HY_BAMEIORIGIN, Me) = True Then
                    lblOrigin.Text = RstcJV_HY_BAMEIORIGIN.Origin.Trim.ToString                     '馬名の意味由来
                Else
                    If RetryFlag Then Return False
                    lblOrigin.Text = "無し"
                End If

                '獲得賞金 [平地] [障害]
                lblHonshouHeichi.Text = GfnSetFormatGaku(RstcJV_UM_UMA.RuikeiHonsyoHeiti.ToString)       '獲得賞金[平地] [本賞金]
                lblFukaHeichi.Text = GfnSetFormatGaku(RstcJV_UM_UMA.RuikeiFukaHeichi.ToString)           '獲得賞金[平地] [付加賞金]
                lblTokuHeichi.Text = GfnSetFormatGaku(RstcJV_UM_UMA.RuikeiSyutokuHeichi.ToString)         '獲得賞金[平地] [収得賞金]
                lblHonshouShogai.Text = GfnSetFormatGaku(RstcJV_UM_UMA.RuikeiHonsyoSyogai.ToString)       '獲得賞金[障害] [本賞金]
                lblFukaShogai.Text = GfnSetFormatGaku(RstcJV_UM_UMA.RuikeiFukaSyogai.ToString)           '獲得賞金[障害] [付加賞金]
                lblTokuShogai.Text = GfnSetFormatGaku(RstcJV_UM_UMA.RuikeiSyutokuSyogai.ToString)         '獲得賞金[障害] [収得賞金]

                '血統情報セット
                Call MsbInitKetto3Info(RstcJV_UM_UMA)

                ' Catches the RetryFlag that MsbInitKetto3Info sets when its child form's
                ' GfnShowFormSubMain returns False.
                If RetryFlag Then Return False

                '競走情報セット
                Call MbsInitChakukaiInf(RstcJV_UM_UMA)

                '競走馬場別競走情報セット
                MbsInitChakuBabetsuInf(btnChakuBaba.Tag, spcChakuBaba, btnChakuBaba.Text, MstrKyoriBaba, RstcJV_UM_UMA.ChakuKaisuBa, MfrmChakuBaba)

                '競馬場状態別競走情報セット
                MbsInitChakuBabetsuInf(btnChakuJotai.Tag, spcChakuJotai, btnChakuJotai.Text, MstrKyoriJotai, RstcJV_UM_UMA.ChakuKaisuJyotai, MfrmChakuJotai)

                ' True whenever the horse row was found and no retry was flagged by the
                ' name-origin or pedigree steps.
                MfnSelectJV_UM_UMA = True

            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Resetting in Finally clears the local structures on success, on failure and on
            ' exception alike.
            RstcJV_UM_UMA = Nothing
            RstcJV_HY_BAMEIORIGIN = Nothing
        End Try
    End Function

    ''' <summary>
    ''' 血統情報表示
    ''' </summary>
    ''' <param name="RstcJV_UM_UMA">JV_UM_UMA</param>
    Private Sub MsbInitKetto3Info(ByRef RstcJV_UM_UMA As UmaJVData.JVLink_Stluct.JV_UM_UMA)
        Try
            ' A new pedigree form is created on every call; its Name comes from btnKetto.Tag,
            ' which is how the older instance is found below.
            MfrmDBS0013 = New frmDBS0013
            MfrmDBS0013.Ketto3Inf = RstcJV_UM_UMA.Ketto3Info
            MfrmDBS0013.Name = btnKetto.Tag
            MfrmDBS0013.Owner = Me
            ' The old instance is removed only on success. Panel2 is scanned from the end, and the
            ' first control with the same Name is disposed; disposing also removes it from the
            ' collection, hence the immediate Exit For.
            If MfrmDBS0013.GfnShowFormSubMain() = True Then
                If spcKetto.Panel2.Controls.Count <> 0 Then
                    For i As Integer = spcKetto.Panel2.Controls.Count - 1 To 0 Step -1
                        If spcKetto.Panel2.Controls.Item(i).Name = btnKetto.Tag Then
                            spcKetto.Panel2.Controls.Item(i).Dispose()
                            Exit For
                        End If
                    Next
                End If
                ' GsPanelFrmTransition receives this form, the new child and the container name,
                ' and places the child from there.
                Call GsPanelFrmTransition(Me, MfrmDBS0013, spcKetto.Name)
            Else
                ' On failure the new form is closed and disposed and the field is cleared, while
                ' any previously embedded form stays in place; RetryFlag makes MfnSelectJV_UM_UMA
                ' return False.
                RetryFlag = True
                MfrmDBS0013.Close()
                MfrmDBS0013.Dispose()
                MfrmDBS0013 = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 競走成績セット
    ''' </summary>
    ''' <param name="RstcJV_UM_UMA">JV_UM_UMA</param>
    Private Sub MbsInitChakukaiInf(ByRef RstcJV_UM_UMA As UmaJVData.JVLink_Stluct.JV_UM_UMA)
        Try
            ' Index 0 holds the overall counts and index 1 the central counts; the six distance
            ' slots follow the order of MstrKyoriBetsu.
            Dim RstcChakukaiInf(1) As CHAKUKAI_INFO
            Dim RstcKyoriChakukaiInf(5) As CHAKUKAI_INFO

            '総合成績
            ReDim RstcChakukaiInf(0).Chakukaisu(RstcJV_UM_UMA.ChakuSogo.Chakukaisu.Count - 1)
            For i As Integer = 0 To RstcJV_UM_UMA.ChakuSogo.Chakukaisu.Count - 1
                RstcChakukaiInf(0).Chakukaisu(i) = RstcJV_UM_UMA.ChakuSogo.Chakukaisu(i)
            Next

            '中央成績
            ReDim RstcChakukaiInf(1).Chakukaisu(RstcJV_UM_UMA.ChakuChuo.Chakukaisu.Count - 1)
            For i As Integer = 0 To RstcJV_UM_UMA.ChakuChuo.Chakukaisu.Count - 1
                RstcChakukaiInf(1).Chakukaisu(i) = RstcJV_UM_UMA.ChakuChuo.Chakukaisu(i)
            Next

            '距離別成績
            '・0":芝1600以下 1":芝2200以下 2":芝2200を超える 3"：ダート1600以下 4"：ダート2200以下 5"：ダート2200を超える
            For i As Integer = 0 To RstcJV_UM_UMA.ChakuKaisuKyori.Count - 1
                ReDim RstcKyoriChakukaiInf(i).Chakukaisu(RstcJV_UM_UMA.ChakuKaisuKyori(i).Chakukaisu.Count - 1)
                For iMeisaiCnt As Integer = 0 To RstcJV_UM_UMA.ChakuKaisuKyori(i).Chakukaisu.Count - 1
                    RstcKyoriChakukaiInf(i).Chakukaisu(iMeisaiCnt) = RstcJV_UM_UMA.ChakuKaisuKyori(i).Chakukaisu(iMeisaiCnt)
                Next
            Next

            MfrmDBS0014 = New frmDBS0014
            MfrmDBS0014.ChakuKai = RstcChakukaiInf
            MfrmDBS0014.KyoriChakuKai = RstcKyoriChakukaiInf
            MfrmDBS0014.Kyakushitsu = RstcJV_UM_UMA.Kyakusitu
            MfrmDBS0014.Name = btnChaku.Tag
            MfrmDBS0014.Owner = Me
            ' Same pattern as MsbInitKetto3Info: replace the old form on success and raise
            ' RetryFlag on failure, keyed by btnChaku.Tag.
            If MfrmDBS0014.GfnShowFormSubMain() = True Then
                If spcChaku.Panel2.Controls.Count <> 0 Then
                    For i As Integer = spcChaku.Panel2.Controls.Count - 1 To 0 Step -1
                        If spcChaku.Panel2.Controls.Item(i).Name = btnChaku.Tag Then
                            spcChaku.Panel2.Controls.Item(i).Dispose()
                            Exit For
                        End If
                    Next
                End If
                Call GsPanelFrmTransition(Me, MfrmDBS0014, spcChaku.Name)
            Else
                RetryFlag = True
                MfrmDBS0014.Close()
                MfrmDBS0014.Dispose()
                MfrmDBS0014 = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 競走馬場別成績セット
    ''' </summary>
    ''' <param name="VstrFormNm">FORMNM</param>
    ''' <param name="RobjPnll">SplitContainer</param>
    ''' <param name="VstrChakuTitle">競走成績TITLE</param>
    ''' <param name="VstrChakuColumn">競走成績COLUMN</param>
    ''' <param name="RstcCHAKUKAISU3_INFO">着回数</param>
    ''' <param name="RfrmDBS0012">frmDBS0012</param>
    Private Sub MbsInitChakuBabetsuInf(ByVal VstrFormNm As String _
                                        , ByRef RobjPnll As System.Windows.Forms.SplitContainer _
                                        , ByVal VstrChakuTitle As String _
                                        , ByVal VstrChakuColumn() As String _
                                        , ByRef RstcCHAKUKAISU3_INFO() As UmaJVData.JVLink_Stluct.CHAKUKAISU3_INFO _
                                        , ByRef RfrmDBS0012 As frmDBS0012)
        Try
            ' Sized from the source array, so the number of entries follows the data;
            ' VstrChakuColumn is passed separately and is not checked against this count.
            Dim RstcChakukaiInf(RstcCHAKUKAISU3_INFO.Count - 1) As CHAKUKAI_INFO

            For i As Integer = 0 To RstcCHAKUKAISU3_INFO.Count - 1
                ReDim RstcChakukaiInf(i).Chakukaisu(RstcCHAKUKAISU3_INFO(i).Chakukaisu.Count - 1)
                For iMeisaiCnt As Integer = 0 To RstcCHAKUKAISU3_INFO(i).Chakukaisu.Count - 1
                    RstcChakukaiInf(i).Chakukaisu(iMeisaiCnt) = RstcCHAKUKAISU3_INFO(i).Chakukaisu(iMeisaiCnt)
                Next
            Next

            ' Assigning the ByRef parameter stores the new form directly in the caller's field
            ' (MfrmChakuBaba or MfrmChakuJotai); on failure that field is set back to Nothing.
            RfrmDBS0012 = New frmDBS0012
            RfrmDBS0012.SyoriKbn = 2
            RfrmDBS0012.ChakuKaiTitle = VstrChakuTitle
            RfrmDBS0012.ChakuKaiColumn = VstrChakuColumn
            RfrmDBS0012.ChakuKai = RstcChakukaiInf
            RfrmDBS0012.Name = VstrFormNm
            RfrmDBS0012.Owner = Me
            ' Same replace-on-success pattern keyed by VstrFormNm; the two callers pass different
            ' Tags and containers, so each replaces only its own earlier form.
            If RfrmDBS0012.GfnShowFormSubMain() = True Then
                If RobjPnll.Panel2.Controls.Count <> 0 Then
                    For i As Integer = RobjPnll.Panel2.Controls.Count - 1 To 0 Step -1
                        If RobjPnll.Panel2.Controls.Item(i).Name = VstrFormNm Then
                            RobjPnll.Panel2.Controls.Item(i).Dispose()
                            Exit For
                        End If
                    Next
                End If
                Call GsPanelFrmTransition(Me, RfrmDBS0012, RobjPnll.Name)
            Else
                RetryFlag = True
                RfrmDBS0012.Close()
                RfrmDBS0012.Dispose()
                RfrmDBS0012 = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 競走結果のフォームをロード
    ''' </summary>
    Private Sub MbsInitRaceInf(ByVal VstrKettoNum As String)
        Try
            ' The wait cursor is restored in Finally on every path, including failure and
            ' exceptions.
            Me.Cursor = Cursors.WaitCursor
            MfrmDBS0015 = New frmDBS0015
            MfrmDBS0015.KettoNum = VstrKettoNum
            MfrmDBS0015.MeisaiRow = 16
            MfrmDBS0015.Name = btnRace.Tag
            MfrmDBS0015.Owner = Me
            ' Same replace-on-success pattern keyed by btnRace.Tag, but the failure path differs
            ' from the other builders.
            If MfrmDBS0015.GfnShowFormSubMain() = True Then
                If spcRace.Panel2.Controls.Count <> 0 Then
                    For i As Integer = spcRace.Panel2.Controls.Count - 1 To 0 Step -1
                        If spcRace.Panel2.Controls.Item(i).Name = btnRace.Tag Then
                            spcRace.Panel2.Controls.Item(i).Dispose()
                            Exit For
                        End If
                    Next
                End If
                Call GsPanelFrmTransition(Me, MfrmDBS0015, spcRace.Name)
            Else
                ' On failure ReloadFlag is raised instead of RetryFlag and GfnReload is called;
                ' GfnReloadMain clears ReloadFlag again at its end.
                ReloadFlag = True
                MfrmDBS0015.Close()
                MfrmDBS0015.Dispose()
                MfrmDBS0015 = Nothing
                GfnReload()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 表示する情報の切り替え
    ''' </summary>
    Private Sub MsbSwitchJohoInf()
        Try

            ' Each button's appearance follows its flag; then only the panel whose flag is True
            ' becomes visible, because all the panels share the same docked area.
            Call GsbChngAMSButton(btnKetto, MblnbtnKetto)                      '血統情報
            Call GsbChngAMSButton(btnChaku, MblnbtnChaku)                      '着回数
            Call GsbChngAMSButton(btnChakuBaba, MblnbtnChakuBaba)              '馬場別着回数
            Call GsbChngAMSButton(btnChakuJotai, MblnbtnChakuJotai)            '馬場状態別着回数
            Call GsbChngAMSButton(btnRace, MblnbtnRace)                        '競走結果

            If MblnbtnKetto = True Then
                pnlKetto.Visible = True
            Else
                pnlKetto.Visible = False
            End If

            If MblnbtnChaku = True Then
                pnlChaku.Visible = True
            Else
                pnlChaku.Visible = False
            End If

            If MblnbtnChakuBaba = True Then
                pnlChakuBaba.Visible = True
            Else
                pnlChakuBaba.Visible = False
            End If

            If MblnbtnChakuJotai = True Then
                pnlChakuJotai.Visible = True
            Else
                pnlChakuJotai.Visible = False
            End If

            If MblnbtnRace = True Then
                pnlRace.Visible = True
            Else
                pnlRace.Visible = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 画面の読み直し
    ''' </summary>
    Public Overrides Function GfnReloadMain() As Boolean
        Try
            ' Layout stays suspended and the wait cursor stays shown for the whole reload. Finally
            ' restores both even if a step throws, and True is returned only when no exception
            ' escapes.
            Call Me.SuspendLayout()

            Me.Cursor = Cursors.WaitCursor
            Call GfnShowForm()
            ' Reapplies the current flags, so the panel the user had selected stays selected after
            ' the reload.
            Call MsbSwitchJohoInf()
            ' Race results are rebuilt straight away only when their panel is showing; otherwise
            ' MblnRaceInf is cleared so that the next btnRace click rebuilds them.
            If MblnbtnRace = True Then
                Call MbsInitRaceInf(MstrCode)                               '競走結果
            Else
                MblnRaceInf = False
            End If

            ' Clears the flag raised by the failure path of MbsInitRaceInf.
            If ReloadFlag = True Then
                ReloadFlag = False
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
            Call Me.ResumeLayout()
        End Try
        Return True
    End Function

End Class
