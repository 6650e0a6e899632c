' Builds and switches the vertical-layout screen of frmSBH0020. ChangeBottomPanel shows one of
' eight stacked panels at the shared MPoint and MSize, grays its matching button and sets btnPrint
' from MDataKbn and the chosen panel. CreateMainData gives MMainRaceData and MMainDtlData their
' columns once. sbMakeBacyuCtrlTate and sbDeleteBacyuCtrlTate add and remove one per-index group
' of labels, a panel and a picture box, and SetWakubanColor later colors the lblWakuban label of a
' group, so that label must sit directly in pnlTateShutsubahyoSub before it is colored. Every
' method logs an exception through GsbError and throws it again to its caller.
Imports AMSControl

Partial Public Class frmSBH0020
    Inherits frmUmaBase

#Region "シードデータ"

    ''' <summary>
    ''' 枠番色の設定（縦）
    ''' </summary>
    ''' <param name="pIntNo">馬Index</param>
    ''' <param name="pIntWakuban">設定する枠番</param>
    Private Sub SetWakubanColor(pIntNo As Integer, pIntWakuban As Integer)

        ' Both colors start as Color.Empty, the structure default, so a pIntWakuban outside 1 to 8
        ' matches no case and Color.Empty is what gets assigned to the label.
        Dim colBack As Color
        Dim colFore As Color

        Try

            ' Each value from 1 to 8 picks a fixed background and text pair; for example
            ' pIntWakuban 3 gives a red background with white text, and 1 and 5 are the only cases
            ' with black text.
            Select Case pIntWakuban
                Case 1
                    colBack = Color.White : colFore = Color.Black
                Case 2
                    colBack = Color.Black : colFore = Color.White
                Case 3
                    colBack = Color.Red : colFore = Color.White
                Case 4
                    colBack = Color.Blue : colFore = Color.White
                Case 5
                    colBack = Color.Yellow : colFore = Color.Black
                Case 6
                    colBack = Color.Green : colFore = Color.White
                Case 7
                    colBack = Color.Orange : colFore = Color.White
                Case 8
                    colBack = Color.DeepPink : colFore = Color.White
            End Select

            ' The string indexer looks only at direct children of pnlTateShutsubahyoSub and
            ' returns Nothing when no control has that name, so calling this before the lblWakuban
            ' label for pIntNo exists raises an exception, which is logged and rethrown.
            Me.pnlTateShutsubahyoSub.Controls("lblWakuban" & pIntNo.ToString()).BackColor = colBack
            Me.pnlTateShutsubahyoSub.Controls("lblWakuban" & pIntNo.ToString()).ForeColor = colFore

        Catch ex As Exception
            Call GsbError(ex.ToString())
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 下枠パネル表示
    ''' </summary>
    Private Sub ChangeBottomPanel(ByRef pnl As AMSControl.AMSPanel)

        Try
            ' A panel that is already visible at MPoint is left as it is, so a repeated click on
            ' the same button does not reset the buttons, the print state or the focus.
            If pnl.Visible = True Then
                If pnl.Location.Equals(MPoint) Then
                    Exit Sub
                End If
            End If
            ' Layout is suspended while both Location and Size change, so the panel lays out its
            ' children once after ResumeLayout instead of after each assignment.
            pnl.SuspendLayout()
            pnl.Location = MPoint
            pnl.Size = MSize
            pnl.ResumeLayout()

            'すべてのパネルを非表示に
            Me.pnlTateShutsubahyo.Visible = False
            ' All eight panels are hidden, including pnl itself; pnl is only shown again further
            ' down, so any early exit below leaves every panel hidden.
            Me.pnlTateOdds1.Visible = False
            Me.pnlTateOdds2.Visible = False
            Me.pnlTateChakudosu.Visible = False
            Me.pnlTateZensoJoho.Visible = False
            Me.pnlTateYoso.Visible = False
            Me.pnlTateKekka.Visible = False
            Me.pnlTateHarai.Visible = False

            ' Every button is reset to the unselected look before the one matching pnl is grayed,
            ' so exactly one button is highlighted when the name matches and none when it does
            ' not; btnPrint is not reset here because each case sets it.
            Me.btnShutsubaHyo.BackColor = SystemColors.Control
            Me.btnOdds1.BackColor = SystemColors.Control
            Me.btnOdds2.BackColor = SystemColors.Control
            Me.btnChakudosu.BackColor = SystemColors.Control
            Me.btnZensoJoho.BackColor = SystemColors.Control
            Me.btnYoso.BackColor = SystemColors.Control
            Me.btnKekka.BackColor = SystemColors.Control
            Me.btnHarai.BackColor = SystemColors.Control
            Me.btnShutsubaHyo.ForeColor = Color.Black
            Me.btnOdds1.ForeColor = Color.Black
            Me.btnOdds2.ForeColor = Color.Black
            Me.btnChakudosu.ForeColor = Color.Black
            Me.btnZensoJoho.ForeColor = Color.Black
            Me.btnYoso.ForeColor = Color.Black
            Me.btnKekka.ForeColor = Color.Black
            Me.btnHarai.ForeColor = Color.Black

            ' The case is chosen by pnl.Name, so a panel whose name is not listed keeps all
            ' buttons unselected and btnPrint unchanged, but is still shown below.
            Select Case pnl.Name
                Case "pnlTateShutsubahyo"
                    Me.btnShutsubaHyo.BackColor = Color.Gray
                    Me.btnShutsubaHyo.ForeColor = Color.White
                    ' Only the pnlTateShutsubahyo case can enable btnPrint, and only when MDataKbn
                    ' is not "9"; every other listed panel disables it.
                    If MDataKbn = "9" Then
                        Me.btnPrint.Enabled = False
                    Else
                        Me.btnPrint.Enabled = True
                    End If
                    ' When MMode is not eMode.Shutsubahyo the method stops here: the panel has
                    ' been moved and its button highlighted, but it stays hidden along with the
                    ' others.
                    If MMode <> eMode.Shutsubahyo Then
                        Exit Sub
                    End If
                Case "pnlTateOdds1"
                    Me.btnOdds1.BackColor = Color.Gray
                    Me.btnOdds1.ForeColor = Color.White
                    Me.btnPrint.Enabled = False
                Case "pnlTateOdds2"
                    Me.btnOdds2.BackColor = Color.Gray
                    Me.btnOdds2.ForeColor = Color.White
                    Me.btnPrint.Enabled = False
                Case "pnlTateChakudosu"
                    Me.btnChakudosu.BackColor = Color.Gray
                    Me.btnChakudosu.ForeColor = Color.White
                    Me.btnPrint.Enabled = False
                Case "pnlTateZensoJoho"
                    Me.btnZensoJoho.BackColor = Color.Gray
                    Me.btnZensoJoho.ForeColor = Color.White
                    Me.btnPrint.Enabled = False
                Case "pnlTateYoso"
                    Me.btnYoso.BackColor = Color.Gray
                    Me.btnYoso.ForeColor = Color.White
                    Me.btnPrint.Enabled = False
                Case "pnlTateKekka"
                    Me.btnKekka.BackColor = Color.Gray
                    Me.btnKekka.ForeColor = Color.White
                    Me.btnPrint.Enabled = False
                    ' The same rule applies here: outside eMode.Kekka, pnlTateKekka stays hidden
                    ' after its button is highlighted.
                    If MMode <> eMode.Kekka Then
                        Exit Sub
                    End If
                Case "pnlTateHarai"
                    Me.btnHarai.BackColor = Color.Gray
                    Me.btnHarai.ForeColor = Color.White
                    Me.btnPrint.Enabled = False
            End Select

            ' Panels passed through this method share MPoint and MSize, so BringToFront is needed
            ' to put the shown panel on top of the others in z-order.
            pnl.Visible = True
            pnl.BringToFront()

            ' Focus moves to the shown panel's grid only when CanFocus is true, so a grid that
            ' cannot take focus is skipped without error; pnlTateHarai has no case, so focus stays
            ' where it was.
            Select Case pnl.Name
                Case "pnlTateShutsubahyo"
                    If Me.dgvTateShutsubahyo.CanFocus Then
                        Me.dgvTateShutsubahyo.Select()
                    End If
                Case "pnlTateOdds1"
                    If Me.dgvTateOddsTanFuku.CanFocus Then
                        Me.dgvTateOddsTanFuku.Select()
                    End If
                Case "pnlTateOdds2"
                    If Me.dgvTateOddsUmatan.CanFocus Then
                        Me.dgvTateOddsUmatan.Select()
                    End If
                Case "pnlTateChakudosu"
                    If Me.dgvTateChakudosu.CanFocus Then
                        Me.dgvTateChakudosu.Select()
                    End If
                Case "pnlTateZensoJoho"
                    If Me.dgvTateZensoJoho.CanFocus Then
                        Me.dgvTateZensoJoho.Select()
                    End If
                Case "pnlTateYoso"
                    If Me.dgvTateYoso.CanFocus Then
                        Me.dgvTateYoso.Select()
                    End If
                Case "pnlTateKekka"
                    If Me.dgvTateKekka.CanFocus Then
                        Me.dgvTateKekka.Select()
                    End If
            End Select

        Catch ex As Exception
            Call GsbError(ex.ToString())
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' メインデータのテーブルを作成する
    ''' </summary>
    Private Sub CreateMainData()

        Try

            'レースメインデータのカラム作成
            If MMainRaceData.Columns.Count = 0 Then
                ' Columns are added only while the table has none, so a second call does not add
                ' another set, which would fail on the duplicate names. Columns.Add(name) creates
                ' a String column, so every value in these rows is stored and read as text.
                MMainRaceData.Columns.Add("DataKubun")
                MMainRaceData.Columns.Add("MakeDate")
                MMainRaceData.Columns.Add("Year")
                MMainRaceData.Columns.Add("MonthDay")
                MMainRaceData.Columns.Add("JyoCD")
                MMainRaceData.Columns.Add("Kaiji")
                MMainRaceData.Columns.Add("Nichiji")
                MMainRaceData.Columns.Add("RaceNum")
                MMainRaceData.Columns.Add("YoubiCD")
                MMainRaceData.Columns.Add("TokuNum")
                MMainRaceData.Columns.Add("Hondai")
                MMainRaceData.Columns.Add("Fukudai")
                MMainRaceData.Columns.Add("Kakko")
                MMainRaceData.Columns.Add("Kubun")
                MMainRaceData.Columns.Add("Nkai")
                MMainRaceData.Columns.Add("Ryakusyo3")
                MMainRaceData.Columns.Add("TrackCD")
                MMainRaceData.Columns.Add("Kyori")
                MMainRaceData.Columns.Add("GradeCD")
                MMainRaceData.Columns.Add("TenkoCD")
                MMainRaceData.Columns.Add("SibaBabaCD")
                MMainRaceData.Columns.Add("DirtBabaCD")
                MMainRaceData.Columns.Add("HassoTime")
                MMainRaceData.Columns.Add("SyubetuCD")
                MMainRaceData.Columns.Add("KigoCD")
                MMainRaceData.Columns.Add("JyuryoCD")
                MMainRaceData.Columns.Add("JyokenCD1")
                MMainRaceData.Columns.Add("JyokenCD2")
                MMainRaceData.Columns.Add("JyokenCD3")
                MMainRaceData.Columns.Add("JyokenCD4")
                MMainRaceData.Columns.Add("JyokenCD5")
                MMainRaceData.Columns.Add("JyokenName")
                MMainRaceData.Columns.Add("SyussoTosu")
                MMainRaceData.Columns.Add("LapTime")
                MMainRaceData.Columns.Add("HaronTimeL")
                MMainRaceData.Columns.Add("HaronTimeS")
                MMainRaceData.Columns.Add("Corner1")
                MMainRaceData.Columns.Add("Syukaisu1")
                MMainRaceData.Columns.Add("Jyuni1")
                MMainRaceData.Columns.Add("Corner2")
                MMainRaceData.Columns.Add("Syukaisu2")
                MMainRaceData.Columns.Add("Jyuni2")
                MMainRaceData.Columns.Add("Corner3")
                MMainRaceData.Columns.Add("Syukaisu3")
                MMainRaceData.Columns.Add("Jyuni3")
                MMainRaceData.Columns.Add("Corner4")
                MMainRaceData.Columns.Add("Syukaisu4")
                MMainRaceData.Columns.Add("Jyuni4")
                MMainRaceData.Columns.Add("DataTosu")
            End If

            'レース詳細データのカラム作成
            If MMainDtlData.Columns.Count = 0 Then
                ' The detail table has its own guard, so each table is set up independently; a
                ' table that already has any columns, even a different set, is left untouched.
                MMainDtlData.Columns.Add("DataKubun")                   'データ区分
                MMainDtlData.Columns.Add("MakeDate")                    '年月日
                MMainDtlData.Columns.Add("Wakuban")                     '枠番
                MMainDtlData.Columns.Add("Umaban")                      '馬番
                MMainDtlData.Columns.Add("UmabanSort")                  '馬番（ソート用）
                MMainDtlData.Columns.Add("KettoNum")                    '血統登録番号
                MMainDtlData.Columns.Add("Bamei")                       '馬名
                MMainDtlData.Columns.Add("SexCD")                       '性別コード
                MMainDtlData.Columns.Add("Barei")                       '馬齢
                MMainDtlData.Columns.Add("KeiroCD")
                MMainDtlData.Columns.Add("Futan")                       '負担重量
                MMainDtlData.Columns.Add("BaTaijyu")                    '馬体重
                MMainDtlData.Columns.Add("ZogenFugo")                   '増減符号
                MMainDtlData.Columns.Add("ZogenSa")                     '馬体重増減
                MMainDtlData.Columns.Add("KisyuCode")                   '騎手コード
                MMainDtlData.Columns.Add("KisyuRyakusyo")               '騎手名
                MMainDtlData.Columns.Add("ChokyosiRyakusyo")            '調教師名
                MMainDtlData.Columns.Add("TozaiCD")                     '東西所属
                MMainDtlData.Columns.Add("BanusiName")                  '馬主（法人）名
                MMainDtlData.Columns.Add("Ninki")                       '人気順
                MMainDtlData.Columns.Add("NyusenJyuni")                 '入線順位
                MMainDtlData.Columns.Add("KakuteiJyuni")                '確定着順
                MMainDtlData.Columns.Add("DochakuKubun")                '同着区分
                MMainDtlData.Columns.Add("DochakuTosu")                 '同着頭数
                MMainDtlData.Columns.Add("ChakusaCD")                   '着差コード
                MMainDtlData.Columns.Add("ChakusaCDP")                  '着差コード（プラス）
                MMainDtlData.Columns.Add("ChakusaCDPP")                 '着差コード（プラスプラス）
                MMainDtlData.Columns.Add("Time")                        'タイム
                MMainDtlData.Columns.Add("HaronTimeL3")                 '後３ハロンタイム
                MMainDtlData.Columns.Add("Odds")                        'オッズ
                MMainDtlData.Columns.Add("ChokyosiCode")                '調教師コード
                MMainDtlData.Columns.Add("BanusiCode")                  '馬主コード（法人コード）
                MMainDtlData.Columns.Add("BreederCode")                 '生産者コード
                MMainDtlData.Columns.Add("Fukusyoku")                   '服色標示
                MMainDtlData.Columns.Add("ChichiMei")                   '父馬名
                MMainDtlData.Columns.Add("HahaMei")                     '母馬名
                MMainDtlData.Columns.Add("ChichiHansyokuNum")           '父馬の繁殖登録番号
                MMainDtlData.Columns.Add("HahaHansyokuNum")             '母馬の繁殖登録番号
                MMainDtlData.Columns.Add("Blinker")                     'ブリンカー使用区分
                MMainDtlData.Columns.Add("MinaraiCD")                   '見習い区分コード
                MMainDtlData.Columns.Add("KisyuName")                   '騎手名
                MMainDtlData.Columns.Add("KisyuJisseki")                '騎手成績
                MMainDtlData.Columns.Add("ChokyosiName")                '調教師名
                MMainDtlData.Columns.Add("BreederName")                 '生産者名
                MMainDtlData.Columns.Add("RuikeiSyutokuHeichi")
                MMainDtlData.Columns.Add("RuikeiHonsyoHeiti")           '平地獲得賞金
                MMainDtlData.Columns.Add("ClassJisseki")                'クラス成績
                MMainDtlData.Columns.Add("Kyakusitu")                   '脚質割合
                MMainDtlData.Columns.Add("KyakusituKubun")              '脚質集計のベースにしている場所区分
                MMainDtlData.Columns.Add("IJyoCD")                      '異常区分コード
            End If

        Catch ex As Exception
            Call GsbError(ex.ToString())
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 馬柱コントロールの作成
    ''' </summary>
    Private Sub sbMakeBacyuCtrlTate(PintIndex As Integer, ByRef Ppnlbase As AMSPanel)

        Try

            ' Find searches all nested controls of Ppnlbase. An existing lblWakuban for this index
            ' is taken to mean the whole group is already built, so a second call with the same
            ' PintIndex adds nothing.
            If Ppnlbase.Controls.Find("lblWakuban" & PintIndex.ToString(), True).Count > 0 Then
                Exit Sub
            End If

            Dim lblWakuban As New AMSLabel(components)
            Ppnlbase.Controls.Add(lblWakuban)
            lblWakuban.BackColor = System.Drawing.SystemColors.Control
            lblWakuban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            lblWakuban.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
            ' lblWakuban, lblUmaban and pnlUmaban stack at x 0 with width 52. The first spans y 1
            ' to 17, the second y 17 to 33, and the panel starts at y 34 and is 220 high; none of
            ' these coordinates depend on PintIndex.
            lblWakuban.Location = New System.Drawing.Point(0, 1)
            lblWakuban.Name = "lblWakuban" & PintIndex.ToString()
            lblWakuban.Size = New System.Drawing.Size(52, 16)
            ' TabIndex follows PintIndex for both labels, so the tab order among groups follows
            ' the index.
            lblWakuban.TabIndex = PintIndex
            lblWakuban.Text = ""
            lblWakuban.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

            Dim lblUmaban As New AMSLabel(components)
            Ppnlbase.Controls.Add(lblUmaban)
            lblUmaban.BackColor = System.Drawing.SystemColors.Control
            lblUmaban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            lblUmaban.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
            lblUmaban.Location = New System.Drawing.Point(0, 17)
            lblUmaban.Name = "lblUmaban" & PintIndex.ToString()
            lblUmaban.Size = New System.Drawing.Size(52, 16)
            lblUmaban.TabIndex = PintIndex
            ' The index is kept as a string in Tag on each control wired to sbJumpUma, so a
            ' handler given the sender can tell which group it came from; lblWakuban gets neither
            ' a Tag nor a handler.
            lblUmaban.Tag = PintIndex.ToString()
            lblUmaban.Text = ""
            lblUmaban.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

            Dim pnlUmaban As New AMSPanel(components)
            Ppnlbase.Controls.Add(pnlUmaban)
            pnlUmaban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            pnlUmaban.Font = New Font("ＭＳ ゴシック", 9.0!)
            pnlUmaban.Location = New Point(0, 34)
            pnlUmaban.Name = "pnlUmaban" & PintIndex.ToString()
            pnlUmaban.Size = New System.Drawing.Size(52, 220)
            pnlUmaban.TabIndex = 15
            pnlUmaban.Tag = PintIndex.ToString()
            ' Double-click is wired on pnlUmaban and separately on each child, because a click on
            ' a child control raises the event on that child and not on the panel.
            AddHandler pnlUmaban.MouseDoubleClick, AddressOf sbJumpUma

            Dim lblUma As New AMSLabel(components)
            ' Child coordinates below are relative to pnlUmaban. Three 17-wide strips run across
            ' it: lblHaha at x 1, lblUma at x 17 and lblChichi at x 33, each overlapping its
            ' neighbor by one pixel.
            pnlUmaban.Controls.Add(lblUma)
            lblUma.BackColor = System.Drawing.SystemColors.Control
            lblUma.BorderStyle = System.Windows.Forms.BorderStyle.None
            lblUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            lblUma.Location = New System.Drawing.Point(17, 2)
            ' These names, which use a txt prefix on label controls, are the keys any lookup by
            ' name has to use.
            lblUma.Name = "txtUmaMei" & PintIndex.ToString()
            lblUma.Size = New System.Drawing.Size(17, 164)
            lblUma.TabIndex = 14
            lblUma.Text = ""
            lblUma.Tag = PintIndex.ToString()
            lblUma.TextAlign = System.Drawing.ContentAlignment.TopCenter
            AddHandler lblUma.MouseDoubleClick, AddressOf sbJumpUma

            Dim lblChichi As New AMSLabel(components)
            pnlUmaban.Controls.Add(lblChichi)
            lblChichi.BackColor = System.Drawing.SystemColors.Control
            lblChichi.BorderStyle = System.Windows.Forms.BorderStyle.None
            lblChichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            lblChichi.Location = New System.Drawing.Point(33, 2)
            lblChichi.Name = "txtChichiMei" & PintIndex.ToString()
            lblChichi.Size = New System.Drawing.Size(17, 122)
            lblChichi.TabIndex = 14
            lblChichi.Text = ""
            lblChichi.Tag = PintIndex.ToString()
            lblChichi.TextAlign = System.Drawing.ContentAlignment.TopCenter
            AddHandler lblChichi.MouseDoubleClick, AddressOf sbJumpUma

            Dim lblHaha As New AMSLabel(components)
            pnlUmaban.Controls.Add(lblHaha)
            lblHaha.BackColor = System.Drawing.SystemColors.Control
            lblHaha.BorderStyle = System.Windows.Forms.BorderStyle.None
            lblHaha.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            lblHaha.Location = New System.Drawing.Point(1, 2)
            lblHaha.Name = "txtHahaMei" & PintIndex.ToString()
            lblHaha.Size = New System.Drawing.Size(17, 122)
            lblHaha.TabIndex = 14
            lblHaha.Text = ""
            lblHaha.Tag = PintIndex.ToString()
            lblHaha.TextAlign = System.Drawing.ContentAlignment.TopCenter
            AddHandler lblHaha.MouseDoubleClick, AddressOf sbJumpUma

            Dim lblSeireiShoku As New AMSLabel(components)
            pnlUmaban.Controls.Add(lblSeireiShoku)
            lblSeireiShoku.BackColor = System.Drawing.SystemColors.Control
            lblSeireiShoku.BorderStyle = System.Windows.Forms.BorderStyle.None
            lblSeireiShoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
            ' lblSeireiShoku starts at y 124, exactly where lblChichi (y 2, height 122) ends, and
            ' runs to y 167 in the same x 33 strip.
            lblSeireiShoku.Location = New System.Drawing.Point(33, 124)
            lblSeireiShoku.Name = "txtSeireishoku" & PintIndex.ToString()
            lblSeireiShoku.Size = New System.Drawing.Size(17, 43)
            lblSeireiShoku.TabIndex = 14
            lblSeireiShoku.Text = ""
            lblSeireiShoku.TextAlign = System.Drawing.ContentAlignment.TopCenter
            lblSeireiShoku.Tag = PintIndex.ToString()
            AddHandler lblSeireiShoku.MouseDoubleClick, AddressOf sbJumpUma

            Dim lblBlinker As New AMSLabel(components)
            pnlUmaban.Controls.Add(lblBlinker)
            lblBlinker.BackColor = System.Drawing.SystemColors.Control
            lblBlinker.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            ' lblBlinker covers y 146 to 163 in the x 1 strip, below lblHaha, which ends at y 124.
            ' It is created hidden with its text already set, so only Visible needs to change to
            ' show it.
            lblBlinker.Location = New System.Drawing.Point(1, 146)
            lblBlinker.Name = "lblBlinker" & PintIndex.ToString()
            lblBlinker.Size = New System.Drawing.Size(17, 17)
            lblBlinker.TabIndex = 1
            lblBlinker.Text = "Ｂ"
            lblBlinker.Visible = False
            lblBlinker.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            lblBlinker.Tag = PintIndex.ToString()
            AddHandler lblBlinker.MouseDoubleClick, AddressOf sbJumpUma

            Dim picUniform As New AMSPictureBox(components)
            pnlUmaban.Controls.Add(picUniform)
            ' picUniform spans x -1 to 51 and y 168 to 218, below lblSeireiShoku and inside the
            ' 220-high panel; TabStop is off, so tabbing skips it.
            picUniform.Location = New System.Drawing.Point(-1, 168)
            picUniform.Name = "picUniform" & PintIndex.ToString()
            picUniform.Size = New System.Drawing.Size(52, 50)
            picUniform.TabIndex = 2
            picUniform.TabStop = False
            picUniform.Tag = PintIndex.ToString()
            AddHandler picUniform.MouseDoubleClick, AddressOf sbJumpUma

        Catch ex As Exception
            Call GsbError(ex.ToString())
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 馬柱コントロールの削除
    ''' </summary>
    Private Sub sbDeleteBacyuCtrlTate(PintIndex As Integer, ByRef Ppnlbase As AMSPanel)

        Try

            ' The method returns without doing anything when no lblWakuban exists for the index,
            ' so deleting a group that was never built, or deleting it twice, raises no error.
            If Ppnlbase.Controls.Find("lblWakuban" & PintIndex.ToString(), True).Count <= 0 Then
                Exit Sub
            End If
            ' Disposing a control removes it from its parent's collection, and disposing pnlUmaban
            ' also disposes the labels and picture box inside it, so these three calls clear the
            ' whole group. The indexer here sees only direct children of Ppnlbase.
            Ppnlbase.Controls("lblWakuban" & PintIndex.ToString()).Dispose()
            Ppnlbase.Controls("lblUmaban" & PintIndex.ToString()).Dispose()
            Ppnlbase.Controls("pnlUmaban" & PintIndex.ToString()).Dispose()

        Catch ex As Exception
            Call GsbError(ex.ToString())
            Throw ex
        End Try

    End Sub

#End Region

End Class
