Partial Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSBH0020))
        '
        'lblFukuKumi4
        '
        Me.lblFukuKumi4.Size = New System.Drawing.Size(21, 17)
        Me.lblFukuKumi4.TabIndex = 3
        Me.lblFukuKumi4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTanPay2
        '
        Me.lblTanPay2.BackColor = System.Drawing.Color.White
        Me.lblTanPay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanPay2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanPay2.Location = New System.Drawing.Point(78, 26)
        Me.lblTanPay2.Name = "lblTanPay2"
        Me.lblTanPay2.Size = New System.Drawing.Size(86, 17)
        Me.lblTanPay2.TabIndex = 3
        Me.lblTanPay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukuKumi2
        '
        Me.lblFukuKumi2.BackColor = System.Drawing.Color.White
        Me.lblFukuKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuKumi2.Location = New System.Drawing.Point(59, 82)
        Me.lblFukuKumi2.Name = "lblFukuKumi2"
        Me.lblFukuKumi2.Size = New System.Drawing.Size(21, 17)
        Me.lblFukuKumi2.TabIndex = 3
        Me.lblFukuKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWidePay4
        '
        Me.lblWidePay4.BackColor = System.Drawing.Color.White
        Me.lblWidePay4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWidePay4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWidePay4.Location = New System.Drawing.Point(558, 58)
        Me.lblWidePay4.Name = "lblWidePay4"
        Me.lblWidePay4.Size = New System.Drawing.Size(85, 17)
        Me.lblWidePay4.TabIndex = 3
        Me.lblWidePay4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWidePay1
        '
        Me.lblWidePay1.BackColor = System.Drawing.Color.White
        Me.lblWidePay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWidePay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWidePay1.Location = New System.Drawing.Point(558, 10)
        Me.lblWidePay1.Name = "lblWidePay1"
        Me.lblWidePay1.Size = New System.Drawing.Size(85, 17)
        Me.lblWidePay1.TabIndex = 3
        Me.lblWidePay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl3RenFukuKumi1
        '
        Me.lbl3RenFukuKumi1.BackColor = System.Drawing.Color.White
        Me.lbl3RenFukuKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenFukuKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFukuKumi1.Location = New System.Drawing.Point(759, 10)
        Me.lbl3RenFukuKumi1.Name = "lbl3RenFukuKumi1"
        Me.lbl3RenFukuKumi1.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenFukuKumi1.TabIndex = 3
        Me.lbl3RenFukuKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenTanKumi4
        '
        Me.lbl3RenTanKumi4.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanKumi4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanKumi4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanKumi4.Location = New System.Drawing.Point(759, 114)
        Me.lbl3RenTanKumi4.Name = "lbl3RenTanKumi4"
        Me.lbl3RenTanKumi4.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanKumi4.TabIndex = 3
        Me.lbl3RenTanKumi4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl3RenTanKumi1
        '
        Me.lbl3RenTanKumi1.BackColor = System.Drawing.Color.White
        Me.lbl3RenTanKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3RenTanKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenTanKumi1.Location = New System.Drawing.Point(759, 66)
        Me.lbl3RenTanKumi1.Name = "lbl3RenTanKumi1"
        Me.lbl3RenTanKumi1.Size = New System.Drawing.Size(59, 17)
        Me.lbl3RenTanKumi1.TabIndex = 3
        Me.lbl3RenTanKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmarenPay1
        '
        Me.lblUmarenPay1.BackColor = System.Drawing.Color.White
        Me.lblUmarenPay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenPay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenPay1.Location = New System.Drawing.Point(318, 66)
        Me.lblUmarenPay1.Name = "lblUmarenPay1"
        Me.lblUmarenPay1.Size = New System.Drawing.Size(85, 17)
        Me.lblUmarenPay1.TabIndex = 3
        Me.lblUmarenPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWakurenPay1
        '
        Me.lblWakurenPay1.BackColor = System.Drawing.Color.White
        Me.lblWakurenPay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenPay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenPay1.Location = New System.Drawing.Point(318, 10)
        Me.lblWakurenPay1.Name = "lblWakurenPay1"
        Me.lblWakurenPay1.Size = New System.Drawing.Size(85, 17)
        Me.lblWakurenPay1.TabIndex = 3
        Me.lblWakurenPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanPay4
        '
        Me.lblUmatanPay4.BackColor = System.Drawing.Color.White
        Me.lblUmatanPay4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanPay4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanPay4.Location = New System.Drawing.Point(318, 177)
        Me.lblUmatanPay4.Name = "lblUmatanPay4"
        Me.lblUmatanPay4.Size = New System.Drawing.Size(85, 17)
        Me.lblUmatanPay4.TabIndex = 3
        Me.lblUmatanPay4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanPay1
        '
        Me.lblUmatanPay1.BackColor = System.Drawing.Color.White
        Me.lblUmatanPay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanPay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanPay1.Location = New System.Drawing.Point(318, 129)
        Me.lblUmatanPay1.Name = "lblUmatanPay1"
        Me.lblUmatanPay1.Size = New System.Drawing.Size(85, 17)
        Me.lblUmatanPay1.TabIndex = 3
        Me.lblUmatanPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanKumi2
        '
        Me.lblTanKumi2.BackColor = System.Drawing.Color.White
        Me.lblTanKumi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanKumi2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanKumi2.Location = New System.Drawing.Point(59, 26)
        Me.lblTanKumi2.Name = "lblTanKumi2"
        Me.lblTanKumi2.Size = New System.Drawing.Size(21, 17)
        Me.lblTanKumi2.TabIndex = 3
        Me.lblTanKumi2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWideKumi4
        '
        Me.lblWideKumi4.BackColor = System.Drawing.Color.White
        Me.lblWideKumi4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideKumi4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideKumi4.Location = New System.Drawing.Point(519, 58)
        Me.lblWideKumi4.Name = "lblWideKumi4"
        Me.lblWideKumi4.Size = New System.Drawing.Size(40, 17)
        Me.lblWideKumi4.TabIndex = 3
        Me.lblWideKumi4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFukuPay1
        '
        Me.lblFukuPay1.BackColor = System.Drawing.Color.White
        Me.lblFukuPay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuPay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuPay1.Location = New System.Drawing.Point(79, 66)
        Me.lblFukuPay1.Name = "lblFukuPay1"
        Me.lblFukuPay1.Size = New System.Drawing.Size(85, 17)
        Me.lblFukuPay1.TabIndex = 3
        Me.lblFukuPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWideKumi1
        '
        Me.lblWideKumi1.BackColor = System.Drawing.Color.White
        Me.lblWideKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWideKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideKumi1.Location = New System.Drawing.Point(519, 10)
        Me.lblWideKumi1.Name = "lblWideKumi1"
        Me.lblWideKumi1.Size = New System.Drawing.Size(40, 17)
        Me.lblWideKumi1.TabIndex = 3
        Me.lblWideKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmatanKumi4
        '
        Me.lblUmatanKumi4.BackColor = System.Drawing.Color.White
        Me.lblUmatanKumi4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanKumi4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanKumi4.Location = New System.Drawing.Point(279, 177)
        Me.lblUmatanKumi4.Name = "lblUmatanKumi4"
        Me.lblUmatanKumi4.Size = New System.Drawing.Size(40, 17)
        Me.lblUmatanKumi4.TabIndex = 3
        Me.lblUmatanKumi4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmatanKumi1
        '
        Me.lblUmatanKumi1.BackColor = System.Drawing.Color.White
        Me.lblUmatanKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmatanKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanKumi1.Location = New System.Drawing.Point(279, 129)
        Me.lblUmatanKumi1.Name = "lblUmatanKumi1"
        Me.lblUmatanKumi1.Size = New System.Drawing.Size(40, 17)
        Me.lblUmatanKumi1.TabIndex = 3
        Me.lblUmatanKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUmarenKumi1
        '
        Me.lblUmarenKumi1.BackColor = System.Drawing.Color.White
        Me.lblUmarenKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmarenKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenKumi1.Location = New System.Drawing.Point(279, 66)
        Me.lblUmarenKumi1.Name = "lblUmarenKumi1"
        Me.lblUmarenKumi1.Size = New System.Drawing.Size(40, 17)
        Me.lblUmarenKumi1.TabIndex = 3
        Me.lblUmarenKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWakurenKumi1
        '
        Me.lblWakurenKumi1.BackColor = System.Drawing.Color.White
        Me.lblWakurenKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWakurenKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenKumi1.Location = New System.Drawing.Point(279, 10)
        Me.lblWakurenKumi1.Name = "lblWakurenKumi1"
        Me.lblWakurenKumi1.Size = New System.Drawing.Size(40, 17)
        Me.lblWakurenKumi1.TabIndex = 3
        Me.lblWakurenKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFukuKumi1
        '
        Me.lblFukuKumi1.BackColor = System.Drawing.Color.White
        Me.lblFukuKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFukuKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblFukuKumi1.Location = New System.Drawing.Point(59, 66)
        Me.lblFukuKumi1.Name = "lblFukuKumi1"
        Me.lblFukuKumi1.Size = New System.Drawing.Size(21, 17)
        Me.lblFukuKumi1.TabIndex = 3
        Me.lblFukuKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTanPay1
        '
        Me.lblTanPay1.BackColor = System.Drawing.Color.White
        Me.lblTanPay1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanPay1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanPay1.Location = New System.Drawing.Point(78, 10)
        Me.lblTanPay1.Name = "lblTanPay1"
        Me.lblTanPay1.Size = New System.Drawing.Size(86, 17)
        Me.lblTanPay1.TabIndex = 3
        Me.lblTanPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanKumi1
        '
        Me.lblTanKumi1.BackColor = System.Drawing.Color.White
        Me.lblTanKumi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTanKumi1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanKumi1.Location = New System.Drawing.Point(59, 10)
        Me.lblTanKumi1.Name = "lblTanKumi1"
        Me.lblTanKumi1.Size = New System.Drawing.Size(21, 17)
        Me.lblTanKumi1.TabIndex = 3
        Me.lblTanKumi1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlTateShutsubahyo
        '
        Me.pnlTateShutsubahyo.Controls.Add(Me.dgvTateHedShutsubahyo)
        Me.pnlTateShutsubahyo.Controls.Add(Me.dgvTateShutsubahyo)
        Me.pnlTateShutsubahyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlTateShutsubahyo.Location = New System.Drawing.Point(12, 256)
        Me.pnlTateShutsubahyo.Name = "pnlTateShutsubahyo"
        Me.pnlTateShutsubahyo.Size = New System.Drawing.Size(62, 247)
        Me.pnlTateShutsubahyo.TabIndex = 16
        Me.pnlTateShutsubahyo.Visible = False
        '
        'dgvTateHedShutsubahyo
        '
        Me.dgvTateHedShutsubahyo.AllowUserToAddRows = False
        Me.dgvTateHedShutsubahyo.AllowUserToDeleteRows = False
        Me.dgvTateHedShutsubahyo.AllowUserToOrderColumns = True
        Me.dgvTateHedShutsubahyo.AllowUserToResizeColumns = False
        Me.dgvTateHedShutsubahyo.AllowUserToResizeRows = False
        Me.dgvTateHedShutsubahyo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateHedShutsubahyo.ColumnHeadersVisible = False
        Me.dgvTateHedShutsubahyo.Enabled = False
        Me.dgvTateHedShutsubahyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateHedShutsubahyo.GridColor = System.Drawing.Color.Gray
        Me.dgvTateHedShutsubahyo.Location = New System.Drawing.Point(944, 2)
        Me.dgvTateHedShutsubahyo.MultiSelect = False
        Me.dgvTateHedShutsubahyo.Name = "dgvTateHedShutsubahyo"
        Me.dgvTateHedShutsubahyo.ReadOnly = True
        Me.dgvTateHedShutsubahyo.RowHeadersVisible = False
        Me.dgvTateHedShutsubahyo.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvTateHedShutsubahyo.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.0!)
        Me.dgvTateHedShutsubahyo.RowTemplate.Height = 20
        Me.dgvTateHedShutsubahyo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTateHedShutsubahyo.Size = New System.Drawing.Size(53, 243)
        Me.dgvTateHedShutsubahyo.TabIndex = 24
        Me.dgvTateHedShutsubahyo.TabStop = False
        '
        'dgvTateShutsubahyo
        '
        Me.dgvTateShutsubahyo.AllowUserToAddRows = False
        Me.dgvTateShutsubahyo.AllowUserToDeleteRows = False
        Me.dgvTateShutsubahyo.AllowUserToOrderColumns = True
        Me.dgvTateShutsubahyo.AllowUserToResizeColumns = False
        Me.dgvTateShutsubahyo.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateShutsubahyo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTateShutsubahyo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateShutsubahyo.ColumnHeadersVisible = False
        Me.dgvTateShutsubahyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateShutsubahyo.GridColor = System.Drawing.Color.Gray
        Me.dgvTateShutsubahyo.Location = New System.Drawing.Point(9, 2)
        Me.dgvTateShutsubahyo.Margin = New System.Windows.Forms.Padding(1)
        Me.dgvTateShutsubahyo.MultiSelect = False
        Me.dgvTateShutsubahyo.Name = "dgvTateShutsubahyo"
        Me.dgvTateShutsubahyo.ReadOnly = True
        Me.dgvTateShutsubahyo.RowHeadersVisible = False
        Me.dgvTateShutsubahyo.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvTateShutsubahyo.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.0!)
        Me.dgvTateShutsubahyo.RowTemplate.Height = 20
        Me.dgvTateShutsubahyo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTateShutsubahyo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateShutsubahyo.Size = New System.Drawing.Size(76, 243)
        Me.dgvTateShutsubahyo.TabIndex = 2
        '
        'pnlTateZensoJoho
        '
        Me.pnlTateZensoJoho.Controls.Add(Me.dgvTateHedZensoJoho)
        Me.pnlTateZensoJoho.Controls.Add(Me.dgvTateZensoJoho)
        Me.pnlTateZensoJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateZensoJoho.Location = New System.Drawing.Point(415, 256)
        Me.pnlTateZensoJoho.Name = "pnlTateZensoJoho"
        Me.pnlTateZensoJoho.Size = New System.Drawing.Size(88, 247)
        Me.pnlTateZensoJoho.TabIndex = 20
        Me.pnlTateZensoJoho.Visible = False
        '
        'dgvTateHedZensoJoho
        '
        Me.dgvTateHedZensoJoho.AllowUserToAddRows = False
        Me.dgvTateHedZensoJoho.AllowUserToDeleteRows = False
        Me.dgvTateHedZensoJoho.AllowUserToOrderColumns = True
        Me.dgvTateHedZensoJoho.AllowUserToResizeColumns = False
        Me.dgvTateHedZensoJoho.AllowUserToResizeRows = False
        Me.dgvTateHedZensoJoho.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateHedZensoJoho.ColumnHeadersVisible = False
        Me.dgvTateHedZensoJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateHedZensoJoho.GridColor = System.Drawing.Color.Gray
        Me.dgvTateHedZensoJoho.Location = New System.Drawing.Point(944, 2)
        Me.dgvTateHedZensoJoho.MultiSelect = False
        Me.dgvTateHedZensoJoho.Name = "dgvTateHedZensoJoho"
        Me.dgvTateHedZensoJoho.ReadOnly = True
        Me.dgvTateHedZensoJoho.RowHeadersVisible = False
        Me.dgvTateHedZensoJoho.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dgvTateHedZensoJoho.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.0!)
        Me.dgvTateHedZensoJoho.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateHedZensoJoho.RowTemplate.Height = 20
        Me.dgvTateHedZensoJoho.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTateHedZensoJoho.Size = New System.Drawing.Size(53, 237)
        Me.dgvTateHedZensoJoho.TabIndex = 25
        Me.dgvTateHedZensoJoho.TabStop = False
        '
        'dgvTateZensoJoho
        '
        Me.dgvTateZensoJoho.AllowUserToAddRows = False
        Me.dgvTateZensoJoho.AllowUserToDeleteRows = False
        Me.dgvTateZensoJoho.AllowUserToResizeColumns = False
        Me.dgvTateZensoJoho.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateZensoJoho.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvTateZensoJoho.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateZensoJoho.ColumnHeadersVisible = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTateZensoJoho.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvTateZensoJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateZensoJoho.GridColor = System.Drawing.Color.Gray
        Me.dgvTateZensoJoho.Location = New System.Drawing.Point(9, 2)
        Me.dgvTateZensoJoho.MultiSelect = False
        Me.dgvTateZensoJoho.Name = "dgvTateZensoJoho"
        Me.dgvTateZensoJoho.ReadOnly = True
        Me.dgvTateZensoJoho.RowHeadersVisible = False
        Me.dgvTateZensoJoho.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.5!)
        Me.dgvTateZensoJoho.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateZensoJoho.RowTemplate.Height = 78
        Me.dgvTateZensoJoho.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTateZensoJoho.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateZensoJoho.Size = New System.Drawing.Size(934, 237)
        Me.dgvTateZensoJoho.TabIndex = 2
        '
        'pnlUmabanHeader
        '
        Me.pnlUmabanHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUmabanHeader.Controls.Add(Me.picBlinkerHed)
        Me.pnlUmabanHeader.Controls.Add(Me.lblHedFuku)
        Me.pnlUmabanHeader.Controls.Add(Me.txtSeireishoku)
        Me.pnlUmabanHeader.Controls.Add(Me.txtChichiMei)
        Me.pnlUmabanHeader.Controls.Add(Me.txtHahaMei)
        Me.pnlUmabanHeader.Controls.Add(Me.txtUmaMei)
        Me.pnlUmabanHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlUmabanHeader.Location = New System.Drawing.Point(946, 36)
        Me.pnlUmabanHeader.Name = "pnlUmabanHeader"
        Me.pnlUmabanHeader.Size = New System.Drawing.Size(52, 220)
        Me.pnlUmabanHeader.TabIndex = 15
        Me.pnlUmabanHeader.Visible = False
        '
        'picBlinkerHed
        '
        Me.picBlinkerHed.Image = CType(resources.GetObject("picBlinkerHed.Image"), System.Drawing.Image)
        Me.picBlinkerHed.Location = New System.Drawing.Point(4, 120)
        Me.picBlinkerHed.Name = "picBlinkerHed"
        Me.picBlinkerHed.Size = New System.Drawing.Size(11, 44)
        Me.picBlinkerHed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBlinkerHed.TabIndex = 15
        Me.picBlinkerHed.TabStop = False
        '
        'lblHedFuku
        '
        Me.lblHedFuku.BackColor = System.Drawing.SystemColors.Control
        Me.lblHedFuku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedFuku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHedFuku.Location = New System.Drawing.Point(-1, 168)
        Me.lblHedFuku.Name = "lblHedFuku"
        Me.lblHedFuku.Size = New System.Drawing.Size(52, 50)
        Me.lblHedFuku.TabIndex = 1
        Me.lblHedFuku.Text = "勝負服"
        Me.lblHedFuku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSeireishoku
        '
        Me.txtSeireishoku.BackColor = System.Drawing.SystemColors.Control
        Me.txtSeireishoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.txtSeireishoku.Location = New System.Drawing.Point(33, 124)
        Me.txtSeireishoku.Name = "txtSeireishoku"
        Me.txtSeireishoku.Size = New System.Drawing.Size(17, 43)
        Me.txtSeireishoku.TabIndex = 14
        Me.txtSeireishoku.Text = "性齢色"
        Me.txtSeireishoku.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtChichiMei
        '
        Me.txtChichiMei.BackColor = System.Drawing.SystemColors.Control
        Me.txtChichiMei.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtChichiMei.Location = New System.Drawing.Point(33, 2)
        Me.txtChichiMei.Name = "txtChichiMei"
        Me.txtChichiMei.Size = New System.Drawing.Size(17, 117)
        Me.txtChichiMei.TabIndex = 14
        Me.txtChichiMei.Text = "父名　"
        Me.txtChichiMei.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtHahaMei
        '
        Me.txtHahaMei.BackColor = System.Drawing.SystemColors.Control
        Me.txtHahaMei.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHahaMei.Location = New System.Drawing.Point(1, 2)
        Me.txtHahaMei.Name = "txtHahaMei"
        Me.txtHahaMei.Size = New System.Drawing.Size(17, 117)
        Me.txtHahaMei.TabIndex = 14
        Me.txtHahaMei.Text = "母名"
        Me.txtHahaMei.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtUmaMei
        '
        Me.txtUmaMei.BackColor = System.Drawing.SystemColors.Control
        Me.txtUmaMei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUmaMei.Location = New System.Drawing.Point(17, 2)
        Me.txtUmaMei.Name = "txtUmaMei"
        Me.txtUmaMei.Size = New System.Drawing.Size(17, 164)
        Me.txtUmaMei.TabIndex = 14
        Me.txtUmaMei.Text = "馬名"
        Me.txtUmaMei.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHedWakuban
        '
        Me.lblHedWakuban.BackColor = System.Drawing.SystemColors.Control
        Me.lblHedWakuban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedWakuban.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHedWakuban.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHedWakuban.Location = New System.Drawing.Point(946, 3)
        Me.lblHedWakuban.Name = "lblHedWakuban"
        Me.lblHedWakuban.Size = New System.Drawing.Size(52, 16)
        Me.lblHedWakuban.TabIndex = 1
        Me.lblHedWakuban.Text = "枠番"
        Me.lblHedWakuban.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHedWakuban.Visible = False
        '
        'lblHedUmaban
        '
        Me.lblHedUmaban.BackColor = System.Drawing.SystemColors.Control
        Me.lblHedUmaban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHedUmaban.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHedUmaban.Location = New System.Drawing.Point(946, 19)
        Me.lblHedUmaban.Name = "lblHedUmaban"
        Me.lblHedUmaban.Size = New System.Drawing.Size(52, 16)
        Me.lblHedUmaban.TabIndex = 1
        Me.lblHedUmaban.Text = "馬番"
        Me.lblHedUmaban.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHedUmaban.Visible = False
        '
        'pnlTateShutsubahyoMain
        '
        Me.pnlTateShutsubahyoMain.Controls.Add(Me.pnlTateShutsubahyoSub)
        Me.pnlTateShutsubahyoMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateShutsubahyoMain.Location = New System.Drawing.Point(11, 1)
        Me.pnlTateShutsubahyoMain.Name = "pnlTateShutsubahyoMain"
        Me.pnlTateShutsubahyoMain.Size = New System.Drawing.Size(933, 256)
        Me.pnlTateShutsubahyoMain.TabIndex = 22
        '
        'pnlTateShutsubahyoSub
        '
        Me.pnlTateShutsubahyoSub.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateShutsubahyoSub.Location = New System.Drawing.Point(882, 1)
        Me.pnlTateShutsubahyoSub.Name = "pnlTateShutsubahyoSub"
        Me.pnlTateShutsubahyoSub.Size = New System.Drawing.Size(52, 255)
        Me.pnlTateShutsubahyoSub.TabIndex = 22
        Me.pnlTateShutsubahyoSub.Visible = False
        '
        'pnlYokoShutsubahyoBase
        '
        Me.pnlYokoShutsubahyoBase.Controls.Add(Me.AmsLabel3)
        Me.pnlYokoShutsubahyoBase.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlYokoShutsubahyoBase.Location = New System.Drawing.Point(0, 494)
        Me.pnlYokoShutsubahyoBase.Name = "pnlYokoShutsubahyoBase"
        Me.pnlYokoShutsubahyoBase.Size = New System.Drawing.Size(1008, 32)
        Me.pnlYokoShutsubahyoBase.TabIndex = 16
        '
        'AmsLabel3
        '
        Me.AmsLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel3.Location = New System.Drawing.Point(602, 10)
        Me.AmsLabel3.Name = "AmsLabel3"
        Me.AmsLabel3.Size = New System.Drawing.Size(400, 18)
        Me.AmsLabel3.TabIndex = 4
        Me.AmsLabel3.Text = " (*12,16)13(1,4,15,18)(2,8)(7,17)(5,9)(6,14)(3,11)10 "
        Me.AmsLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHarai
        '
        Me.btnHarai.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHarai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnHarai.Location = New System.Drawing.Point(666, 3)
        Me.btnHarai.Name = "btnHarai"
        Me.btnHarai.Size = New System.Drawing.Size(75, 23)
        Me.btnHarai.TabIndex = 8
        Me.btnHarai.Text = "払戻金"
        Me.btnHarai.UseVisualStyleBackColor = True
        '
        'btnLeft
        '
        Me.btnLeft.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLeft.Image = CType(resources.GetObject("btnLeft.Image"), System.Drawing.Image)
        Me.btnLeft.Location = New System.Drawing.Point(10, 7)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(53, 23)
        Me.btnLeft.TabIndex = 0
        Me.btnLeft.UseVisualStyleBackColor = True
        '
        'btnKekka
        '
        Me.btnKekka.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnKekka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnKekka.Location = New System.Drawing.Point(586, 3)
        Me.btnKekka.Name = "btnKekka"
        Me.btnKekka.Size = New System.Drawing.Size(75, 23)
        Me.btnKekka.TabIndex = 7
        Me.btnKekka.Text = "結果"
        Me.btnKekka.UseVisualStyleBackColor = True
        '
        'btnYoso
        '
        Me.btnYoso.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnYoso.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnYoso.Location = New System.Drawing.Point(470, 3)
        Me.btnYoso.Name = "btnYoso"
        Me.btnYoso.Size = New System.Drawing.Size(75, 23)
        Me.btnYoso.TabIndex = 6
        Me.btnYoso.Text = "予想"
        Me.btnYoso.UseVisualStyleBackColor = True
        '
        'btnZensoJoho
        '
        Me.btnZensoJoho.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZensoJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnZensoJoho.Location = New System.Drawing.Point(390, 3)
        Me.btnZensoJoho.Name = "btnZensoJoho"
        Me.btnZensoJoho.Size = New System.Drawing.Size(75, 23)
        Me.btnZensoJoho.TabIndex = 5
        Me.btnZensoJoho.Text = "前走情報"
        Me.btnZensoJoho.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnPrint.Location = New System.Drawing.Point(782, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "出馬表印刷"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnOdds2
        '
        Me.btnOdds2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOdds2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnOdds2.Location = New System.Drawing.Point(230, 3)
        Me.btnOdds2.Name = "btnOdds2"
        Me.btnOdds2.Size = New System.Drawing.Size(75, 23)
        Me.btnOdds2.TabIndex = 3
        Me.btnOdds2.Text = "オッズ２"
        Me.btnOdds2.UseVisualStyleBackColor = True
        '
        'btnOdds1
        '
        Me.btnOdds1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOdds1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnOdds1.Location = New System.Drawing.Point(150, 3)
        Me.btnOdds1.Name = "btnOdds1"
        Me.btnOdds1.Size = New System.Drawing.Size(75, 23)
        Me.btnOdds1.TabIndex = 2
        Me.btnOdds1.Text = "オッズ１"
        Me.btnOdds1.UseVisualStyleBackColor = True
        '
        'btnChakudosu
        '
        Me.btnChakudosu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChakudosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnChakudosu.Location = New System.Drawing.Point(310, 3)
        Me.btnChakudosu.Name = "btnChakudosu"
        Me.btnChakudosu.Size = New System.Drawing.Size(75, 23)
        Me.btnChakudosu.TabIndex = 4
        Me.btnChakudosu.Text = "着度数"
        Me.btnChakudosu.UseVisualStyleBackColor = True
        '
        'btnTateYokoChange
        '
        Me.btnTateYokoChange.Enabled = False
        Me.btnTateYokoChange.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTateYokoChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnTateYokoChange.Location = New System.Drawing.Point(862, 3)
        Me.btnTateYokoChange.Name = "btnTateYokoChange"
        Me.btnTateYokoChange.Size = New System.Drawing.Size(75, 23)
        Me.btnTateYokoChange.TabIndex = 10
        Me.btnTateYokoChange.Text = "縦横切替"
        Me.btnTateYokoChange.UseVisualStyleBackColor = True
        Me.btnTateYokoChange.Visible = False
        '
        'btnShutsubaHyo
        '
        Me.btnShutsubaHyo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShutsubaHyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnShutsubaHyo.Location = New System.Drawing.Point(70, 3)
        Me.btnShutsubaHyo.Name = "btnShutsubaHyo"
        Me.btnShutsubaHyo.Size = New System.Drawing.Size(75, 23)
        Me.btnShutsubaHyo.TabIndex = 1
        Me.btnShutsubaHyo.Text = "出馬表"
        Me.btnShutsubaHyo.UseVisualStyleBackColor = True
        '
        'btnRight
        '
        Me.btnRight.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRight.Image = CType(resources.GetObject("btnRight.Image"), System.Drawing.Image)
        Me.btnRight.Location = New System.Drawing.Point(945, 7)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(53, 23)
        Me.btnRight.TabIndex = 11
        Me.btnRight.UseVisualStyleBackColor = True
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.btnWIN5Joho)
        Me.pnlHeader.Controls.Add(Me.lblChushi)
        Me.pnlHeader.Controls.Add(Me.btnCourseJoho)
        Me.pnlHeader.Controls.Add(Me.btnRaceJoho)
        Me.pnlHeader.Controls.Add(Me.lblKikan)
        Me.pnlHeader.Controls.Add(Me.lblCourse)
    End Sub
End Class
