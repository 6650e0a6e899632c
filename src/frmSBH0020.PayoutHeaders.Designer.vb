Partial Class frmSBH0020
    Inherits frmUmaBase

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'lblUmatanTime
        '
        Me.lblUmatanTime.TabIndex = 21
        Me.lblUmatanTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenFukuTime
        '
        Me.lbl3RenFukuTime.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3RenFukuTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuTime.ForeColor = System.Drawing.Color.Red
        Me.lbl3RenFukuTime.Location = New System.Drawing.Point(297, 14)
        Me.lbl3RenFukuTime.Name = "lbl3RenFukuTime"
        Me.lbl3RenFukuTime.Size = New System.Drawing.Size(96, 16)
        Me.lbl3RenFukuTime.TabIndex = 21
        Me.lbl3RenFukuTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlTateHarai
        '
        Me.pnlTateHarai.Controls.Add(Me.lblHaraiJohoNashi)
        Me.pnlTateHarai.Controls.Add(Me.lblHenkanHeader)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuHeader)
        Me.pnlTateHarai.Controls.Add(Me.lblWideHeader)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanHeader)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuHeader)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanHeader)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenHeader)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenHeader)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lblWideTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lblTanTokusyu)
        Me.pnlTateHarai.Controls.Add(Me.lblTanHeader)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanNinki6)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lblWideNinki7)
        Me.pnlTateHarai.Controls.Add(Me.lblWideNinki6)
        Me.pnlTateHarai.Controls.Add(Me.lblWideNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanNinki5)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanNinki6)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuNinki5)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lblWideNinki5)
        Me.pnlTateHarai.Controls.Add(Me.lblWideNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuPay3)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanPay6)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanPay3)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanNinki5)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lblTanNinki3)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuNinki4)
        Me.pnlTateHarai.Controls.Add(Me.lblWidePay7)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lblWidePay6)
        Me.pnlTateHarai.Controls.Add(Me.lblWidePay3)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanNinki4)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenPay3)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenPay3)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanPay6)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanPay3)
        Me.pnlTateHarai.Controls.Add(Me.lblTanNinki2)
        Me.pnlTateHarai.Controls.Add(Me.lblHenkan)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuPay5)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuPay3)
        Me.pnlTateHarai.Controls.Add(Me.lblWideNinki4)
        Me.pnlTateHarai.Controls.Add(Me.lblWideNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanKumi6)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanNinki4)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lblTanPay3)
        Me.pnlTateHarai.Controls.Add(Me.lblWideKumi7)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lblWideKumi6)
        Me.pnlTateHarai.Controls.Add(Me.lblWideKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuPay2)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanPay5)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanPay2)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanKumi6)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lblTanNinki1)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuKumi5)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lblWidePay5)
        Me.pnlTateHarai.Controls.Add(Me.lblWidePay2)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanKumi5)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenPay2)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenPay2)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanPay5)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanPay2)
        Me.pnlTateHarai.Controls.Add(Me.lblTanKumi3)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuPay4)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuPay2)
        Me.pnlTateHarai.Controls.Add(Me.lblWideKumi5)
        Me.pnlTateHarai.Controls.Add(Me.lblWideKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuPay1)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanPay4)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanPay1)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanKumi5)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuKumi4)
        Me.pnlTateHarai.Controls.Add(Me.lblTanPay2)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lblWidePay4)
        Me.pnlTateHarai.Controls.Add(Me.lblWidePay1)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenFukuKumi1)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanKumi4)
        Me.pnlTateHarai.Controls.Add(Me.lbl3RenTanKumi1)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenPay1)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenPay1)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanPay4)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanPay1)
        Me.pnlTateHarai.Controls.Add(Me.lblTanKumi2)
        Me.pnlTateHarai.Controls.Add(Me.lblWideKumi4)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuPay1)
        Me.pnlTateHarai.Controls.Add(Me.lblWideKumi1)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanKumi4)
        Me.pnlTateHarai.Controls.Add(Me.lblUmatanKumi1)
        Me.pnlTateHarai.Controls.Add(Me.lblUmarenKumi1)
        Me.pnlTateHarai.Controls.Add(Me.lblWakurenKumi1)
        Me.pnlTateHarai.Controls.Add(Me.lblFukuKumi1)
        Me.pnlTateHarai.Controls.Add(Me.lblTanPay1)
        Me.pnlTateHarai.Controls.Add(Me.lblTanKumi1)
        Me.pnlTateHarai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateHarai.Location = New System.Drawing.Point(824, 256)
        Me.pnlTateHarai.Name = "pnlTateHarai"
        Me.pnlTateHarai.Size = New System.Drawing.Size(157, 247)
        Me.pnlTateHarai.TabIndex = 14
        Me.pnlTateHarai.Visible = False
        '
        'lblHaraiJohoNashi
        '
        Me.lblHaraiJohoNashi.BackColor = System.Drawing.SystemColors.Control
        Me.lblHaraiJohoNashi.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHaraiJohoNashi.Location = New System.Drawing.Point(5, 3)
        Me.lblHaraiJohoNashi.Name = "lblHaraiJohoNashi"
        Me.lblHaraiJohoNashi.Size = New System.Drawing.Size(138, 19)
        Me.lblHaraiJohoNashi.TabIndex = 5
        Me.lblHaraiJohoNashi.Text = "払戻情報なし"
        Me.lblHaraiJohoNashi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHenkanHeader
        '
        Me.lblHenkanHeader.BackColor = System.Drawing.Color.Silver
        Me.lblHenkanHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHenkanHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHenkanHeader.Location = New System.Drawing.Point(8, 229)
        Me.lblHenkanHeader.Name = "lblHenkanHeader"
        Me.lblHenkanHeader.Size = New System.Drawing.Size(52, 17)
        Me.lblHenkanHeader.TabIndex = 4
        Me.lblHenkanHeader.Text = "返還"
        Me.lblHenkanHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFukuHeader
        '
        Me.lblFukuHeader.BackColor = System.Drawing.Color.Silver
        Me.lblFukuHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuHeader.Location = New System.Drawing.Point(8, 66)
        Me.lblFukuHeader.Name = "lblFukuHeader"
        Me.lblFukuHeader.Size = New System.Drawing.Size(52, 17)
        Me.lblFukuHeader.TabIndex = 4
        Me.lblFukuHeader.Text = "複勝"
        Me.lblFukuHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWideHeader
        '
        Me.lblWideHeader.BackColor = System.Drawing.Color.Silver
        Me.lblWideHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideHeader.Location = New System.Drawing.Point(470, 10)
        Me.lblWideHeader.Name = "lblWideHeader"
        Me.lblWideHeader.Size = New System.Drawing.Size(50, 17)
        Me.lblWideHeader.TabIndex = 4
        Me.lblWideHeader.Text = "ワイド"
        Me.lblWideHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3RenTanHeader
        '
        Me.lbl3RenTanHeader.BackColor = System.Drawing.Color.Silver
        Me.lbl3RenTanHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanHeader.Location = New System.Drawing.Point(710, 66)
        Me.lbl3RenTanHeader.Name = "lbl3RenTanHeader"
        Me.lbl3RenTanHeader.Size = New System.Drawing.Size(50, 17)
        Me.lbl3RenTanHeader.TabIndex = 4
        Me.lbl3RenTanHeader.Text = "3連単"
        Me.lbl3RenTanHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3RenFukuHeader
        '
        Me.lbl3RenFukuHeader.BackColor = System.Drawing.Color.Silver
        Me.lbl3RenFukuHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuHeader.Location = New System.Drawing.Point(710, 10)
        Me.lbl3RenFukuHeader.Name = "lbl3RenFukuHeader"
        Me.lbl3RenFukuHeader.Size = New System.Drawing.Size(50, 17)
        Me.lbl3RenFukuHeader.TabIndex = 4
        Me.lbl3RenFukuHeader.Text = "3連複"
        Me.lbl3RenFukuHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUmatanHeader
        '
        Me.lblUmatanHeader.BackColor = System.Drawing.Color.Silver
        Me.lblUmatanHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanHeader.Location = New System.Drawing.Point(230, 129)
        Me.lblUmatanHeader.Name = "lblUmatanHeader"
        Me.lblUmatanHeader.Size = New System.Drawing.Size(50, 17)
        Me.lblUmatanHeader.TabIndex = 4
        Me.lblUmatanHeader.Text = "馬単"
        Me.lblUmatanHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUmarenHeader
        '
        Me.lblUmarenHeader.BackColor = System.Drawing.Color.Silver
        Me.lblUmarenHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenHeader.Location = New System.Drawing.Point(230, 66)
        Me.lblUmarenHeader.Name = "lblUmarenHeader"
        Me.lblUmarenHeader.Size = New System.Drawing.Size(50, 17)
        Me.lblUmarenHeader.TabIndex = 4
        Me.lblUmarenHeader.Text = "馬連"
        Me.lblUmarenHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWakurenHeader
        '
        Me.lblWakurenHeader.BackColor = System.Drawing.Color.Silver
        Me.lblWakurenHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenHeader.Location = New System.Drawing.Point(230, 10)
        Me.lblWakurenHeader.Name = "lblWakurenHeader"
        Me.lblWakurenHeader.Size = New System.Drawing.Size(50, 17)
        Me.lblWakurenHeader.TabIndex = 4
        Me.lblWakurenHeader.Text = "枠連"
        Me.lblWakurenHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3RenFukuTokusyu
        '
        Me.lbl3RenFukuTokusyu.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lbl3RenFukuTokusyu.Location = New System.Drawing.Point(710, 26)
        Me.lbl3RenFukuTokusyu.Name = "lbl3RenFukuTokusyu"
        Me.lbl3RenFukuTokusyu.Size = New System.Drawing.Size(50, 17)
        Me.lbl3RenFukuTokusyu.TabIndex = 4
        Me.lbl3RenFukuTokusyu.Text = "不成立"
        Me.lbl3RenFukuTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl3RenFukuTokusyu.Visible = False
        '
        'lbl3RenTanTokusyu
        '
        Me.lbl3RenTanTokusyu.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lbl3RenTanTokusyu.Location = New System.Drawing.Point(710, 82)
        Me.lbl3RenTanTokusyu.Name = "lbl3RenTanTokusyu"
        Me.lbl3RenTanTokusyu.Size = New System.Drawing.Size(50, 17)
        Me.lbl3RenTanTokusyu.TabIndex = 4
        Me.lbl3RenTanTokusyu.Text = "不成立"
        Me.lbl3RenTanTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl3RenTanTokusyu.Visible = False
        '
        'lblUmatanTokusyu
        '
        Me.lblUmatanTokusyu.BackColor = System.Drawing.Color.White
        Me.lblUmatanTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lblUmatanTokusyu.Location = New System.Drawing.Point(230, 145)
        Me.lblUmatanTokusyu.Name = "lblUmatanTokusyu"
        Me.lblUmatanTokusyu.Size = New System.Drawing.Size(50, 17)
        Me.lblUmatanTokusyu.TabIndex = 4
        Me.lblUmatanTokusyu.Text = "不成立"
        Me.lblUmatanTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUmatanTokusyu.Visible = False
        '
        'lblWideTokusyu
        '
        Me.lblWideTokusyu.BackColor = System.Drawing.Color.White
        Me.lblWideTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lblWideTokusyu.Location = New System.Drawing.Point(470, 26)
        Me.lblWideTokusyu.Name = "lblWideTokusyu"
        Me.lblWideTokusyu.Size = New System.Drawing.Size(50, 17)
        Me.lblWideTokusyu.TabIndex = 4
        Me.lblWideTokusyu.Text = "不成立"
        Me.lblWideTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWideTokusyu.Visible = False
        '
        'lblWakurenTokusyu
        '
        Me.lblWakurenTokusyu.BackColor = System.Drawing.Color.White
        Me.lblWakurenTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lblWakurenTokusyu.Location = New System.Drawing.Point(230, 26)
        Me.lblWakurenTokusyu.Name = "lblWakurenTokusyu"
        Me.lblWakurenTokusyu.Size = New System.Drawing.Size(50, 17)
        Me.lblWakurenTokusyu.TabIndex = 4
        Me.lblWakurenTokusyu.Text = "不成立"
        Me.lblWakurenTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWakurenTokusyu.Visible = False
        '
        'lblUmarenTokusyu
        '
        Me.lblUmarenTokusyu.BackColor = System.Drawing.Color.White
        Me.lblUmarenTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lblUmarenTokusyu.Location = New System.Drawing.Point(230, 82)
        Me.lblUmarenTokusyu.Name = "lblUmarenTokusyu"
        Me.lblUmarenTokusyu.Size = New System.Drawing.Size(50, 17)
        Me.lblUmarenTokusyu.TabIndex = 4
        Me.lblUmarenTokusyu.Text = "不成立"
        Me.lblUmarenTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUmarenTokusyu.Visible = False
        '
        'lblFukuTokusyu
        '
        Me.lblFukuTokusyu.BackColor = System.Drawing.Color.White
        Me.lblFukuTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lblFukuTokusyu.Location = New System.Drawing.Point(8, 82)
        Me.lblFukuTokusyu.Name = "lblFukuTokusyu"
        Me.lblFukuTokusyu.Size = New System.Drawing.Size(52, 17)
        Me.lblFukuTokusyu.TabIndex = 4
        Me.lblFukuTokusyu.Text = "不成立"
        Me.lblFukuTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFukuTokusyu.Visible = False
        '
        'lblTanTokusyu
        '
        Me.lblTanTokusyu.BackColor = System.Drawing.Color.White
        Me.lblTanTokusyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanTokusyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanTokusyu.ForeColor = System.Drawing.Color.Red
        Me.lblTanTokusyu.Location = New System.Drawing.Point(10, 26)
        Me.lblTanTokusyu.Name = "lblTanTokusyu"
        Me.lblTanTokusyu.Size = New System.Drawing.Size(50, 17)
        Me.lblTanTokusyu.TabIndex = 4
        Me.lblTanTokusyu.Text = "不成立"
        Me.lblTanTokusyu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTanTokusyu.Visible = False
        '
        'lblTanHeader
        '
        Me.lblTanHeader.BackColor = System.Drawing.Color.Silver
        Me.lblTanHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanHeader.Location = New System.Drawing.Point(10, 10)
        Me.lblTanHeader.Name = "lblTanHeader"
        Me.lblTanHeader.Size = New System.Drawing.Size(50, 17)
        Me.lblTanHeader.TabIndex = 4
        Me.lblTanHeader.Text = "単勝"
        Me.lblTanHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3RenFukuNinki3
        '
        Me.lbl3RenFukuNinki3.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuNinki3.Location = New System.Drawing.Point(901, 42)
        Me.lbl3RenFukuNinki3.Name = "lbl3RenFukuNinki3"
        Me.lbl3RenFukuNinki3.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenFukuNinki3.TabIndex = 3
        Me.lbl3RenFukuNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanNinki6
        '
        Me.lbl3RenTanNinki6.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanNinki6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanNinki6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanNinki6.Location = New System.Drawing.Point(901, 146)
        Me.lbl3RenTanNinki6.Name = "lbl3RenTanNinki6"
        Me.lbl3RenTanNinki6.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanNinki6.TabIndex = 3
        Me.lbl3RenTanNinki6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanNinki3
        '
        Me.lbl3RenTanNinki3.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanNinki3.Location = New System.Drawing.Point(901, 98)
        Me.lbl3RenTanNinki3.Name = "lbl3RenTanNinki3"
        Me.lbl3RenTanNinki3.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanNinki3.TabIndex = 3
        Me.lbl3RenTanNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideNinki7
        '
        Me.lblWideNinki7.BackColor = System.Drawing.Color.White
        Me.lblWideNinki7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideNinki7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideNinki7.Location = New System.Drawing.Point(641, 105)
        Me.lblWideNinki7.Name = "lblWideNinki7"
        Me.lblWideNinki7.Size = New System.Drawing.Size(50, 17)
        Me.lblWideNinki7.TabIndex = 3
        Me.lblWideNinki7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideNinki6
        '
        Me.lblWideNinki6.BackColor = System.Drawing.Color.White
        Me.lblWideNinki6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideNinki6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideNinki6.Location = New System.Drawing.Point(641, 90)
        Me.lblWideNinki6.Name = "lblWideNinki6"
        Me.lblWideNinki6.Size = New System.Drawing.Size(50, 17)
        Me.lblWideNinki6.TabIndex = 3
        Me.lblWideNinki6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideNinki3
        '
        Me.lblWideNinki3.BackColor = System.Drawing.Color.White
        Me.lblWideNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideNinki3.Location = New System.Drawing.Point(641, 42)
        Me.lblWideNinki3.Name = "lblWideNinki3"
        Me.lblWideNinki3.Size = New System.Drawing.Size(50, 17)
        Me.lblWideNinki3.TabIndex = 3
        Me.lblWideNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenFukuNinki2
        '
        Me.lbl3RenFukuNinki2.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuNinki2.Location = New System.Drawing.Point(901, 26)
        Me.lbl3RenFukuNinki2.Name = "lbl3RenFukuNinki2"
        Me.lbl3RenFukuNinki2.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenFukuNinki2.TabIndex = 3
        Me.lbl3RenFukuNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanNinki5
        '
        Me.lbl3RenTanNinki5.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanNinki5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanNinki5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanNinki5.Location = New System.Drawing.Point(901, 130)
        Me.lbl3RenTanNinki5.Name = "lbl3RenTanNinki5"
        Me.lbl3RenTanNinki5.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanNinki5.TabIndex = 3
        Me.lbl3RenTanNinki5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanNinki2
        '
        Me.lbl3RenTanNinki2.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanNinki2.Location = New System.Drawing.Point(901, 82)
        Me.lbl3RenTanNinki2.Name = "lbl3RenTanNinki2"
        Me.lbl3RenTanNinki2.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanNinki2.TabIndex = 3
        Me.lbl3RenTanNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmarenNinki3
        '
        Me.lblUmarenNinki3.BackColor = System.Drawing.Color.White
        Me.lblUmarenNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenNinki3.Location = New System.Drawing.Point(402, 98)
        Me.lblUmarenNinki3.Name = "lblUmarenNinki3"
        Me.lblUmarenNinki3.Size = New System.Drawing.Size(50, 17)
        Me.lblUmarenNinki3.TabIndex = 3
        Me.lblUmarenNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWakurenNinki3
        '
        Me.lblWakurenNinki3.BackColor = System.Drawing.Color.White
        Me.lblWakurenNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenNinki3.Location = New System.Drawing.Point(402, 42)
        Me.lblWakurenNinki3.Name = "lblWakurenNinki3"
        Me.lblWakurenNinki3.Size = New System.Drawing.Size(50, 17)
        Me.lblWakurenNinki3.TabIndex = 3
        Me.lblWakurenNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanNinki6
        '
        Me.lblUmatanNinki6.BackColor = System.Drawing.Color.White
        Me.lblUmatanNinki6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanNinki6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanNinki6.Location = New System.Drawing.Point(402, 209)
        Me.lblUmatanNinki6.Name = "lblUmatanNinki6"
        Me.lblUmatanNinki6.Size = New System.Drawing.Size(50, 17)
        Me.lblUmatanNinki6.TabIndex = 3
        Me.lblUmatanNinki6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanNinki3
        '
        Me.lblUmatanNinki3.BackColor = System.Drawing.Color.White
        Me.lblUmatanNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanNinki3.Location = New System.Drawing.Point(402, 161)
        Me.lblUmatanNinki3.Name = "lblUmatanNinki3"
        Me.lblUmatanNinki3.Size = New System.Drawing.Size(50, 17)
        Me.lblUmatanNinki3.TabIndex = 3
        Me.lblUmatanNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuNinki5
        '
        Me.lblFukuNinki5.BackColor = System.Drawing.Color.White
        Me.lblFukuNinki5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuNinki5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuNinki5.Location = New System.Drawing.Point(163, 130)
        Me.lblFukuNinki5.Name = "lblFukuNinki5"
        Me.lblFukuNinki5.Size = New System.Drawing.Size(50, 17)
        Me.lblFukuNinki5.TabIndex = 3
        Me.lblFukuNinki5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuNinki3
        '
        Me.lblFukuNinki3.BackColor = System.Drawing.Color.White
        Me.lblFukuNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuNinki3.Location = New System.Drawing.Point(163, 98)
        Me.lblFukuNinki3.Name = "lblFukuNinki3"
        Me.lblFukuNinki3.Size = New System.Drawing.Size(50, 17)
        Me.lblFukuNinki3.TabIndex = 3
        Me.lblFukuNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideNinki5
        '
        Me.lblWideNinki5.BackColor = System.Drawing.Color.White
        Me.lblWideNinki5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideNinki5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideNinki5.Location = New System.Drawing.Point(641, 74)
        Me.lblWideNinki5.Name = "lblWideNinki5"
        Me.lblWideNinki5.Size = New System.Drawing.Size(50, 17)
        Me.lblWideNinki5.TabIndex = 3
        Me.lblWideNinki5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideNinki2
        '
        Me.lblWideNinki2.BackColor = System.Drawing.Color.White
        Me.lblWideNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideNinki2.Location = New System.Drawing.Point(641, 26)
        Me.lblWideNinki2.Name = "lblWideNinki2"
        Me.lblWideNinki2.Size = New System.Drawing.Size(50, 17)
        Me.lblWideNinki2.TabIndex = 3
        Me.lblWideNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenFukuPay3
        '
        Me.lbl3RenFukuPay3.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuPay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuPay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuPay3.Location = New System.Drawing.Point(817, 42)
        Me.lbl3RenFukuPay3.Name = "lbl3RenFukuPay3"
        Me.lbl3RenFukuPay3.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenFukuPay3.TabIndex = 3
        Me.lbl3RenFukuPay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanPay6
        '
        Me.lbl3RenTanPay6.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanPay6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanPay6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanPay6.Location = New System.Drawing.Point(817, 146)
        Me.lbl3RenTanPay6.Name = "lbl3RenTanPay6"
        Me.lbl3RenTanPay6.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenTanPay6.TabIndex = 3
        Me.lbl3RenTanPay6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanPay3
        '
        Me.lbl3RenTanPay3.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanPay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanPay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanPay3.Location = New System.Drawing.Point(817, 98)
        Me.lbl3RenTanPay3.Name = "lbl3RenTanPay3"
        Me.lbl3RenTanPay3.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenTanPay3.TabIndex = 3
        Me.lbl3RenTanPay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmarenNinki2
        '
        Me.lblUmarenNinki2.BackColor = System.Drawing.Color.White
        Me.lblUmarenNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenNinki2.Location = New System.Drawing.Point(402, 82)
        Me.lblUmarenNinki2.Name = "lblUmarenNinki2"
        Me.lblUmarenNinki2.Size = New System.Drawing.Size(50, 17)
        Me.lblUmarenNinki2.TabIndex = 3
        Me.lblUmarenNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWakurenNinki2
        '
        Me.lblWakurenNinki2.BackColor = System.Drawing.Color.White
        Me.lblWakurenNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenNinki2.Location = New System.Drawing.Point(402, 26)
        Me.lblWakurenNinki2.Name = "lblWakurenNinki2"
        Me.lblWakurenNinki2.Size = New System.Drawing.Size(50, 17)
        Me.lblWakurenNinki2.TabIndex = 3
        Me.lblWakurenNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanNinki5
        '
        Me.lblUmatanNinki5.BackColor = System.Drawing.Color.White
        Me.lblUmatanNinki5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanNinki5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanNinki5.Location = New System.Drawing.Point(402, 193)
        Me.lblUmatanNinki5.Name = "lblUmatanNinki5"
        Me.lblUmatanNinki5.Size = New System.Drawing.Size(50, 17)
        Me.lblUmatanNinki5.TabIndex = 3
        Me.lblUmatanNinki5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanNinki2
        '
        Me.lblUmatanNinki2.BackColor = System.Drawing.Color.White
        Me.lblUmatanNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanNinki2.Location = New System.Drawing.Point(402, 145)
        Me.lblUmatanNinki2.Name = "lblUmatanNinki2"
    End Sub

End Class
