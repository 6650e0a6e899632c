Partial Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        '
        'FUKUSYO_MAX_SORT
        '
        Me.FUKUSYO_MAX_SORT.HeaderText = "FUKUSYO_MAX_SORT"
        Me.FUKUSYO_MAX_SORT.Name = "FUKUSYO_MAX_SORT"
        Me.FUKUSYO_MAX_SORT.ReadOnly = True
        Me.FUKUSYO_MAX_SORT.Visible = False
        '
        'pnlTateYoso
        '
        Me.pnlTateYoso.Controls.Add(Me.dgvTateHedYoso)
        Me.pnlTateYoso.Controls.Add(Me.dgvTateYoso)
        Me.pnlTateYoso.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlTateYoso.Location = New System.Drawing.Point(519, 258)
        Me.pnlTateYoso.Name = "pnlTateYoso"
        Me.pnlTateYoso.Size = New System.Drawing.Size(77, 247)
        Me.pnlTateYoso.TabIndex = 16
        Me.pnlTateYoso.Visible = False
        '
        'dgvTateHedYoso
        '
        Me.dgvTateHedYoso.AllowUserToAddRows = False
        Me.dgvTateHedYoso.AllowUserToDeleteRows = False
        Me.dgvTateHedYoso.AllowUserToOrderColumns = True
        Me.dgvTateHedYoso.AllowUserToResizeColumns = False
        Me.dgvTateHedYoso.AllowUserToResizeRows = False
        Me.dgvTateHedYoso.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateHedYoso.ColumnHeadersVisible = False
        Me.dgvTateHedYoso.Enabled = False
        Me.dgvTateHedYoso.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateHedYoso.GridColor = System.Drawing.Color.Gray
        Me.dgvTateHedYoso.Location = New System.Drawing.Point(944, 2)
        Me.dgvTateHedYoso.MultiSelect = False
        Me.dgvTateHedYoso.Name = "dgvTateHedYoso"
        Me.dgvTateHedYoso.ReadOnly = True
        Me.dgvTateHedYoso.RowHeadersVisible = False
        Me.dgvTateHedYoso.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvTateHedYoso.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 7.0!)
        Me.dgvTateHedYoso.RowTemplate.Height = 20
        Me.dgvTateHedYoso.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTateHedYoso.Size = New System.Drawing.Size(53, 243)
        Me.dgvTateHedYoso.TabIndex = 24
        Me.dgvTateHedYoso.TabStop = False
        '
        'dgvTateYoso
        '
        Me.dgvTateYoso.AllowUserToAddRows = False
        Me.dgvTateYoso.AllowUserToDeleteRows = False
        Me.dgvTateYoso.AllowUserToOrderColumns = True
        Me.dgvTateYoso.AllowUserToResizeColumns = False
        Me.dgvTateYoso.AllowUserToResizeRows = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateYoso.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvTateYoso.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateYoso.ColumnHeadersVisible = False
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTateYoso.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgvTateYoso.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateYoso.GridColor = System.Drawing.Color.Gray
        Me.dgvTateYoso.Location = New System.Drawing.Point(9, 2)
        Me.dgvTateYoso.Margin = New System.Windows.Forms.Padding(1)
        Me.dgvTateYoso.MultiSelect = False
        Me.dgvTateYoso.Name = "dgvTateYoso"
        Me.dgvTateYoso.ReadOnly = True
        Me.dgvTateYoso.RowHeadersVisible = False
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvTateYoso.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvTateYoso.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvTateYoso.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.0!)
        Me.dgvTateYoso.RowTemplate.Height = 20
        Me.dgvTateYoso.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTateYoso.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateYoso.ShowCellToolTips = False
        Me.dgvTateYoso.Size = New System.Drawing.Size(76, 243)
        Me.dgvTateYoso.TabIndex = 2
        '
        'pnlTateKekka
        '
        Me.pnlTateKekka.Controls.Add(Me.dgvTateHedKekka)
        Me.pnlTateKekka.Controls.Add(Me.lblAgariHed)
        Me.pnlTateKekka.Controls.Add(Me.lbl4crnrHed)
        Me.pnlTateKekka.Controls.Add(Me.lbl2crnrHed)
        Me.pnlTateKekka.Controls.Add(Me.lblHalonHed)
        Me.pnlTateKekka.Controls.Add(Me.lbl3crnrHed)
        Me.pnlTateKekka.Controls.Add(Me.lbl1crnrHed)
        Me.pnlTateKekka.Controls.Add(Me.lblAgariTime)
        Me.pnlTateKekka.Controls.Add(Me.lbl4crnrJuni)
        Me.pnlTateKekka.Controls.Add(Me.lbl2crnrJuni)
        Me.pnlTateKekka.Controls.Add(Me.lblHalonTime)
        Me.pnlTateKekka.Controls.Add(Me.lbl3crnrJuni)
        Me.pnlTateKekka.Controls.Add(Me.lblSetsumei)
        Me.pnlTateKekka.Controls.Add(Me.lbl1crnrJuni)
        Me.pnlTateKekka.Controls.Add(Me.lblTimeHeader)
        Me.pnlTateKekka.Controls.Add(Me.lblCrnrHeader)
        Me.pnlTateKekka.Controls.Add(Me.dgvTateKekka)
        Me.pnlTateKekka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateKekka.Location = New System.Drawing.Point(618, 256)
        Me.pnlTateKekka.Name = "pnlTateKekka"
        Me.pnlTateKekka.Size = New System.Drawing.Size(165, 247)
        Me.pnlTateKekka.TabIndex = 21
        Me.pnlTateKekka.Visible = False
        '
        'dgvTateHedKekka
        '
        Me.dgvTateHedKekka.AllowUserToAddRows = False
        Me.dgvTateHedKekka.AllowUserToDeleteRows = False
        Me.dgvTateHedKekka.AllowUserToOrderColumns = True
        Me.dgvTateHedKekka.AllowUserToResizeColumns = False
        Me.dgvTateHedKekka.AllowUserToResizeRows = False
        Me.dgvTateHedKekka.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateHedKekka.ColumnHeadersVisible = False
        Me.dgvTateHedKekka.Enabled = False
        Me.dgvTateHedKekka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateHedKekka.GridColor = System.Drawing.Color.Gray
        Me.dgvTateHedKekka.Location = New System.Drawing.Point(944, 2)
        Me.dgvTateHedKekka.MultiSelect = False
        Me.dgvTateHedKekka.Name = "dgvTateHedKekka"
        Me.dgvTateHedKekka.ReadOnly = True
        Me.dgvTateHedKekka.RowHeadersVisible = False
        Me.dgvTateHedKekka.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvTateHedKekka.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.0!)
        Me.dgvTateHedKekka.RowTemplate.Height = 20
        Me.dgvTateHedKekka.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTateHedKekka.Size = New System.Drawing.Size(53, 143)
        Me.dgvTateHedKekka.TabIndex = 25
        Me.dgvTateHedKekka.TabStop = False
        '
        'lblAgariHed
        '
        Me.lblAgariHed.BackColor = System.Drawing.Color.Silver
        Me.lblAgariHed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAgariHed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblAgariHed.Location = New System.Drawing.Point(66, 165)
        Me.lblAgariHed.Name = "lblAgariHed"
        Me.lblAgariHed.Size = New System.Drawing.Size(103, 17)
        Me.lblAgariHed.TabIndex = 4
        Me.lblAgariHed.Text = "テン／上がり"
        Me.lblAgariHed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl4crnrHed
        '
        Me.lbl4crnrHed.BackColor = System.Drawing.Color.Silver
        Me.lbl4crnrHed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl4crnrHed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl4crnrHed.Location = New System.Drawing.Point(521, 202)
        Me.lbl4crnrHed.Name = "lbl4crnrHed"
        Me.lbl4crnrHed.Size = New System.Drawing.Size(103, 17)
        Me.lbl4crnrHed.TabIndex = 4
        Me.lbl4crnrHed.Text = "4コーナー"
        Me.lbl4crnrHed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2crnrHed
        '
        Me.lbl2crnrHed.BackColor = System.Drawing.Color.Silver
        Me.lbl2crnrHed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl2crnrHed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl2crnrHed.Location = New System.Drawing.Point(66, 201)
        Me.lbl2crnrHed.Name = "lbl2crnrHed"
        Me.lbl2crnrHed.Size = New System.Drawing.Size(103, 17)
        Me.lbl2crnrHed.TabIndex = 4
        Me.lbl2crnrHed.Text = "4コーナー"
        Me.lbl2crnrHed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHalonHed
        '
        Me.lblHalonHed.BackColor = System.Drawing.Color.Silver
        Me.lblHalonHed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHalonHed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHalonHed.Location = New System.Drawing.Point(66, 149)
        Me.lblHalonHed.Name = "lblHalonHed"
        Me.lblHalonHed.Size = New System.Drawing.Size(103, 17)
        Me.lblHalonHed.TabIndex = 4
        Me.lblHalonHed.Text = "ラップタイム"
        Me.lblHalonHed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3crnrHed
        '
        Me.lbl3crnrHed.BackColor = System.Drawing.Color.Silver
        Me.lbl3crnrHed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3crnrHed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3crnrHed.Location = New System.Drawing.Point(521, 186)
        Me.lbl3crnrHed.Name = "lbl3crnrHed"
        Me.lbl3crnrHed.Size = New System.Drawing.Size(103, 17)
        Me.lbl3crnrHed.TabIndex = 4
        Me.lbl3crnrHed.Text = "3コーナー(2周目)"
        Me.lbl3crnrHed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl1crnrHed
        '
        Me.lbl1crnrHed.BackColor = System.Drawing.Color.Silver
        Me.lbl1crnrHed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1crnrHed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl1crnrHed.Location = New System.Drawing.Point(66, 185)
        Me.lbl1crnrHed.Name = "lbl1crnrHed"
        Me.lbl1crnrHed.Size = New System.Drawing.Size(103, 17)
        Me.lbl1crnrHed.TabIndex = 4
        Me.lbl1crnrHed.Text = "3コーナー(2周目)"
        Me.lbl1crnrHed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAgariTime
        '
        Me.lblAgariTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblAgariTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblAgariTime.Location = New System.Drawing.Point(170, 167)
        Me.lblAgariTime.Name = "lblAgariTime"
        Me.lblAgariTime.Size = New System.Drawing.Size(784, 15)
        Me.lblAgariTime.TabIndex = 3
        Me.lblAgariTime.Text = " (*12,16)13(1,4,15,18)(2,8)(7,17)(5,9)(6,14)(3,11)10  "
        Me.lblAgariTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl4crnrJuni
        '
        Me.lbl4crnrJuni.BackColor = System.Drawing.SystemColors.Control
        Me.lbl4crnrJuni.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl4crnrJuni.Location = New System.Drawing.Point(625, 204)
        Me.lbl4crnrJuni.Name = "lbl4crnrJuni"
        Me.lbl4crnrJuni.Size = New System.Drawing.Size(344, 15)
        Me.lbl4crnrJuni.TabIndex = 3
        Me.lbl4crnrJuni.Text = " (*12,16)13(1,4,15,18)(2,8)(7,17)(5,9)(6,14)(3,11)10  "
        Me.lbl4crnrJuni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2crnrJuni
        '
        Me.lbl2crnrJuni.BackColor = System.Drawing.SystemColors.Control
        Me.lbl2crnrJuni.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl2crnrJuni.Location = New System.Drawing.Point(170, 203)
        Me.lbl2crnrJuni.Name = "lbl2crnrJuni"
        Me.lbl2crnrJuni.Size = New System.Drawing.Size(344, 15)
        Me.lbl2crnrJuni.TabIndex = 3
        Me.lbl2crnrJuni.Text = " (*12,16)13(1,4,15,18)(2,8)(7,17)(5,9)(6,14)(3,11)10  "
        Me.lbl2crnrJuni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHalonTime
        '
        Me.lblHalonTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblHalonTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblHalonTime.Location = New System.Drawing.Point(170, 151)
        Me.lblHalonTime.Name = "lblHalonTime"
        Me.lblHalonTime.Size = New System.Drawing.Size(782, 15)
        Me.lblHalonTime.TabIndex = 3
        Me.lblHalonTime.Text = " (*12,16)13(1,4,15,18)(2,8)(7,17)(5,9)(6,14)(3,11)10 "
        Me.lblHalonTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3crnrJuni
        '
        Me.lbl3crnrJuni.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3crnrJuni.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3crnrJuni.Location = New System.Drawing.Point(625, 188)
        Me.lbl3crnrJuni.Name = "lbl3crnrJuni"
        Me.lbl3crnrJuni.Size = New System.Drawing.Size(344, 15)
        Me.lbl3crnrJuni.TabIndex = 3
        Me.lbl3crnrJuni.Text = " (*12,16)13(1,4,15,18)(2,8)(7,17)(5,9)(6,14)(3,11)10 "
        Me.lbl3crnrJuni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSetsumei
        '
        Me.lblSetsumei.BackColor = System.Drawing.SystemColors.Control
        Me.lblSetsumei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblSetsumei.Location = New System.Drawing.Point(9, 225)
        Me.lblSetsumei.Name = "lblSetsumei"
        Me.lblSetsumei.Size = New System.Drawing.Size(945, 16)
        Me.lblSetsumei.TabIndex = 3
        Me.lblSetsumei.Text = "[例](4,5,6,*7)=1-2,3,8,9(10,11)   12,13　【 ():集団 =:大差 -:小差 *:先頭集団のうちで" & _
    "先頭の馬番 ,:馬番の区切  ｽﾍﾟｰｽ3桁後ろの馬番はｺｰﾅｰを通過しなかった馬番 】"
        '
        'lbl1crnrJuni
        '
        Me.lbl1crnrJuni.BackColor = System.Drawing.SystemColors.Control
        Me.lbl1crnrJuni.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl1crnrJuni.Location = New System.Drawing.Point(170, 187)
        Me.lbl1crnrJuni.Name = "lbl1crnrJuni"
        Me.lbl1crnrJuni.Size = New System.Drawing.Size(344, 15)
        Me.lbl1crnrJuni.TabIndex = 3
        Me.lbl1crnrJuni.Text = "1234567890123456789012345678901234567890123456789012345"
        Me.lbl1crnrJuni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeHeader
        '
        Me.lblTimeHeader.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTimeHeader.Location = New System.Drawing.Point(10, 151)
        Me.lblTimeHeader.Name = "lblTimeHeader"
        Me.lblTimeHeader.Size = New System.Drawing.Size(59, 12)
        Me.lblTimeHeader.TabIndex = 3
        Me.lblTimeHeader.Text = "タイム"
        Me.lblTimeHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCrnrHeader
        '
        Me.lblCrnrHeader.BackColor = System.Drawing.SystemColors.Control
        Me.lblCrnrHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblCrnrHeader.Location = New System.Drawing.Point(10, 187)
        Me.lblCrnrHeader.Name = "lblCrnrHeader"
        Me.lblCrnrHeader.Size = New System.Drawing.Size(59, 31)
        Me.lblCrnrHeader.TabIndex = 3
        Me.lblCrnrHeader.Text = "コーナー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "通過順位"
        '
        'dgvTateKekka
        '
        Me.dgvTateKekka.AllowUserToAddRows = False
        Me.dgvTateKekka.AllowUserToDeleteRows = False
        Me.dgvTateKekka.AllowUserToResizeColumns = False
        Me.dgvTateKekka.AllowUserToResizeRows = False
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateKekka.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvTateKekka.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateKekka.ColumnHeadersVisible = False
        Me.dgvTateKekka.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateKekka.GridColor = System.Drawing.Color.Gray
        Me.dgvTateKekka.Location = New System.Drawing.Point(9, 2)
        Me.dgvTateKekka.MultiSelect = False
        Me.dgvTateKekka.Name = "dgvTateKekka"
        Me.dgvTateKekka.ReadOnly = True
        Me.dgvTateKekka.RowHeadersVisible = False
        Me.dgvTateKekka.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvTateKekka.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.5!)
        Me.dgvTateKekka.RowTemplate.Height = 20
        Me.dgvTateKekka.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTateKekka.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateKekka.Size = New System.Drawing.Size(937, 143)
        Me.dgvTateKekka.TabIndex = 2
        '
        'pnlTateChakudosu
        '
        Me.pnlTateChakudosu.Controls.Add(Me.dgvTateHedChakudosu)
        Me.pnlTateChakudosu.Controls.Add(Me.dgvTateChakudosu)
        Me.pnlTateChakudosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateChakudosu.Location = New System.Drawing.Point(308, 256)
        Me.pnlTateChakudosu.Name = "pnlTateChakudosu"
        Me.pnlTateChakudosu.Size = New System.Drawing.Size(100, 247)
        Me.pnlTateChakudosu.TabIndex = 19
        Me.pnlTateChakudosu.Visible = False
        '
        'dgvTateHedChakudosu
        '
        Me.dgvTateHedChakudosu.AllowUserToAddRows = False
        Me.dgvTateHedChakudosu.AllowUserToDeleteRows = False
        Me.dgvTateHedChakudosu.AllowUserToOrderColumns = True
        Me.dgvTateHedChakudosu.AllowUserToResizeColumns = False
        Me.dgvTateHedChakudosu.AllowUserToResizeRows = False
        Me.dgvTateHedChakudosu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateHedChakudosu.ColumnHeadersVisible = False
        Me.dgvTateHedChakudosu.Enabled = False
        Me.dgvTateHedChakudosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateHedChakudosu.GridColor = System.Drawing.Color.Gray
        Me.dgvTateHedChakudosu.Location = New System.Drawing.Point(944, 2)
        Me.dgvTateHedChakudosu.MultiSelect = False
        Me.dgvTateHedChakudosu.Name = "dgvTateHedChakudosu"
        Me.dgvTateHedChakudosu.ReadOnly = True
        Me.dgvTateHedChakudosu.RowHeadersVisible = False
        Me.dgvTateHedChakudosu.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvTateHedChakudosu.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.0!)
        Me.dgvTateHedChakudosu.RowTemplate.Height = 20
        Me.dgvTateHedChakudosu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTateHedChakudosu.Size = New System.Drawing.Size(53, 243)
        Me.dgvTateHedChakudosu.TabIndex = 25
        Me.dgvTateHedChakudosu.TabStop = False
        '
        'dgvTateChakudosu
        '
        Me.dgvTateChakudosu.AllowUserToAddRows = False
        Me.dgvTateChakudosu.AllowUserToDeleteRows = False
        Me.dgvTateChakudosu.AllowUserToResizeColumns = False
        Me.dgvTateChakudosu.AllowUserToResizeRows = False
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateChakudosu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvTateChakudosu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateChakudosu.ColumnHeadersVisible = False
        Me.dgvTateChakudosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateChakudosu.GridColor = System.Drawing.Color.Gray
        Me.dgvTateChakudosu.Location = New System.Drawing.Point(9, 2)
        Me.dgvTateChakudosu.MultiSelect = False
        Me.dgvTateChakudosu.Name = "dgvTateChakudosu"
        Me.dgvTateChakudosu.ReadOnly = True
        Me.dgvTateChakudosu.RowHeadersVisible = False
        Me.dgvTateChakudosu.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7.5!)
        Me.dgvTateChakudosu.RowTemplate.Height = 20
        Me.dgvTateChakudosu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTateChakudosu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateChakudosu.Size = New System.Drawing.Size(937, 243)
        Me.dgvTateChakudosu.TabIndex = 2
        '
        'pnlTateOdds2
        '
        Me.pnlTateOdds2.Controls.Add(Me.btnOddsUpd2)
        Me.pnlTateOdds2.Controls.Add(Me.lbl3Rentan)
        Me.pnlTateOdds2.Controls.Add(Me.lbl3RenFuku)
        Me.pnlTateOdds2.Controls.Add(Me.lblUmatan)
        Me.pnlTateOdds2.Controls.Add(Me.dgvTateOdds3rentan)
        Me.pnlTateOdds2.Controls.Add(Me.dgvTateOdds3Renfuku)
        Me.pnlTateOdds2.Controls.Add(Me.dgvTateOddsUmatan)
        Me.pnlTateOdds2.Controls.Add(Me.lbl3RentanTime)
        Me.pnlTateOdds2.Controls.Add(Me.lblUmatanTime)
        Me.pnlTateOdds2.Controls.Add(Me.lbl3RenFukuTime)
        Me.pnlTateOdds2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateOdds2.Location = New System.Drawing.Point(187, 256)
        Me.pnlTateOdds2.Name = "pnlTateOdds2"
        Me.pnlTateOdds2.Size = New System.Drawing.Size(112, 247)
        Me.pnlTateOdds2.TabIndex = 18
        Me.pnlTateOdds2.Visible = False
        '
        'btnOddsUpd2
        '
        Me.btnOddsUpd2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOddsUpd2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnOddsUpd2.Location = New System.Drawing.Point(945, 14)
        Me.btnOddsUpd2.Name = "btnOddsUpd2"
        Me.btnOddsUpd2.Size = New System.Drawing.Size(52, 41)
        Me.btnOddsUpd2.TabIndex = 23
        Me.btnOddsUpd2.Text = "オッズ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "更新"
        Me.btnOddsUpd2.UseVisualStyleBackColor = True
        '
        'lbl3Rentan
        '
        Me.lbl3Rentan.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3Rentan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3Rentan.Location = New System.Drawing.Point(405, 14)
        Me.lbl3Rentan.Name = "lbl3Rentan"
        Me.lbl3Rentan.Size = New System.Drawing.Size(58, 16)
        Me.lbl3Rentan.TabIndex = 18
        Me.lbl3Rentan.Text = "３連単"
        Me.lbl3Rentan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl3RenFuku
        '
        Me.lbl3RenFuku.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3RenFuku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RenFuku.Location = New System.Drawing.Point(203, 14)
        Me.lbl3RenFuku.Name = "lbl3RenFuku"
        Me.lbl3RenFuku.Size = New System.Drawing.Size(58, 16)
        Me.lbl3RenFuku.TabIndex = 20
        Me.lbl3RenFuku.Text = "３連複"
        Me.lbl3RenFuku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUmatan
        '
        Me.lblUmatan.BackColor = System.Drawing.SystemColors.Control
        Me.lblUmatan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatan.Location = New System.Drawing.Point(11, 14)
        Me.lblUmatan.Name = "lblUmatan"
        Me.lblUmatan.Size = New System.Drawing.Size(76, 16)
        Me.lblUmatan.TabIndex = 21
        Me.lblUmatan.Text = "馬単"
        Me.lblUmatan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvTateOdds3rentan
        '
        Me.dgvTateOdds3rentan.AllowUserToAddRows = False
        Me.dgvTateOdds3rentan.AllowUserToDeleteRows = False
        Me.dgvTateOdds3rentan.AllowUserToResizeColumns = False
        Me.dgvTateOdds3rentan.AllowUserToResizeRows = False
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateOdds3rentan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvTateOdds3rentan.ColumnHeadersHeight = 20
        Me.dgvTateOdds3rentan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateOdds3rentan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RENTAN_NINKI, Me.RENTAN_NINKI_SORT, Me.RENTAN_KUMIBAN, Me.RENTAN_ODDS, Me.RENTAN_ODDS_SORT})
        Me.dgvTateOdds3rentan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateOdds3rentan.GridColor = System.Drawing.Color.Gray
        Me.dgvTateOdds3rentan.Location = New System.Drawing.Point(403, 34)
        Me.dgvTateOdds3rentan.MultiSelect = False
        Me.dgvTateOdds3rentan.Name = "dgvTateOdds3rentan"
        Me.dgvTateOdds3rentan.ReadOnly = True
        Me.dgvTateOdds3rentan.RowHeadersVisible = False
        Me.dgvTateOdds3rentan.RowTemplate.Height = 21
        Me.dgvTateOdds3rentan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateOdds3rentan.Size = New System.Drawing.Size(195, 211)
        Me.dgvTateOdds3rentan.TabIndex = 3
        '
        'RENTAN_NINKI
        '
        Me.RENTAN_NINKI.DataPropertyName = "RENTAN_NINKI"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RENTAN_NINKI.DefaultCellStyle = DataGridViewCellStyle21
        Me.RENTAN_NINKI.HeaderText = "人気"
        Me.RENTAN_NINKI.Name = "RENTAN_NINKI"
        Me.RENTAN_NINKI.ReadOnly = True
        Me.RENTAN_NINKI.Width = 45
        '
        'RENTAN_NINKI_SORT
        '
        Me.RENTAN_NINKI_SORT.DataPropertyName = "RENTAN_NINKI_SORT"
        Me.RENTAN_NINKI_SORT.HeaderText = "RENTAN_NINKI_SORT"
        Me.RENTAN_NINKI_SORT.Name = "RENTAN_NINKI_SORT"
        Me.RENTAN_NINKI_SORT.ReadOnly = True
        Me.RENTAN_NINKI_SORT.Visible = False
        '
        'RENTAN_KUMIBAN
        '
        Me.RENTAN_KUMIBAN.DataPropertyName = "RENTAN_KUMIBAN"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RENTAN_KUMIBAN.DefaultCellStyle = DataGridViewCellStyle22
        Me.RENTAN_KUMIBAN.HeaderText = "  組番  "
        Me.RENTAN_KUMIBAN.Name = "RENTAN_KUMIBAN"
        Me.RENTAN_KUMIBAN.ReadOnly = True
        Me.RENTAN_KUMIBAN.Width = 60
        '
        'RENTAN_ODDS
        '
        Me.RENTAN_ODDS.DataPropertyName = "RENTAN_ODDS"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N1"
        Me.RENTAN_ODDS.DefaultCellStyle = DataGridViewCellStyle23
        Me.RENTAN_ODDS.HeaderText = " オッズ "
        Me.RENTAN_ODDS.Name = "RENTAN_ODDS"
        Me.RENTAN_ODDS.ReadOnly = True
        Me.RENTAN_ODDS.Width = 70
        '
        'RENTAN_ODDS_SORT
        '
        Me.RENTAN_ODDS_SORT.DataPropertyName = "RENTAN_ODDS_SORT"
        Me.RENTAN_ODDS_SORT.HeaderText = "RENTAN_ODDS_SORT"
        Me.RENTAN_ODDS_SORT.Name = "RENTAN_ODDS_SORT"
        Me.RENTAN_ODDS_SORT.ReadOnly = True
        Me.RENTAN_ODDS_SORT.Visible = False
        '
        'dgvTateOdds3Renfuku
        '
        Me.dgvTateOdds3Renfuku.AllowUserToAddRows = False
        Me.dgvTateOdds3Renfuku.AllowUserToDeleteRows = False
        Me.dgvTateOdds3Renfuku.AllowUserToResizeColumns = False
        Me.dgvTateOdds3Renfuku.AllowUserToResizeRows = False
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateOdds3Renfuku.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvTateOdds3Renfuku.ColumnHeadersHeight = 20
        Me.dgvTateOdds3Renfuku.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateOdds3Renfuku.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RENFUKU_NINKI, Me.RENFUKU_NINKI_SORT, Me.RENFUKU_KUMIBAN, Me.RENFUKU_ODDS, Me.RENFUKU_ODDS_SORT})
        Me.dgvTateOdds3Renfuku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateOdds3Renfuku.GridColor = System.Drawing.Color.Gray
        Me.dgvTateOdds3Renfuku.Location = New System.Drawing.Point(200, 34)
        Me.dgvTateOdds3Renfuku.MultiSelect = False
        Me.dgvTateOdds3Renfuku.Name = "dgvTateOdds3Renfuku"
        Me.dgvTateOdds3Renfuku.ReadOnly = True
        Me.dgvTateOdds3Renfuku.RowHeadersVisible = False
        Me.dgvTateOdds3Renfuku.RowTemplate.Height = 21
        Me.dgvTateOdds3Renfuku.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateOdds3Renfuku.Size = New System.Drawing.Size(194, 211)
        Me.dgvTateOdds3Renfuku.TabIndex = 2
        '
        'RENFUKU_NINKI
        '
        Me.RENFUKU_NINKI.DataPropertyName = "RENFUKU_NINKI"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RENFUKU_NINKI.DefaultCellStyle = DataGridViewCellStyle25
        Me.RENFUKU_NINKI.HeaderText = "人気"
        Me.RENFUKU_NINKI.Name = "RENFUKU_NINKI"
        Me.RENFUKU_NINKI.ReadOnly = True
        Me.RENFUKU_NINKI.Width = 44
        '
        'RENFUKU_NINKI_SORT
        '
        Me.RENFUKU_NINKI_SORT.DataPropertyName = "RENFUKU_NINKI_SORT"
        Me.RENFUKU_NINKI_SORT.HeaderText = "RENFUKU_NINKI_SORT"
        Me.RENFUKU_NINKI_SORT.Name = "RENFUKU_NINKI_SORT"
        Me.RENFUKU_NINKI_SORT.ReadOnly = True
        Me.RENFUKU_NINKI_SORT.Visible = False
        '
        'RENFUKU_KUMIBAN
        '
        Me.RENFUKU_KUMIBAN.DataPropertyName = "RENFUKU_KUMIBAN"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RENFUKU_KUMIBAN.DefaultCellStyle = DataGridViewCellStyle26
        Me.RENFUKU_KUMIBAN.HeaderText = "  組番  "
        Me.RENFUKU_KUMIBAN.Name = "RENFUKU_KUMIBAN"
        Me.RENFUKU_KUMIBAN.ReadOnly = True
        Me.RENFUKU_KUMIBAN.Width = 60
        '
        'RENFUKU_ODDS
        '
        Me.RENFUKU_ODDS.DataPropertyName = "RENFUKU_ODDS"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N1"
        Me.RENFUKU_ODDS.DefaultCellStyle = DataGridViewCellStyle27
        Me.RENFUKU_ODDS.HeaderText = " オッズ "
        Me.RENFUKU_ODDS.Name = "RENFUKU_ODDS"
        Me.RENFUKU_ODDS.ReadOnly = True
        Me.RENFUKU_ODDS.Width = 70
        '
        'RENFUKU_ODDS_SORT
        '
        Me.RENFUKU_ODDS_SORT.DataPropertyName = "RENFUKU_ODDS_SORT"
        Me.RENFUKU_ODDS_SORT.HeaderText = "RENFUKU_ODDS_SORT"
        Me.RENFUKU_ODDS_SORT.Name = "RENFUKU_ODDS_SORT"
        Me.RENFUKU_ODDS_SORT.ReadOnly = True
        Me.RENFUKU_ODDS_SORT.Visible = False
        '
        'dgvTateOddsUmatan
        '
        Me.dgvTateOddsUmatan.AllowUserToAddRows = False
        Me.dgvTateOddsUmatan.AllowUserToDeleteRows = False
        Me.dgvTateOddsUmatan.AllowUserToResizeColumns = False
        Me.dgvTateOddsUmatan.AllowUserToResizeRows = False
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateOddsUmatan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dgvTateOddsUmatan.ColumnHeadersHeight = 20
        Me.dgvTateOddsUmatan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateOddsUmatan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UMATAN_NINKI, Me.UMATAN_NINKI_SORT, Me.UMATAN_KUMIBAN, Me.UMATAN_ODDS, Me.UMATAN_ODDS_SORT})
        Me.dgvTateOddsUmatan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateOddsUmatan.GridColor = System.Drawing.Color.Gray
        Me.dgvTateOddsUmatan.Location = New System.Drawing.Point(8, 34)
        Me.dgvTateOddsUmatan.MultiSelect = False
        Me.dgvTateOddsUmatan.Name = "dgvTateOddsUmatan"
        Me.dgvTateOddsUmatan.ReadOnly = True
        Me.dgvTateOddsUmatan.RowHeadersVisible = False
        Me.dgvTateOddsUmatan.RowTemplate.Height = 21
        Me.dgvTateOddsUmatan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateOddsUmatan.Size = New System.Drawing.Size(183, 211)
        Me.dgvTateOddsUmatan.TabIndex = 1
        '
        'UMATAN_NINKI
        '
        Me.UMATAN_NINKI.DataPropertyName = "UMATAN_NINKI"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UMATAN_NINKI.DefaultCellStyle = DataGridViewCellStyle29
        Me.UMATAN_NINKI.HeaderText = "人気"
        Me.UMATAN_NINKI.Name = "UMATAN_NINKI"
        Me.UMATAN_NINKI.ReadOnly = True
        Me.UMATAN_NINKI.Width = 43
        '
        'UMATAN_NINKI_SORT
        '
        Me.UMATAN_NINKI_SORT.DataPropertyName = "UMATAN_NINKI_SORT"
        Me.UMATAN_NINKI_SORT.HeaderText = "UMATAN_NINKI_SORT"
        Me.UMATAN_NINKI_SORT.Name = "UMATAN_NINKI_SORT"
        Me.UMATAN_NINKI_SORT.ReadOnly = True
        Me.UMATAN_NINKI_SORT.Visible = False
        '
        'UMATAN_KUMIBAN
        '
        Me.UMATAN_KUMIBAN.DataPropertyName = "UMATAN_KUMIBAN"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UMATAN_KUMIBAN.DefaultCellStyle = DataGridViewCellStyle30
        Me.UMATAN_KUMIBAN.HeaderText = "組番"
        Me.UMATAN_KUMIBAN.Name = "UMATAN_KUMIBAN"
        Me.UMATAN_KUMIBAN.ReadOnly = True
        Me.UMATAN_KUMIBAN.Width = 50
        '
        'UMATAN_ODDS
        '
        Me.UMATAN_ODDS.DataPropertyName = "UMATAN_ODDS"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N1"
        Me.UMATAN_ODDS.DefaultCellStyle = DataGridViewCellStyle31
        Me.UMATAN_ODDS.HeaderText = " オッズ "
        Me.UMATAN_ODDS.Name = "UMATAN_ODDS"
        Me.UMATAN_ODDS.ReadOnly = True
        Me.UMATAN_ODDS.Width = 70
        '
        'UMATAN_ODDS_SORT
        '
        Me.UMATAN_ODDS_SORT.DataPropertyName = "UMATAN_ODDS_SORT"
        Me.UMATAN_ODDS_SORT.HeaderText = "UMATAN_ODDS_SORT"
        Me.UMATAN_ODDS_SORT.Name = "UMATAN_ODDS_SORT"
        Me.UMATAN_ODDS_SORT.ReadOnly = True
        Me.UMATAN_ODDS_SORT.Visible = False
        '
        'lbl3RentanTime
        '
        Me.lbl3RentanTime.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3RentanTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lbl3RentanTime.ForeColor = System.Drawing.Color.Red
        Me.lbl3RentanTime.Location = New System.Drawing.Point(502, 14)
        Me.lbl3RentanTime.Name = "lbl3RentanTime"
        Me.lbl3RentanTime.Size = New System.Drawing.Size(96, 16)
        Me.lbl3RentanTime.TabIndex = 21
        Me.lbl3RentanTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmatanTime
        '
        Me.lblUmatanTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblUmatanTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmatanTime.ForeColor = System.Drawing.Color.Red
        Me.lblUmatanTime.Location = New System.Drawing.Point(95, 14)
        Me.lblUmatanTime.Name = "lblUmatanTime"
        Me.lblUmatanTime.Size = New System.Drawing.Size(96, 16)
    End Sub

End Class
