Partial Class frmSBH0020
    Inherits frmUmaBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'lblUmatanNinki2
        '
        Me.lblUmatanNinki2.Size = New System.Drawing.Size(50, 17)
        '
        'lblUmatanNinki2
        '
        Me.lblUmatanNinki2.TabIndex = 3
        Me.lblUmatanNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanNinki3
        '
        Me.lblTanNinki3.BackColor = System.Drawing.Color.White
        Me.lblTanNinki3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanNinki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanNinki3.Location = New System.Drawing.Point(163, 42)
        Me.lblTanNinki3.Name = "lblTanNinki3"
        Me.lblTanNinki3.Size = New System.Drawing.Size(50, 17)
        Me.lblTanNinki3.TabIndex = 3
        Me.lblTanNinki3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuNinki4
        '
        Me.lblFukuNinki4.BackColor = System.Drawing.Color.White
        Me.lblFukuNinki4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuNinki4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuNinki4.Location = New System.Drawing.Point(163, 114)
        Me.lblFukuNinki4.Name = "lblFukuNinki4"
        Me.lblFukuNinki4.Size = New System.Drawing.Size(50, 17)
        Me.lblFukuNinki4.TabIndex = 3
        Me.lblFukuNinki4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWidePay7
        '
        Me.lblWidePay7.BackColor = System.Drawing.Color.White
        Me.lblWidePay7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWidePay7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWidePay7.Location = New System.Drawing.Point(558, 105)
        Me.lblWidePay7.Name = "lblWidePay7"
        Me.lblWidePay7.Size = New System.Drawing.Size(85, 17)
        Me.lblWidePay7.TabIndex = 3
        Me.lblWidePay7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuNinki2
        '
        Me.lblFukuNinki2.BackColor = System.Drawing.Color.White
        Me.lblFukuNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuNinki2.Location = New System.Drawing.Point(163, 82)
        Me.lblFukuNinki2.Name = "lblFukuNinki2"
        Me.lblFukuNinki2.Size = New System.Drawing.Size(50, 17)
        Me.lblFukuNinki2.TabIndex = 3
        Me.lblFukuNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWidePay6
        '
        Me.lblWidePay6.BackColor = System.Drawing.Color.White
        Me.lblWidePay6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWidePay6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWidePay6.Location = New System.Drawing.Point(558, 90)
        Me.lblWidePay6.Name = "lblWidePay6"
        Me.lblWidePay6.Size = New System.Drawing.Size(85, 17)
        Me.lblWidePay6.TabIndex = 3
        Me.lblWidePay6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWidePay3
        '
        Me.lblWidePay3.BackColor = System.Drawing.Color.White
        Me.lblWidePay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWidePay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWidePay3.Location = New System.Drawing.Point(558, 42)
        Me.lblWidePay3.Name = "lblWidePay3"
        Me.lblWidePay3.Size = New System.Drawing.Size(85, 17)
        Me.lblWidePay3.TabIndex = 3
        Me.lblWidePay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenFukuNinki1
        '
        Me.lbl3RenFukuNinki1.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuNinki1.Location = New System.Drawing.Point(901, 10)
        Me.lbl3RenFukuNinki1.Name = "lbl3RenFukuNinki1"
        Me.lbl3RenFukuNinki1.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenFukuNinki1.TabIndex = 3
        Me.lbl3RenFukuNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanNinki4
        '
        Me.lbl3RenTanNinki4.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanNinki4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanNinki4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanNinki4.Location = New System.Drawing.Point(901, 114)
        Me.lbl3RenTanNinki4.Name = "lbl3RenTanNinki4"
        Me.lbl3RenTanNinki4.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanNinki4.TabIndex = 3
        Me.lbl3RenTanNinki4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanNinki1
        '
        Me.lbl3RenTanNinki1.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanNinki1.Location = New System.Drawing.Point(901, 66)
        Me.lbl3RenTanNinki1.Name = "lbl3RenTanNinki1"
        Me.lbl3RenTanNinki1.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanNinki1.TabIndex = 3
        Me.lbl3RenTanNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmarenPay3
        '
        Me.lblUmarenPay3.BackColor = System.Drawing.Color.White
        Me.lblUmarenPay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenPay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenPay3.Location = New System.Drawing.Point(318, 98)
        Me.lblUmarenPay3.Name = "lblUmarenPay3"
        Me.lblUmarenPay3.Size = New System.Drawing.Size(85, 17)
        Me.lblUmarenPay3.TabIndex = 3
        Me.lblUmarenPay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWakurenPay3
        '
        Me.lblWakurenPay3.BackColor = System.Drawing.Color.White
        Me.lblWakurenPay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenPay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenPay3.Location = New System.Drawing.Point(318, 42)
        Me.lblWakurenPay3.Name = "lblWakurenPay3"
        Me.lblWakurenPay3.Size = New System.Drawing.Size(85, 17)
        Me.lblWakurenPay3.TabIndex = 3
        Me.lblWakurenPay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanPay6
        '
        Me.lblUmatanPay6.BackColor = System.Drawing.Color.White
        Me.lblUmatanPay6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanPay6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanPay6.Location = New System.Drawing.Point(318, 209)
        Me.lblUmatanPay6.Name = "lblUmatanPay6"
        Me.lblUmatanPay6.Size = New System.Drawing.Size(85, 17)
        Me.lblUmatanPay6.TabIndex = 3
        Me.lblUmatanPay6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanPay3
        '
        Me.lblUmatanPay3.BackColor = System.Drawing.Color.White
        Me.lblUmatanPay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanPay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanPay3.Location = New System.Drawing.Point(318, 161)
        Me.lblUmatanPay3.Name = "lblUmatanPay3"
        Me.lblUmatanPay3.Size = New System.Drawing.Size(85, 17)
        Me.lblUmatanPay3.TabIndex = 3
        Me.lblUmatanPay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanNinki2
        '
        Me.lblTanNinki2.BackColor = System.Drawing.Color.White
        Me.lblTanNinki2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanNinki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanNinki2.Location = New System.Drawing.Point(163, 26)
        Me.lblTanNinki2.Name = "lblTanNinki2"
        Me.lblTanNinki2.Size = New System.Drawing.Size(50, 17)
        Me.lblTanNinki2.TabIndex = 3
        Me.lblTanNinki2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHenkan
        '
        Me.lblHenkan.BackColor = System.Drawing.Color.White
        Me.lblHenkan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHenkan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHenkan.ForeColor = System.Drawing.Color.Red
        Me.lblHenkan.Location = New System.Drawing.Point(59, 229)
        Me.lblHenkan.Name = "lblHenkan"
        Me.lblHenkan.Size = New System.Drawing.Size(896, 17)
        Me.lblHenkan.TabIndex = 3
        Me.lblHenkan.Text = "あいうえおかきくけこさしすせそたちつてとなにぬねのはひふへほまみむめもやいゆえよらり" & _
    "るれろ"
        Me.lblHenkan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFukuPay5
        '
        Me.lblFukuPay5.BackColor = System.Drawing.Color.White
        Me.lblFukuPay5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuPay5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuPay5.Location = New System.Drawing.Point(79, 130)
        Me.lblFukuPay5.Name = "lblFukuPay5"
        Me.lblFukuPay5.Size = New System.Drawing.Size(85, 17)
        Me.lblFukuPay5.TabIndex = 3
        Me.lblFukuPay5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuPay3
        '
        Me.lblFukuPay3.BackColor = System.Drawing.Color.White
        Me.lblFukuPay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuPay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuPay3.Location = New System.Drawing.Point(79, 98)
        Me.lblFukuPay3.Name = "lblFukuPay3"
        Me.lblFukuPay3.Size = New System.Drawing.Size(85, 17)
        Me.lblFukuPay3.TabIndex = 3
        Me.lblFukuPay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideNinki4
        '
        Me.lblWideNinki4.BackColor = System.Drawing.Color.White
        Me.lblWideNinki4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideNinki4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideNinki4.Location = New System.Drawing.Point(641, 58)
        Me.lblWideNinki4.Name = "lblWideNinki4"
        Me.lblWideNinki4.Size = New System.Drawing.Size(50, 17)
        Me.lblWideNinki4.TabIndex = 3
        Me.lblWideNinki4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideNinki1
        '
        Me.lblWideNinki1.BackColor = System.Drawing.Color.White
        Me.lblWideNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideNinki1.Location = New System.Drawing.Point(641, 10)
        Me.lblWideNinki1.Name = "lblWideNinki1"
        Me.lblWideNinki1.Size = New System.Drawing.Size(50, 17)
        Me.lblWideNinki1.TabIndex = 3
        Me.lblWideNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenFukuKumi3
        '
        Me.lbl3RenFukuKumi3.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuKumi3.Location = New System.Drawing.Point(759, 42)
        Me.lbl3RenFukuKumi3.Name = "lbl3RenFukuKumi3"
        Me.lbl3RenFukuKumi3.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenFukuKumi3.TabIndex = 3
        Me.lbl3RenFukuKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenTanKumi6
        '
        Me.lbl3RenTanKumi6.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanKumi6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanKumi6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanKumi6.Location = New System.Drawing.Point(759, 146)
        Me.lbl3RenTanKumi6.Name = "lbl3RenTanKumi6"
        Me.lbl3RenTanKumi6.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanKumi6.TabIndex = 3
        Me.lbl3RenTanKumi6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenTanKumi3
        '
        Me.lbl3RenTanKumi3.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanKumi3.Location = New System.Drawing.Point(759, 98)
        Me.lbl3RenTanKumi3.Name = "lbl3RenTanKumi3"
        Me.lbl3RenTanKumi3.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanKumi3.TabIndex = 3
        Me.lbl3RenTanKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmarenNinki1
        '
        Me.lblUmarenNinki1.BackColor = System.Drawing.Color.White
        Me.lblUmarenNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenNinki1.Location = New System.Drawing.Point(402, 66)
        Me.lblUmarenNinki1.Name = "lblUmarenNinki1"
        Me.lblUmarenNinki1.Size = New System.Drawing.Size(50, 17)
        Me.lblUmarenNinki1.TabIndex = 3
        Me.lblUmarenNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWakurenNinki1
        '
        Me.lblWakurenNinki1.BackColor = System.Drawing.Color.White
        Me.lblWakurenNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenNinki1.Location = New System.Drawing.Point(402, 10)
        Me.lblWakurenNinki1.Name = "lblWakurenNinki1"
        Me.lblWakurenNinki1.Size = New System.Drawing.Size(50, 17)
        Me.lblWakurenNinki1.TabIndex = 3
        Me.lblWakurenNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanNinki4
        '
        Me.lblUmatanNinki4.BackColor = System.Drawing.Color.White
        Me.lblUmatanNinki4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanNinki4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanNinki4.Location = New System.Drawing.Point(402, 177)
        Me.lblUmatanNinki4.Name = "lblUmatanNinki4"
        Me.lblUmatanNinki4.Size = New System.Drawing.Size(50, 17)
        Me.lblUmatanNinki4.TabIndex = 3
        Me.lblUmatanNinki4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanNinki1
        '
        Me.lblUmatanNinki1.BackColor = System.Drawing.Color.White
        Me.lblUmatanNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanNinki1.Location = New System.Drawing.Point(402, 129)
        Me.lblUmatanNinki1.Name = "lblUmatanNinki1"
        Me.lblUmatanNinki1.Size = New System.Drawing.Size(50, 17)
        Me.lblUmatanNinki1.TabIndex = 3
        Me.lblUmatanNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanPay3
        '
        Me.lblTanPay3.BackColor = System.Drawing.Color.White
        Me.lblTanPay3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanPay3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanPay3.Location = New System.Drawing.Point(78, 42)
        Me.lblTanPay3.Name = "lblTanPay3"
        Me.lblTanPay3.Size = New System.Drawing.Size(86, 17)
        Me.lblTanPay3.TabIndex = 3
        Me.lblTanPay3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideKumi7
        '
        Me.lblWideKumi7.BackColor = System.Drawing.Color.White
        Me.lblWideKumi7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideKumi7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideKumi7.Location = New System.Drawing.Point(519, 105)
        Me.lblWideKumi7.Name = "lblWideKumi7"
        Me.lblWideKumi7.Size = New System.Drawing.Size(40, 17)
        Me.lblWideKumi7.TabIndex = 3
        Me.lblWideKumi7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFukuNinki1
        '
        Me.lblFukuNinki1.BackColor = System.Drawing.Color.White
        Me.lblFukuNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuNinki1.Location = New System.Drawing.Point(163, 66)
        Me.lblFukuNinki1.Name = "lblFukuNinki1"
        Me.lblFukuNinki1.Size = New System.Drawing.Size(50, 17)
        Me.lblFukuNinki1.TabIndex = 3
        Me.lblFukuNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideKumi6
        '
        Me.lblWideKumi6.BackColor = System.Drawing.Color.White
        Me.lblWideKumi6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideKumi6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideKumi6.Location = New System.Drawing.Point(519, 90)
        Me.lblWideKumi6.Name = "lblWideKumi6"
        Me.lblWideKumi6.Size = New System.Drawing.Size(40, 17)
        Me.lblWideKumi6.TabIndex = 3
        Me.lblWideKumi6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWideKumi3
        '
        Me.lblWideKumi3.BackColor = System.Drawing.Color.White
        Me.lblWideKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideKumi3.Location = New System.Drawing.Point(519, 42)
        Me.lblWideKumi3.Name = "lblWideKumi3"
        Me.lblWideKumi3.Size = New System.Drawing.Size(40, 17)
        Me.lblWideKumi3.TabIndex = 3
        Me.lblWideKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenFukuPay2
        '
        Me.lbl3RenFukuPay2.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuPay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuPay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuPay2.Location = New System.Drawing.Point(817, 26)
        Me.lbl3RenFukuPay2.Name = "lbl3RenFukuPay2"
        Me.lbl3RenFukuPay2.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenFukuPay2.TabIndex = 3
        Me.lbl3RenFukuPay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanPay5
        '
        Me.lbl3RenTanPay5.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanPay5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanPay5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanPay5.Location = New System.Drawing.Point(817, 130)
        Me.lbl3RenTanPay5.Name = "lbl3RenTanPay5"
        Me.lbl3RenTanPay5.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenTanPay5.TabIndex = 3
        Me.lbl3RenTanPay5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanPay2
        '
        Me.lbl3RenTanPay2.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanPay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanPay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanPay2.Location = New System.Drawing.Point(817, 82)
        Me.lbl3RenTanPay2.Name = "lbl3RenTanPay2"
        Me.lbl3RenTanPay2.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenTanPay2.TabIndex = 3
        Me.lbl3RenTanPay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmarenKumi3
        '
        Me.lblUmarenKumi3.BackColor = System.Drawing.Color.White
        Me.lblUmarenKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenKumi3.Location = New System.Drawing.Point(279, 98)
        Me.lblUmarenKumi3.Name = "lblUmarenKumi3"
        Me.lblUmarenKumi3.Size = New System.Drawing.Size(40, 17)
        Me.lblUmarenKumi3.TabIndex = 3
        Me.lblUmarenKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWakurenKumi3
        '
        Me.lblWakurenKumi3.BackColor = System.Drawing.Color.White
        Me.lblWakurenKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenKumi3.Location = New System.Drawing.Point(279, 42)
        Me.lblWakurenKumi3.Name = "lblWakurenKumi3"
        Me.lblWakurenKumi3.Size = New System.Drawing.Size(40, 17)
        Me.lblWakurenKumi3.TabIndex = 3
        Me.lblWakurenKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmatanKumi6
        '
        Me.lblUmatanKumi6.BackColor = System.Drawing.Color.White
        Me.lblUmatanKumi6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanKumi6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanKumi6.Location = New System.Drawing.Point(279, 209)
        Me.lblUmatanKumi6.Name = "lblUmatanKumi6"
        Me.lblUmatanKumi6.Size = New System.Drawing.Size(40, 17)
        Me.lblUmatanKumi6.TabIndex = 3
        Me.lblUmatanKumi6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmatanKumi3
        '
        Me.lblUmatanKumi3.BackColor = System.Drawing.Color.White
        Me.lblUmatanKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanKumi3.Location = New System.Drawing.Point(279, 161)
        Me.lblUmatanKumi3.Name = "lblUmatanKumi3"
        Me.lblUmatanKumi3.Size = New System.Drawing.Size(40, 17)
        Me.lblUmatanKumi3.TabIndex = 3
        Me.lblUmatanKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTanNinki1
        '
        Me.lblTanNinki1.BackColor = System.Drawing.Color.White
        Me.lblTanNinki1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanNinki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanNinki1.Location = New System.Drawing.Point(163, 10)
        Me.lblTanNinki1.Name = "lblTanNinki1"
        Me.lblTanNinki1.Size = New System.Drawing.Size(50, 17)
        Me.lblTanNinki1.TabIndex = 3
        Me.lblTanNinki1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuKumi5
        '
        Me.lblFukuKumi5.BackColor = System.Drawing.Color.White
        Me.lblFukuKumi5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuKumi5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuKumi5.Location = New System.Drawing.Point(59, 130)
        Me.lblFukuKumi5.Name = "lblFukuKumi5"
        Me.lblFukuKumi5.Size = New System.Drawing.Size(21, 17)
        Me.lblFukuKumi5.TabIndex = 3
        Me.lblFukuKumi5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFukuKumi3
        '
        Me.lblFukuKumi3.BackColor = System.Drawing.Color.White
        Me.lblFukuKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuKumi3.Location = New System.Drawing.Point(59, 98)
        Me.lblFukuKumi3.Name = "lblFukuKumi3"
        Me.lblFukuKumi3.Size = New System.Drawing.Size(21, 17)
        Me.lblFukuKumi3.TabIndex = 3
        Me.lblFukuKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWidePay5
        '
        Me.lblWidePay5.BackColor = System.Drawing.Color.White
        Me.lblWidePay5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWidePay5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWidePay5.Location = New System.Drawing.Point(558, 74)
        Me.lblWidePay5.Name = "lblWidePay5"
        Me.lblWidePay5.Size = New System.Drawing.Size(85, 17)
        Me.lblWidePay5.TabIndex = 3
        Me.lblWidePay5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWidePay2
        '
        Me.lblWidePay2.BackColor = System.Drawing.Color.White
        Me.lblWidePay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWidePay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWidePay2.Location = New System.Drawing.Point(558, 26)
        Me.lblWidePay2.Name = "lblWidePay2"
        Me.lblWidePay2.Size = New System.Drawing.Size(85, 17)
        Me.lblWidePay2.TabIndex = 3
        Me.lblWidePay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenFukuKumi2
        '
        Me.lbl3RenFukuKumi2.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuKumi2.Location = New System.Drawing.Point(759, 26)
        Me.lbl3RenFukuKumi2.Name = "lbl3RenFukuKumi2"
        Me.lbl3RenFukuKumi2.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenFukuKumi2.TabIndex = 3
        Me.lbl3RenFukuKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenTanKumi5
        '
        Me.lbl3RenTanKumi5.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanKumi5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanKumi5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanKumi5.Location = New System.Drawing.Point(759, 130)
        Me.lbl3RenTanKumi5.Name = "lbl3RenTanKumi5"
        Me.lbl3RenTanKumi5.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanKumi5.TabIndex = 3
        Me.lbl3RenTanKumi5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenTanKumi2
        '
        Me.lbl3RenTanKumi2.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanKumi2.Location = New System.Drawing.Point(759, 82)
        Me.lbl3RenTanKumi2.Name = "lbl3RenTanKumi2"
        Me.lbl3RenTanKumi2.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanKumi2.TabIndex = 3
        Me.lbl3RenTanKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmarenPay2
        '
        Me.lblUmarenPay2.BackColor = System.Drawing.Color.White
        Me.lblUmarenPay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenPay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenPay2.Location = New System.Drawing.Point(318, 82)
        Me.lblUmarenPay2.Name = "lblUmarenPay2"
        Me.lblUmarenPay2.Size = New System.Drawing.Size(85, 17)
        Me.lblUmarenPay2.TabIndex = 3
        Me.lblUmarenPay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWakurenPay2
        '
        Me.lblWakurenPay2.BackColor = System.Drawing.Color.White
        Me.lblWakurenPay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenPay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenPay2.Location = New System.Drawing.Point(318, 26)
        Me.lblWakurenPay2.Name = "lblWakurenPay2"
        Me.lblWakurenPay2.Size = New System.Drawing.Size(85, 17)
        Me.lblWakurenPay2.TabIndex = 3
        Me.lblWakurenPay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanPay5
        '
        Me.lblUmatanPay5.BackColor = System.Drawing.Color.White
        Me.lblUmatanPay5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanPay5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanPay5.Location = New System.Drawing.Point(318, 193)
        Me.lblUmatanPay5.Name = "lblUmatanPay5"
        Me.lblUmatanPay5.Size = New System.Drawing.Size(85, 17)
        Me.lblUmatanPay5.TabIndex = 3
        Me.lblUmatanPay5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanPay2
        '
        Me.lblUmatanPay2.BackColor = System.Drawing.Color.White
        Me.lblUmatanPay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanPay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanPay2.Location = New System.Drawing.Point(318, 145)
        Me.lblUmatanPay2.Name = "lblUmatanPay2"
        Me.lblUmatanPay2.Size = New System.Drawing.Size(85, 17)
        Me.lblUmatanPay2.TabIndex = 3
        Me.lblUmatanPay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanKumi3
        '
        Me.lblTanKumi3.BackColor = System.Drawing.Color.White
        Me.lblTanKumi3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanKumi3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanKumi3.Location = New System.Drawing.Point(59, 42)
        Me.lblTanKumi3.Name = "lblTanKumi3"
        Me.lblTanKumi3.Size = New System.Drawing.Size(21, 17)
        Me.lblTanKumi3.TabIndex = 3
        Me.lblTanKumi3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFukuPay4
        '
        Me.lblFukuPay4.BackColor = System.Drawing.Color.White
        Me.lblFukuPay4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuPay4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuPay4.Location = New System.Drawing.Point(79, 114)
        Me.lblFukuPay4.Name = "lblFukuPay4"
        Me.lblFukuPay4.Size = New System.Drawing.Size(85, 17)
        Me.lblFukuPay4.TabIndex = 3
        Me.lblFukuPay4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuPay2
        '
        Me.lblFukuPay2.BackColor = System.Drawing.Color.White
        Me.lblFukuPay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuPay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuPay2.Location = New System.Drawing.Point(79, 82)
        Me.lblFukuPay2.Name = "lblFukuPay2"
        Me.lblFukuPay2.Size = New System.Drawing.Size(85, 17)
        Me.lblFukuPay2.TabIndex = 3
        Me.lblFukuPay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideKumi5
        '
        Me.lblWideKumi5.BackColor = System.Drawing.Color.White
        Me.lblWideKumi5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideKumi5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideKumi5.Location = New System.Drawing.Point(519, 74)
        Me.lblWideKumi5.Name = "lblWideKumi5"
        Me.lblWideKumi5.Size = New System.Drawing.Size(40, 17)
        Me.lblWideKumi5.TabIndex = 3
        Me.lblWideKumi5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWideKumi2
        '
        Me.lblWideKumi2.BackColor = System.Drawing.Color.White
        Me.lblWideKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideKumi2.Location = New System.Drawing.Point(519, 26)
        Me.lblWideKumi2.Name = "lblWideKumi2"
        Me.lblWideKumi2.Size = New System.Drawing.Size(40, 17)
        Me.lblWideKumi2.TabIndex = 3
        Me.lblWideKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenFukuPay1
        '
        Me.lbl3RenFukuPay1.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuPay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuPay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuPay1.Location = New System.Drawing.Point(817, 10)
        Me.lbl3RenFukuPay1.Name = "lbl3RenFukuPay1"
        Me.lbl3RenFukuPay1.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenFukuPay1.TabIndex = 3
        Me.lbl3RenFukuPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanPay4
        '
        Me.lbl3RenTanPay4.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanPay4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanPay4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanPay4.Location = New System.Drawing.Point(817, 114)
        Me.lbl3RenTanPay4.Name = "lbl3RenTanPay4"
        Me.lbl3RenTanPay4.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenTanPay4.TabIndex = 3
        Me.lbl3RenTanPay4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenTanPay1
        '
        Me.lbl3RenTanPay1.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanPay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanPay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanPay1.Location = New System.Drawing.Point(817, 66)
        Me.lbl3RenTanPay1.Name = "lbl3RenTanPay1"
        Me.lbl3RenTanPay1.Size = New System.Drawing.Size(85, 17)
        Me.lbl3RenTanPay1.TabIndex = 3
        Me.lbl3RenTanPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmarenKumi2
        '
        Me.lblUmarenKumi2.BackColor = System.Drawing.Color.White
        Me.lblUmarenKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenKumi2.Location = New System.Drawing.Point(279, 82)
        Me.lblUmarenKumi2.Name = "lblUmarenKumi2"
        Me.lblUmarenKumi2.Size = New System.Drawing.Size(40, 17)
        Me.lblUmarenKumi2.TabIndex = 3
        Me.lblUmarenKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWakurenKumi2
        '
        Me.lblWakurenKumi2.BackColor = System.Drawing.Color.White
        Me.lblWakurenKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenKumi2.Location = New System.Drawing.Point(279, 26)
        Me.lblWakurenKumi2.Name = "lblWakurenKumi2"
        Me.lblWakurenKumi2.Size = New System.Drawing.Size(40, 17)
        Me.lblWakurenKumi2.TabIndex = 3
        Me.lblWakurenKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmatanKumi5
        '
        Me.lblUmatanKumi5.BackColor = System.Drawing.Color.White
        Me.lblUmatanKumi5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanKumi5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanKumi5.Location = New System.Drawing.Point(279, 193)
        Me.lblUmatanKumi5.Name = "lblUmatanKumi5"
        Me.lblUmatanKumi5.Size = New System.Drawing.Size(40, 17)
        Me.lblUmatanKumi5.TabIndex = 3
        Me.lblUmatanKumi5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmatanKumi2
        '
        Me.lblUmatanKumi2.BackColor = System.Drawing.Color.White
        Me.lblUmatanKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanKumi2.Location = New System.Drawing.Point(279, 145)
        Me.lblUmatanKumi2.Name = "lblUmatanKumi2"
        Me.lblUmatanKumi2.Size = New System.Drawing.Size(40, 17)
        Me.lblUmatanKumi2.TabIndex = 3
        Me.lblUmatanKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFukuKumi4
        '
        Me.lblFukuKumi4.BackColor = System.Drawing.Color.White
        Me.lblFukuKumi4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuKumi4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuKumi4.Location = New System.Drawing.Point(59, 114)
        Me.lblFukuKumi4.Name = "lblFukuKumi4"
    End Sub

End Class
