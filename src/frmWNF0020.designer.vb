Partial Class frmWNF0020
    Inherits UmaViewNext.frmUmaBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TlpBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTitleUma = New AMSControl.AMSLabel(Me.components)
        Me.lblUma5 = New AMSControl.AMSLabel(Me.components)
        Me.lblUma4 = New AMSControl.AMSLabel(Me.components)
        Me.lblUma3 = New AMSControl.AMSLabel(Me.components)
        Me.lblUma2 = New AMSControl.AMSLabel(Me.components)
        Me.lblUma1 = New AMSControl.AMSLabel(Me.components)
        Me.lblNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade2 = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade1 = New AMSControl.AMSLabel(Me.components)
        Me.lblNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lblYukoHyo5 = New AMSControl.AMSLabel(Me.components)
        Me.lblNinki5 = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade5 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRace5 = New AMSControl.AMSLabel(Me.components)
        Me.lblYukoHyo4 = New AMSControl.AMSLabel(Me.components)
        Me.lblNinki4 = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade4 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceNm4 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRace4 = New AMSControl.AMSLabel(Me.components)
        Me.lblYukoHyo3 = New AMSControl.AMSLabel(Me.components)
        Me.lblNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade3 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceNm3 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRace3 = New AMSControl.AMSLabel(Me.components)
        Me.lblYukoHyo2 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceNm2 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRace2 = New AMSControl.AMSLabel(Me.components)
        Me.lblYukoHyo1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRaceNm = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleGrade = New AMSControl.AMSLabel(Me.components)
        Me.cmdClose = New AMSControl.AMSButton(Me.components)
        Me.lblRaceNm5 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceNm1 = New AMSControl.AMSLabel(Me.components)
        Me.lblKumiban = New AMSControl.AMSLabel(Me.components)
        Me.lblPay = New AMSControl.AMSLabel(Me.components)
        Me.lblTekichuHyo = New AMSControl.AMSLabel(Me.components)
        Me.lblCOZanDaka = New AMSControl.AMSLabel(Me.components)
        Me.lblHatsubaiKin = New AMSControl.AMSLabel(Me.components)
        Me.lblHatsubaiHyo = New AMSControl.AMSLabel(Me.components)
        Me.lblCOShoki = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleYukoHyo = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleNinki = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRace1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleCOZanDaka = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleKumiban = New AMSControl.AMSLabel(Me.components)
        Me.lblTitlePay = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleTekichuHyo = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHatsubaiKin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHatsubaiHyo = New AMSControl.AMSLabel(Me.components)
        Me.lblKikan = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleCOShoki = New AMSControl.AMSLabel(Me.components)
        Me.cmbUma2 = New AMSControl.AMSComboBox(Me.components)
        Me.cmbUma1 = New AMSControl.AMSComboBox(Me.components)
        Me.cmbUma5 = New AMSControl.AMSComboBox(Me.components)
        Me.cmbUma4 = New AMSControl.AMSComboBox(Me.components)
        Me.cmbUma3 = New AMSControl.AMSComboBox(Me.components)
        Me.lblStop = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHassoTime = New AMSControl.AMSLabel(Me.components)
        Me.lblHassoTime1 = New AMSControl.AMSLabel(Me.components)
        Me.lblHassoTime2 = New AMSControl.AMSLabel(Me.components)
        Me.lblHassoTime3 = New AMSControl.AMSLabel(Me.components)
        Me.lblHassoTime4 = New AMSControl.AMSLabel(Me.components)
        Me.lblHassoTime5 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceStop1 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceStop2 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceStop3 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceStop4 = New AMSControl.AMSLabel(Me.components)
        Me.lblRaceStop5 = New AMSControl.AMSLabel(Me.components)
        Me.lblHenkan = New AMSControl.AMSLabel(Me.components)
        Me.SuspendLayout()
        '
        'TlpBtn
        '
        Me.TlpBtn.AutoPopDelay = 20000
        Me.TlpBtn.InitialDelay = 100
        Me.TlpBtn.ReshowDelay = 100
        '
        'lblTitleUma
        '
        Me.lblTitleUma.BackColor = System.Drawing.Color.Silver
        Me.lblTitleUma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleUma.Location = New System.Drawing.Point(20, 226)
        Me.lblTitleUma.Name = "lblTitleUma"
        Me.lblTitleUma.Size = New System.Drawing.Size(70, 20)
        Me.lblTitleUma.TabIndex = 31
        Me.lblTitleUma.Text = "勝馬"
        Me.lblTitleUma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUma5
        '
        Me.lblUma5.BackColor = System.Drawing.Color.White
        Me.lblUma5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUma5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUma5.Location = New System.Drawing.Point(725, 226)
        Me.lblUma5.Name = "lblUma5"
        Me.lblUma5.Size = New System.Drawing.Size(160, 20)
        Me.lblUma5.TabIndex = 41
        Me.lblUma5.Text = "馬名５"
        Me.lblUma5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUma4
        '
        Me.lblUma4.BackColor = System.Drawing.Color.White
        Me.lblUma4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUma4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUma4.Location = New System.Drawing.Point(566, 226)
        Me.lblUma4.Name = "lblUma4"
        Me.lblUma4.Size = New System.Drawing.Size(160, 20)
        Me.lblUma4.TabIndex = 39
        Me.lblUma4.Text = "馬名４"
        Me.lblUma4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUma3
        '
        Me.lblUma3.BackColor = System.Drawing.Color.White
        Me.lblUma3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUma3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUma3.Location = New System.Drawing.Point(407, 226)
        Me.lblUma3.Name = "lblUma3"
        Me.lblUma3.Size = New System.Drawing.Size(160, 20)
        Me.lblUma3.TabIndex = 37
        Me.lblUma3.Text = "馬名３"
        Me.lblUma3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUma2
        '
        Me.lblUma2.BackColor = System.Drawing.Color.White
        Me.lblUma2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUma2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUma2.Location = New System.Drawing.Point(248, 226)
        Me.lblUma2.Name = "lblUma2"
        Me.lblUma2.Size = New System.Drawing.Size(160, 20)
        Me.lblUma2.TabIndex = 35
        Me.lblUma2.Text = "馬名２"
        Me.lblUma2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUma1
        '
        Me.lblUma1.BackColor = System.Drawing.Color.White
        Me.lblUma1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUma1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUma1.Location = New System.Drawing.Point(89, 226)
        Me.lblUma1.Name = "lblUma1"
        Me.lblUma1.Size = New System.Drawing.Size(160, 20)
        Me.lblUma1.TabIndex = 33
        Me.lblUma1.Text = "馬名１"
        Me.lblUma1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNinki2
        '
        Me.lblNinki2.BackColor = System.Drawing.Color.White
        Me.lblNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNinki2.Location = New System.Drawing.Point(248, 245)
        Me.lblNinki2.Name = "lblNinki2"
        Me.lblNinki2.Size = New System.Drawing.Size(160, 20)
        Me.lblNinki2.TabIndex = 44
        Me.lblNinki2.Text = "99人気"
        Me.lblNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGrade2
        '
        Me.lblGrade2.BackColor = System.Drawing.Color.White
        Me.lblGrade2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGrade2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade2.Location = New System.Drawing.Point(248, 207)
        Me.lblGrade2.Name = "lblGrade2"
        Me.lblGrade2.Size = New System.Drawing.Size(160, 20)
        Me.lblGrade2.TabIndex = 27
        Me.lblGrade2.Text = "G3"
        Me.lblGrade2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGrade1
        '
        Me.lblGrade1.BackColor = System.Drawing.Color.White
        Me.lblGrade1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGrade1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade1.Location = New System.Drawing.Point(89, 207)
        Me.lblGrade1.Name = "lblGrade1"
        Me.lblGrade1.Size = New System.Drawing.Size(160, 20)
        Me.lblGrade1.TabIndex = 26
        Me.lblGrade1.Text = "G3"
        Me.lblGrade1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNinki1
        '
        Me.lblNinki1.BackColor = System.Drawing.Color.White
        Me.lblNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNinki1.Location = New System.Drawing.Point(89, 245)
        Me.lblNinki1.Name = "lblNinki1"
        Me.lblNinki1.Size = New System.Drawing.Size(160, 20)
        Me.lblNinki1.TabIndex = 43
        Me.lblNinki1.Text = "99人気"
        Me.lblNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYukoHyo5
        '
        Me.lblYukoHyo5.BackColor = System.Drawing.Color.White
        Me.lblYukoHyo5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYukoHyo5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblYukoHyo5.Location = New System.Drawing.Point(725, 270)
        Me.lblYukoHyo5.Name = "lblYukoHyo5"
        Me.lblYukoHyo5.Size = New System.Drawing.Size(160, 20)
        Me.lblYukoHyo5.TabIndex = 53
        Me.lblYukoHyo5.Text = "99,999,999,999票"
        Me.lblYukoHyo5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNinki5
        '
        Me.lblNinki5.BackColor = System.Drawing.Color.White
        Me.lblNinki5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNinki5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNinki5.Location = New System.Drawing.Point(725, 245)
        Me.lblNinki5.Name = "lblNinki5"
        Me.lblNinki5.Size = New System.Drawing.Size(160, 20)
        Me.lblNinki5.TabIndex = 47
        Me.lblNinki5.Text = "99人気"
        Me.lblNinki5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGrade5
        '
        Me.lblGrade5.BackColor = System.Drawing.Color.White
        Me.lblGrade5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGrade5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade5.Location = New System.Drawing.Point(725, 207)
        Me.lblGrade5.Name = "lblGrade5"
        Me.lblGrade5.Size = New System.Drawing.Size(160, 20)
        Me.lblGrade5.TabIndex = 30
        Me.lblGrade5.Text = "G3"
        Me.lblGrade5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleRace5
        '
        Me.lblTitleRace5.BackColor = System.Drawing.Color.Silver
        Me.lblTitleRace5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleRace5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRace5.Location = New System.Drawing.Point(725, 125)
        Me.lblTitleRace5.Name = "lblTitleRace5"
        Me.lblTitleRace5.Size = New System.Drawing.Size(160, 20)
        Me.lblTitleRace5.TabIndex = 12
        Me.lblTitleRace5.Text = "第５レース目"
        Me.lblTitleRace5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYukoHyo4
        '
        Me.lblYukoHyo4.BackColor = System.Drawing.Color.White
        Me.lblYukoHyo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYukoHyo4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblYukoHyo4.Location = New System.Drawing.Point(566, 270)
        Me.lblYukoHyo4.Name = "lblYukoHyo4"
        Me.lblYukoHyo4.Size = New System.Drawing.Size(160, 20)
        Me.lblYukoHyo4.TabIndex = 52
        Me.lblYukoHyo4.Text = "99,999,999,999票"
        Me.lblYukoHyo4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNinki4
        '
        Me.lblNinki4.BackColor = System.Drawing.Color.White
        Me.lblNinki4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNinki4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNinki4.Location = New System.Drawing.Point(566, 245)
        Me.lblNinki4.Name = "lblNinki4"
        Me.lblNinki4.Size = New System.Drawing.Size(160, 20)
        Me.lblNinki4.TabIndex = 46
        Me.lblNinki4.Text = "99人気"
        Me.lblNinki4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGrade4
        '
        Me.lblGrade4.BackColor = System.Drawing.Color.White
        Me.lblGrade4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGrade4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade4.Location = New System.Drawing.Point(566, 207)
        Me.lblGrade4.Name = "lblGrade4"
        Me.lblGrade4.Size = New System.Drawing.Size(160, 20)
        Me.lblGrade4.TabIndex = 29
        Me.lblGrade4.Text = "G3"
        Me.lblGrade4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRaceNm4
        '
        Me.lblRaceNm4.BackColor = System.Drawing.Color.White
        Me.lblRaceNm4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRaceNm4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceNm4.Location = New System.Drawing.Point(566, 163)
        Me.lblRaceNm4.Name = "lblRaceNm4"
        Me.lblRaceNm4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblRaceNm4.Size = New System.Drawing.Size(160, 45)
        Me.lblRaceNm4.TabIndex = 23
        Me.lblRaceNm4.Text = "99R 第99回 場名 99日目 レース名５６７８９０１２３４５６７８９０..."
        '
        'lblTitleRace4
        '
        Me.lblTitleRace4.BackColor = System.Drawing.Color.Silver
        Me.lblTitleRace4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleRace4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRace4.Location = New System.Drawing.Point(566, 125)
        Me.lblTitleRace4.Name = "lblTitleRace4"
        Me.lblTitleRace4.Size = New System.Drawing.Size(160, 20)
        Me.lblTitleRace4.TabIndex = 11
        Me.lblTitleRace4.Text = "第４レース目"
        Me.lblTitleRace4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYukoHyo3
        '
        Me.lblYukoHyo3.BackColor = System.Drawing.Color.White
        Me.lblYukoHyo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYukoHyo3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblYukoHyo3.Location = New System.Drawing.Point(407, 270)
        Me.lblYukoHyo3.Name = "lblYukoHyo3"
        Me.lblYukoHyo3.Size = New System.Drawing.Size(160, 20)
        Me.lblYukoHyo3.TabIndex = 51
        Me.lblYukoHyo3.Text = "99,999,999,999票"
        Me.lblYukoHyo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNinki3
        '
        Me.lblNinki3.BackColor = System.Drawing.Color.White
        Me.lblNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNinki3.Location = New System.Drawing.Point(407, 245)
        Me.lblNinki3.Name = "lblNinki3"
        Me.lblNinki3.Size = New System.Drawing.Size(160, 20)
        Me.lblNinki3.TabIndex = 45
        Me.lblNinki3.Text = "99人気"
        Me.lblNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGrade3
        '
        Me.lblGrade3.BackColor = System.Drawing.Color.White
        Me.lblGrade3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGrade3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade3.Location = New System.Drawing.Point(407, 207)
        Me.lblGrade3.Name = "lblGrade3"
        Me.lblGrade3.Size = New System.Drawing.Size(160, 20)
        Me.lblGrade3.TabIndex = 28
        Me.lblGrade3.Text = "G3"
        Me.lblGrade3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRaceNm3
        '
        Me.lblRaceNm3.BackColor = System.Drawing.Color.White
        Me.lblRaceNm3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRaceNm3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceNm3.Location = New System.Drawing.Point(407, 163)
        Me.lblRaceNm3.Name = "lblRaceNm3"
        Me.lblRaceNm3.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblRaceNm3.Size = New System.Drawing.Size(160, 45)
        Me.lblRaceNm3.TabIndex = 22
        Me.lblRaceNm3.Text = "99R 第99回 場名 99日目 レース名５６７８９０１２３４５６７８９０..."
        '
        'lblTitleRace3
        '
        Me.lblTitleRace3.BackColor = System.Drawing.Color.Silver
        Me.lblTitleRace3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleRace3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRace3.Location = New System.Drawing.Point(407, 125)
        Me.lblTitleRace3.Name = "lblTitleRace3"
        Me.lblTitleRace3.Size = New System.Drawing.Size(160, 20)
        Me.lblTitleRace3.TabIndex = 10
        Me.lblTitleRace3.Text = "第３レース目"
        Me.lblTitleRace3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYukoHyo2
        '
        Me.lblYukoHyo2.BackColor = System.Drawing.Color.White
        Me.lblYukoHyo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYukoHyo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblYukoHyo2.Location = New System.Drawing.Point(248, 270)
        Me.lblYukoHyo2.Name = "lblYukoHyo2"
        Me.lblYukoHyo2.Size = New System.Drawing.Size(160, 20)
        Me.lblYukoHyo2.TabIndex = 50
        Me.lblYukoHyo2.Text = "99,999,999,999票"
        Me.lblYukoHyo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRaceNm2
        '
        Me.lblRaceNm2.BackColor = System.Drawing.Color.White
        Me.lblRaceNm2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRaceNm2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceNm2.Location = New System.Drawing.Point(248, 163)
        Me.lblRaceNm2.Name = "lblRaceNm2"
        Me.lblRaceNm2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblRaceNm2.Size = New System.Drawing.Size(160, 45)
        Me.lblRaceNm2.TabIndex = 21
        Me.lblRaceNm2.Text = "99R 第99回 場名 99日目 レース名５６７８９０１２３４５６７８９０..."
        '
        'lblTitleRace2
        '
        Me.lblTitleRace2.BackColor = System.Drawing.Color.Silver
        Me.lblTitleRace2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleRace2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRace2.Location = New System.Drawing.Point(248, 125)
        Me.lblTitleRace2.Name = "lblTitleRace2"
        Me.lblTitleRace2.Size = New System.Drawing.Size(160, 20)
        Me.lblTitleRace2.TabIndex = 9
        Me.lblTitleRace2.Text = "第２レース目"
        Me.lblTitleRace2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYukoHyo1
        '
        Me.lblYukoHyo1.BackColor = System.Drawing.Color.White
        Me.lblYukoHyo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYukoHyo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblYukoHyo1.Location = New System.Drawing.Point(89, 270)
        Me.lblYukoHyo1.Name = "lblYukoHyo1"
        Me.lblYukoHyo1.Size = New System.Drawing.Size(160, 20)
        Me.lblYukoHyo1.TabIndex = 49
        Me.lblYukoHyo1.Text = "99,999,999,999票"
        Me.lblYukoHyo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleRaceNm
        '
        Me.lblTitleRaceNm.BackColor = System.Drawing.Color.Silver
        Me.lblTitleRaceNm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleRaceNm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRaceNm.Location = New System.Drawing.Point(20, 163)
        Me.lblTitleRaceNm.Name = "lblTitleRaceNm"
        Me.lblTitleRaceNm.Size = New System.Drawing.Size(70, 45)
        Me.lblTitleRaceNm.TabIndex = 19
        Me.lblTitleRaceNm.Text = "レース名"
        Me.lblTitleRaceNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleGrade
        '
        Me.lblTitleGrade.BackColor = System.Drawing.Color.Silver
        Me.lblTitleGrade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleGrade.Location = New System.Drawing.Point(20, 207)
        Me.lblTitleGrade.Name = "lblTitleGrade"
        Me.lblTitleGrade.Size = New System.Drawing.Size(70, 20)
        Me.lblTitleGrade.TabIndex = 25
        Me.lblTitleGrade.Text = "種別"
        Me.lblTitleGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdClose.Location = New System.Drawing.Point(817, 386)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 62
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblRaceNm5
        '
        Me.lblRaceNm5.BackColor = System.Drawing.Color.White
        Me.lblRaceNm5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRaceNm5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceNm5.Location = New System.Drawing.Point(725, 163)
        Me.lblRaceNm5.Name = "lblRaceNm5"
        Me.lblRaceNm5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblRaceNm5.Size = New System.Drawing.Size(160, 45)
        Me.lblRaceNm5.TabIndex = 24
        Me.lblRaceNm5.Text = "99R 第99回 場名 99日目 レース名５６７８９０１２３４５６７８９０..."
        '
        'lblRaceNm1
        '
        Me.lblRaceNm1.BackColor = System.Drawing.Color.White
        Me.lblRaceNm1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRaceNm1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceNm1.Location = New System.Drawing.Point(89, 163)
        Me.lblRaceNm1.Name = "lblRaceNm1"
        Me.lblRaceNm1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblRaceNm1.Size = New System.Drawing.Size(160, 45)
        Me.lblRaceNm1.TabIndex = 20
        Me.lblRaceNm1.Text = "99R 第99回 場名 99日目 レース名５６７８９０１２３４５６７８９０..."
        '
        'lblKumiban
        '
        Me.lblKumiban.BackColor = System.Drawing.Color.White
        Me.lblKumiban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKumiban.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKumiban.Location = New System.Drawing.Point(20, 331)
        Me.lblKumiban.Name = "lblKumiban"
        Me.lblKumiban.Size = New System.Drawing.Size(129, 23)
        Me.lblKumiban.TabIndex = 57
        Me.lblKumiban.Text = "99-99-99-99-99"
        Me.lblKumiban.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPay
        '
        Me.lblPay.BackColor = System.Drawing.Color.White
        Me.lblPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPay.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPay.Location = New System.Drawing.Point(158, 331)
        Me.lblPay.Name = "lblPay"
        Me.lblPay.Size = New System.Drawing.Size(187, 23)
        Me.lblPay.TabIndex = 58
        Me.lblPay.Text = "999,999,999,999,999円"
        Me.lblPay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTekichuHyo
        '
        Me.lblTekichuHyo.BackColor = System.Drawing.Color.White
        Me.lblTekichuHyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTekichuHyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTekichuHyo.Location = New System.Drawing.Point(354, 331)
        Me.lblTekichuHyo.Name = "lblTekichuHyo"
        Me.lblTekichuHyo.Size = New System.Drawing.Size(140, 23)
        Me.lblTekichuHyo.TabIndex = 59
        Me.lblTekichuHyo.Text = "9,999,999,999票"
        Me.lblTekichuHyo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOZanDaka
        '
        Me.lblCOZanDaka.BackColor = System.Drawing.Color.White
        Me.lblCOZanDaka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCOZanDaka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOZanDaka.Location = New System.Drawing.Point(199, 362)
        Me.lblCOZanDaka.Name = "lblCOZanDaka"
        Me.lblCOZanDaka.Size = New System.Drawing.Size(210, 20)
        Me.lblCOZanDaka.TabIndex = 61
        Me.lblCOZanDaka.Text = "999,999,999,999,999円"
        Me.lblCOZanDaka.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHatsubaiKin
        '
        Me.lblHatsubaiKin.BackColor = System.Drawing.Color.White
        Me.lblHatsubaiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHatsubaiKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHatsubaiKin.Location = New System.Drawing.Point(20, 95)
        Me.lblHatsubaiKin.Name = "lblHatsubaiKin"
        Me.lblHatsubaiKin.Size = New System.Drawing.Size(180, 23)
        Me.lblHatsubaiKin.TabIndex = 7
        Me.lblHatsubaiKin.Text = "999,999,999,999,999円"
        Me.lblHatsubaiKin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHatsubaiHyo
        '
        Me.lblHatsubaiHyo.BackColor = System.Drawing.Color.White
        Me.lblHatsubaiHyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHatsubaiHyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHatsubaiHyo.Location = New System.Drawing.Point(209, 95)
        Me.lblHatsubaiHyo.Name = "lblHatsubaiHyo"
        Me.lblHatsubaiHyo.Size = New System.Drawing.Size(140, 23)
        Me.lblHatsubaiHyo.TabIndex = 5
        Me.lblHatsubaiHyo.Text = "99,999,999,999票"
        Me.lblHatsubaiHyo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCOShoki
        '
        Me.lblCOShoki.BackColor = System.Drawing.Color.White
        Me.lblCOShoki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCOShoki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCOShoki.Location = New System.Drawing.Point(199, 46)
        Me.lblCOShoki.Name = "lblCOShoki"
        Me.lblCOShoki.Size = New System.Drawing.Size(210, 20)
        Me.lblCOShoki.TabIndex = 3
        Me.lblCOShoki.Text = "999,999,999,999,999円"
        Me.lblCOShoki.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleYukoHyo
        '
        Me.lblTitleYukoHyo.BackColor = System.Drawing.Color.Silver
        Me.lblTitleYukoHyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleYukoHyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleYukoHyo.Location = New System.Drawing.Point(20, 270)
        Me.lblTitleYukoHyo.Name = "lblTitleYukoHyo"
        Me.lblTitleYukoHyo.Size = New System.Drawing.Size(70, 20)
        Me.lblTitleYukoHyo.TabIndex = 48
        Me.lblTitleYukoHyo.Text = "残り票数"
        Me.lblTitleYukoHyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleNinki
        '
        Me.lblTitleNinki.BackColor = System.Drawing.Color.Silver
        Me.lblTitleNinki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleNinki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleNinki.Location = New System.Drawing.Point(20, 245)
        Me.lblTitleNinki.Name = "lblTitleNinki"
        Me.lblTitleNinki.Size = New System.Drawing.Size(70, 20)
        Me.lblTitleNinki.TabIndex = 42
        Me.lblTitleNinki.Text = "単勝人気"
        Me.lblTitleNinki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleRace1
        '
        Me.lblTitleRace1.BackColor = System.Drawing.Color.Silver
        Me.lblTitleRace1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleRace1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRace1.Location = New System.Drawing.Point(89, 125)
        Me.lblTitleRace1.Name = "lblTitleRace1"
        Me.lblTitleRace1.Size = New System.Drawing.Size(160, 20)
        Me.lblTitleRace1.TabIndex = 8
        Me.lblTitleRace1.Text = "第１レース目"
        Me.lblTitleRace1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleCOZanDaka
        '
        Me.lblTitleCOZanDaka.BackColor = System.Drawing.Color.Silver
        Me.lblTitleCOZanDaka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleCOZanDaka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleCOZanDaka.Location = New System.Drawing.Point(20, 362)
        Me.lblTitleCOZanDaka.Name = "lblTitleCOZanDaka"
        Me.lblTitleCOZanDaka.Size = New System.Drawing.Size(180, 20)
        Me.lblTitleCOZanDaka.TabIndex = 60
        Me.lblTitleCOZanDaka.Text = "次回へのキャリーオーバー"
        Me.lblTitleCOZanDaka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleKumiban
        '
        Me.lblTitleKumiban.BackColor = System.Drawing.Color.Silver
        Me.lblTitleKumiban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleKumiban.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleKumiban.Location = New System.Drawing.Point(20, 309)
        Me.lblTitleKumiban.Name = "lblTitleKumiban"
        Me.lblTitleKumiban.Size = New System.Drawing.Size(129, 23)
        Me.lblTitleKumiban.TabIndex = 54
        Me.lblTitleKumiban.Text = "的中馬番"
        Me.lblTitleKumiban.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitlePay
        '
        Me.lblTitlePay.BackColor = System.Drawing.Color.Silver
        Me.lblTitlePay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitlePay.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitlePay.Location = New System.Drawing.Point(158, 309)
        Me.lblTitlePay.Name = "lblTitlePay"
        Me.lblTitlePay.Size = New System.Drawing.Size(187, 23)
        Me.lblTitlePay.TabIndex = 55
        Me.lblTitlePay.Text = "払戻金"
        Me.lblTitlePay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleTekichuHyo
        '
        Me.lblTitleTekichuHyo.BackColor = System.Drawing.Color.Silver
        Me.lblTitleTekichuHyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleTekichuHyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleTekichuHyo.Location = New System.Drawing.Point(354, 309)
        Me.lblTitleTekichuHyo.Name = "lblTitleTekichuHyo"
        Me.lblTitleTekichuHyo.Size = New System.Drawing.Size(140, 23)
        Me.lblTitleTekichuHyo.TabIndex = 56
        Me.lblTitleTekichuHyo.Text = "的中票数"
        Me.lblTitleTekichuHyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHatsubaiKin
        '
        Me.lblTitleHatsubaiKin.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHatsubaiKin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHatsubaiKin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHatsubaiKin.Location = New System.Drawing.Point(20, 73)
        Me.lblTitleHatsubaiKin.Name = "lblTitleHatsubaiKin"
        Me.lblTitleHatsubaiKin.Size = New System.Drawing.Size(180, 23)
        Me.lblTitleHatsubaiKin.TabIndex = 6
        Me.lblTitleHatsubaiKin.Text = "発売金額"
        Me.lblTitleHatsubaiKin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHatsubaiHyo
        '
        Me.lblTitleHatsubaiHyo.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHatsubaiHyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHatsubaiHyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHatsubaiHyo.Location = New System.Drawing.Point(209, 73)
        Me.lblTitleHatsubaiHyo.Name = "lblTitleHatsubaiHyo"
        Me.lblTitleHatsubaiHyo.Size = New System.Drawing.Size(140, 23)
        Me.lblTitleHatsubaiHyo.TabIndex = 4
        Me.lblTitleHatsubaiHyo.Text = "発売票数"
        Me.lblTitleHatsubaiHyo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKikan
        '
        Me.lblKikan.BackColor = System.Drawing.SystemColors.Control
        Me.lblKikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKikan.Location = New System.Drawing.Point(1, 10)
        Me.lblKikan.Name = "lblKikan"
        Me.lblKikan.Size = New System.Drawing.Size(902, 30)
        Me.lblKikan.TabIndex = 1
        Me.lblKikan.Text = "2014/09/06(土)"
        Me.lblKikan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleCOShoki
        '
        Me.lblTitleCOShoki.BackColor = System.Drawing.Color.Silver
        Me.lblTitleCOShoki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleCOShoki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleCOShoki.Location = New System.Drawing.Point(20, 46)
        Me.lblTitleCOShoki.Name = "lblTitleCOShoki"
        Me.lblTitleCOShoki.Size = New System.Drawing.Size(180, 20)
        Me.lblTitleCOShoki.TabIndex = 2
        Me.lblTitleCOShoki.Text = "前回までのキャリーオーバー"
        Me.lblTitleCOShoki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUma2
        '
        Me.cmbUma2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUma2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUma2.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUma2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUma2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbUma2.Location = New System.Drawing.Point(248, 226)
        Me.cmbUma2.Name = "cmbUma2"
        Me.cmbUma2.Size = New System.Drawing.Size(160, 20)
        Me.cmbUma2.TabIndex = 34
        '
        'cmbUma1
        '
        Me.cmbUma1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUma1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUma1.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUma1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUma1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbUma1.Location = New System.Drawing.Point(89, 226)
        Me.cmbUma1.Name = "cmbUma1"
        Me.cmbUma1.Size = New System.Drawing.Size(160, 20)
        Me.cmbUma1.TabIndex = 32
        '
        'cmbUma5
        '
        Me.cmbUma5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUma5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUma5.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUma5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUma5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbUma5.Location = New System.Drawing.Point(725, 226)
        Me.cmbUma5.Name = "cmbUma5"
        Me.cmbUma5.Size = New System.Drawing.Size(160, 20)
        Me.cmbUma5.TabIndex = 40
        '
        'cmbUma4
        '
        Me.cmbUma4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUma4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUma4.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUma4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUma4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbUma4.Location = New System.Drawing.Point(566, 226)
        Me.cmbUma4.Name = "cmbUma4"
        Me.cmbUma4.Size = New System.Drawing.Size(160, 20)
        Me.cmbUma4.TabIndex = 38
        '
        'cmbUma3
        '
        Me.cmbUma3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUma3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUma3.BackColor = System.Drawing.SystemColors.Window
        Me.cmbUma3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUma3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbUma3.Location = New System.Drawing.Point(407, 226)
        Me.cmbUma3.Name = "cmbUma3"
        Me.cmbUma3.Size = New System.Drawing.Size(160, 20)
        Me.cmbUma3.TabIndex = 36
        '
        'lblStop
        '
        Me.lblStop.BackColor = System.Drawing.Color.Red
        Me.lblStop.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStop.ForeColor = System.Drawing.Color.White
        Me.lblStop.Location = New System.Drawing.Point(20, 13)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(63, 25)
        Me.lblStop.TabIndex = 0
        Me.lblStop.Text = "中止"
        Me.lblStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleHassoTime
        '
        Me.lblTitleHassoTime.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHassoTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHassoTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHassoTime.Location = New System.Drawing.Point(20, 144)
        Me.lblTitleHassoTime.Name = "lblTitleHassoTime"
        Me.lblTitleHassoTime.Size = New System.Drawing.Size(70, 20)
        Me.lblTitleHassoTime.TabIndex = 13
        Me.lblTitleHassoTime.Text = "発走時刻"
        Me.lblTitleHassoTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHassoTime1
        '
        Me.lblHassoTime1.BackColor = System.Drawing.Color.White
        Me.lblHassoTime1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHassoTime1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHassoTime1.Location = New System.Drawing.Point(89, 144)
        Me.lblHassoTime1.Name = "lblHassoTime1"
        Me.lblHassoTime1.Size = New System.Drawing.Size(160, 20)
        Me.lblHassoTime1.TabIndex = 14
        Me.lblHassoTime1.Text = "99:99"
        Me.lblHassoTime1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHassoTime2
        '
        Me.lblHassoTime2.BackColor = System.Drawing.Color.White
        Me.lblHassoTime2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHassoTime2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHassoTime2.Location = New System.Drawing.Point(248, 144)
        Me.lblHassoTime2.Name = "lblHassoTime2"
        Me.lblHassoTime2.Size = New System.Drawing.Size(160, 20)
        Me.lblHassoTime2.TabIndex = 15
        Me.lblHassoTime2.Text = "99:99"
        Me.lblHassoTime2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHassoTime3
        '
        Me.lblHassoTime3.BackColor = System.Drawing.Color.White
        Me.lblHassoTime3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHassoTime3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHassoTime3.Location = New System.Drawing.Point(407, 144)
        Me.lblHassoTime3.Name = "lblHassoTime3"
        Me.lblHassoTime3.Size = New System.Drawing.Size(160, 20)
        Me.lblHassoTime3.TabIndex = 16
        Me.lblHassoTime3.Text = "99:99"
        Me.lblHassoTime3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHassoTime4
        '
        Me.lblHassoTime4.BackColor = System.Drawing.Color.White
        Me.lblHassoTime4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHassoTime4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHassoTime4.Location = New System.Drawing.Point(566, 144)
        Me.lblHassoTime4.Name = "lblHassoTime4"
        Me.lblHassoTime4.Size = New System.Drawing.Size(160, 20)
        Me.lblHassoTime4.TabIndex = 17
        Me.lblHassoTime4.Text = "99:99"
        Me.lblHassoTime4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHassoTime5
        '
        Me.lblHassoTime5.BackColor = System.Drawing.Color.White
        Me.lblHassoTime5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHassoTime5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHassoTime5.Location = New System.Drawing.Point(725, 144)
        Me.lblHassoTime5.Name = "lblHassoTime5"
        Me.lblHassoTime5.Size = New System.Drawing.Size(160, 20)
        Me.lblHassoTime5.TabIndex = 18
        Me.lblHassoTime5.Text = "99:99"
        Me.lblHassoTime5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRaceStop1
        '
        Me.lblRaceStop1.BackColor = System.Drawing.Color.Red
        Me.lblRaceStop1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceStop1.ForeColor = System.Drawing.Color.White
        Me.lblRaceStop1.Location = New System.Drawing.Point(205, 128)
        Me.lblRaceStop1.Name = "lblRaceStop1"
        Me.lblRaceStop1.Size = New System.Drawing.Size(40, 14)
        Me.lblRaceStop1.TabIndex = 63
        Me.lblRaceStop1.Text = "中止"
        Me.lblRaceStop1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRaceStop2
        '
        Me.lblRaceStop2.BackColor = System.Drawing.Color.Red
        Me.lblRaceStop2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceStop2.ForeColor = System.Drawing.Color.White
        Me.lblRaceStop2.Location = New System.Drawing.Point(364, 128)
        Me.lblRaceStop2.Name = "lblRaceStop2"
        Me.lblRaceStop2.Size = New System.Drawing.Size(40, 14)
        Me.lblRaceStop2.TabIndex = 64
        Me.lblRaceStop2.Text = "中止"
        Me.lblRaceStop2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRaceStop3
        '
        Me.lblRaceStop3.BackColor = System.Drawing.Color.Red
        Me.lblRaceStop3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceStop3.ForeColor = System.Drawing.Color.White
        Me.lblRaceStop3.Location = New System.Drawing.Point(523, 128)
        Me.lblRaceStop3.Name = "lblRaceStop3"
        Me.lblRaceStop3.Size = New System.Drawing.Size(40, 14)
        Me.lblRaceStop3.TabIndex = 65
        Me.lblRaceStop3.Text = "中止"
        Me.lblRaceStop3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRaceStop4
        '
        Me.lblRaceStop4.BackColor = System.Drawing.Color.Red
        Me.lblRaceStop4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceStop4.ForeColor = System.Drawing.Color.White
        Me.lblRaceStop4.Location = New System.Drawing.Point(682, 128)
        Me.lblRaceStop4.Name = "lblRaceStop4"
        Me.lblRaceStop4.Size = New System.Drawing.Size(40, 14)
        Me.lblRaceStop4.TabIndex = 66
        Me.lblRaceStop4.Text = "中止"
        Me.lblRaceStop4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRaceStop5
        '
        Me.lblRaceStop5.BackColor = System.Drawing.Color.Red
        Me.lblRaceStop5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRaceStop5.ForeColor = System.Drawing.Color.White
        Me.lblRaceStop5.Location = New System.Drawing.Point(841, 128)
        Me.lblRaceStop5.Name = "lblRaceStop5"
        Me.lblRaceStop5.Size = New System.Drawing.Size(40, 14)
        Me.lblRaceStop5.TabIndex = 67
        Me.lblRaceStop5.Text = "中止"
        Me.lblRaceStop5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHenkan
        '
        Me.lblHenkan.BackColor = System.Drawing.SystemColors.Control
        Me.lblHenkan.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHenkan.ForeColor = System.Drawing.Color.Red
        Me.lblHenkan.Location = New System.Drawing.Point(506, 337)
        Me.lblHenkan.Name = "lblHenkan"
        Me.lblHenkan.Size = New System.Drawing.Size(379, 15)
        Me.lblHenkan.TabIndex = 68
        Me.lblHenkan.Text = "対象レースに返還があります"
        Me.lblHenkan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmWNF0020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(904, 421)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHenkan)
        Me.Controls.Add(Me.lblRaceStop5)
        Me.Controls.Add(Me.lblRaceStop4)
        Me.Controls.Add(Me.lblRaceStop3)
        Me.Controls.Add(Me.lblRaceStop2)
        Me.Controls.Add(Me.lblRaceStop1)
        Me.Controls.Add(Me.lblHassoTime5)
        Me.Controls.Add(Me.lblHassoTime4)
        Me.Controls.Add(Me.lblHassoTime3)
        Me.Controls.Add(Me.lblHassoTime2)
        Me.Controls.Add(Me.lblTitleRace1)
        Me.Controls.Add(Me.lblHassoTime1)
        Me.Controls.Add(Me.lblTitleHassoTime)
        Me.Controls.Add(Me.lblStop)
        Me.Controls.Add(Me.lblTitleUma)
        Me.Controls.Add(Me.lblUma5)
        Me.Controls.Add(Me.lblUma4)
        Me.Controls.Add(Me.lblUma3)
        Me.Controls.Add(Me.lblUma2)
        Me.Controls.Add(Me.lblUma1)
        Me.Controls.Add(Me.lblNinki2)
        Me.Controls.Add(Me.lblGrade2)
        Me.Controls.Add(Me.lblGrade1)
        Me.Controls.Add(Me.lblNinki1)
        Me.Controls.Add(Me.lblYukoHyo5)
        Me.Controls.Add(Me.lblNinki5)
        Me.Controls.Add(Me.lblGrade5)
        Me.Controls.Add(Me.lblTitleRace5)
        Me.Controls.Add(Me.lblYukoHyo4)
        Me.Controls.Add(Me.lblNinki4)
        Me.Controls.Add(Me.lblGrade4)
        Me.Controls.Add(Me.lblRaceNm4)
        Me.Controls.Add(Me.lblTitleRace4)
        Me.Controls.Add(Me.lblYukoHyo3)
        Me.Controls.Add(Me.lblNinki3)
        Me.Controls.Add(Me.lblGrade3)
        Me.Controls.Add(Me.lblRaceNm3)
        Me.Controls.Add(Me.lblTitleRace3)
        Me.Controls.Add(Me.lblYukoHyo2)
        Me.Controls.Add(Me.lblRaceNm2)
        Me.Controls.Add(Me.lblTitleRace2)
        Me.Controls.Add(Me.lblYukoHyo1)
        Me.Controls.Add(Me.lblTitleRaceNm)
        Me.Controls.Add(Me.lblTitleGrade)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblRaceNm5)
        Me.Controls.Add(Me.lblRaceNm1)
        Me.Controls.Add(Me.lblKumiban)
        Me.Controls.Add(Me.lblPay)
        Me.Controls.Add(Me.lblTekichuHyo)
        Me.Controls.Add(Me.lblCOZanDaka)
        Me.Controls.Add(Me.lblHatsubaiKin)
        Me.Controls.Add(Me.lblHatsubaiHyo)
        Me.Controls.Add(Me.lblCOShoki)
        Me.Controls.Add(Me.lblTitleYukoHyo)
        Me.Controls.Add(Me.lblTitleNinki)
        Me.Controls.Add(Me.lblTitleCOZanDaka)
        Me.Controls.Add(Me.lblTitleKumiban)
        Me.Controls.Add(Me.lblTitlePay)
        Me.Controls.Add(Me.lblTitleTekichuHyo)
        Me.Controls.Add(Me.lblTitleHatsubaiKin)
        Me.Controls.Add(Me.lblTitleHatsubaiHyo)
        Me.Controls.Add(Me.lblKikan)
        Me.Controls.Add(Me.lblTitleCOShoki)
        Me.Controls.Add(Me.cmbUma2)
        Me.Controls.Add(Me.cmbUma1)
        Me.Controls.Add(Me.cmbUma5)
        Me.Controls.Add(Me.cmbUma4)
        Me.Controls.Add(Me.cmbUma3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWNF0020"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WIN5情報"
        Me.ResumeLayout(False)

    End Sub
End Class
