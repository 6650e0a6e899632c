<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSRH0020
    Inherits UmaViewNext.frmUmaBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle14 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle15 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitleKubetsu = New AMSControl.AMSLabel(Me.components)
        Me.pnlCategory = New AMSControl.AMSPanel(Me.components)
        Me.chkSyoutai = New AMSControl.AMSCheckBox(Me.components)
        Me.chkInntai = New AMSControl.AMSCheckBox(Me.components)
        Me.chkGenneki = New AMSControl.AMSCheckBox(Me.components)
        Me.dgvList = New AMSControl.AMSGridView(Me.components)
        Me.Rank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Namae = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kubun = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chaku1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chaku2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chaku3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chaku4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chaku5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chakugai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kaisu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Win = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rentai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fukusho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CareerWins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoSyokin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Shozoku = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DispKubun = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.index = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdRittou = New AMSControl.AMSButton(Me.components)
        Me.cmdMiho = New AMSControl.AMSButton(Me.components)
        Me.cmdZenkoku = New AMSControl.AMSButton(Me.components)
        Me.pnlCategory.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitleKubetsu
        '
        Me.lblTitleKubetsu.BackColor = System.Drawing.Color.Silver
        Me.lblTitleKubetsu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleKubetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTitleKubetsu.Location = New System.Drawing.Point(277, 12)
        Me.lblTitleKubetsu.Name = "lblTitleKubetsu"
        Me.lblTitleKubetsu.Size = New System.Drawing.Size(100, 19)
        Me.lblTitleKubetsu.TabIndex = 10
        Me.lblTitleKubetsu.Text = "区分種別"
        Me.lblTitleKubetsu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitleKubetsu.Visible = False
        '
        'pnlCategory
        '
        Me.pnlCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCategory.Controls.Add(Me.chkSyoutai)
        Me.pnlCategory.Controls.Add(Me.chkInntai)
        Me.pnlCategory.Controls.Add(Me.chkGenneki)
        Me.pnlCategory.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlCategory.Location = New System.Drawing.Point(277, 30)
        Me.pnlCategory.Name = "pnlCategory"
        Me.pnlCategory.Size = New System.Drawing.Size(210, 30)
        Me.pnlCategory.TabIndex = 9
        Me.pnlCategory.Visible = False
        '
        'chkSyoutai
        '
        Me.chkSyoutai.AutoSize = True
        Me.chkSyoutai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkSyoutai.Location = New System.Drawing.Point(145, 7)
        Me.chkSyoutai.Name = "chkSyoutai"
        Me.chkSyoutai.Size = New System.Drawing.Size(48, 16)
        Me.chkSyoutai.TabIndex = 2
        Me.chkSyoutai.Text = "招待"
        Me.chkSyoutai.UseVisualStyleBackColor = True
        '
        'chkInntai
        '
        Me.chkInntai.AutoSize = True
        Me.chkInntai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkInntai.Location = New System.Drawing.Point(80, 7)
        Me.chkInntai.Name = "chkInntai"
        Me.chkInntai.Size = New System.Drawing.Size(48, 16)
        Me.chkInntai.TabIndex = 1
        Me.chkInntai.Text = "引退"
        Me.chkInntai.UseVisualStyleBackColor = True
        '
        'chkGenneki
        '
        Me.chkGenneki.AutoSize = True
        Me.chkGenneki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkGenneki.Location = New System.Drawing.Point(15, 7)
        Me.chkGenneki.Name = "chkGenneki"
        Me.chkGenneki.Size = New System.Drawing.Size(48, 16)
        Me.chkGenneki.TabIndex = 0
        Me.chkGenneki.Text = "現役"
        Me.chkGenneki.UseVisualStyleBackColor = True
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.ColumnHeadersHeight = 40
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Rank, Me.Namae, Me.Kubun, Me.Chaku1, Me.Chaku2, Me.Chaku3, Me.Chaku4, Me.Chaku5, Me.Chakugai, Me.Kaisu, Me.Win, Me.Rentai, Me.Fukusho, Me.CareerWins, Me.SoSyokin, Me.Shozoku, Me.DispKubun, Me.index})
        Me.dgvList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvList.GridColor = System.Drawing.Color.Gray
        Me.dgvList.Location = New System.Drawing.Point(12, 68)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.Height = 40
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(960, 482)
        Me.dgvList.TabIndex = 7
        '
        'Rank
        '
        Me.Rank.DataPropertyName = "Rank"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Rank.DefaultCellStyle = DataGridViewCellStyle2
        Me.Rank.HeaderText = "順位"
        Me.Rank.Name = "Rank"
        Me.Rank.ReadOnly = True
        Me.Rank.Width = 40
        '
        'Namae
        '
        Me.Namae.DataPropertyName = "Namae"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Namae.DefaultCellStyle = DataGridViewCellStyle3
        Me.Namae.HeaderText = "名前"
        Me.Namae.Name = "Namae"
        Me.Namae.ReadOnly = True
        Me.Namae.Width = 118
        '
        'Kubun
        '
        Me.Kubun.DataPropertyName = "Kubun"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Kubun.DefaultCellStyle = DataGridViewCellStyle4
        Me.Kubun.HeaderText = "区分"
        Me.Kubun.Name = "Kubun"
        Me.Kubun.ReadOnly = True
        Me.Kubun.Width = 50
        '
        'Chaku1
        '
        Me.Chaku1.DataPropertyName = "1Chaku"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Chaku1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Chaku1.HeaderText = "1着"
        Me.Chaku1.Name = "Chaku1"
        Me.Chaku1.ReadOnly = True
        Me.Chaku1.Width = 50
        '
        'Chaku2
        '
        Me.Chaku2.DataPropertyName = "2Chaku"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Chaku2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Chaku2.HeaderText = "2着"
        Me.Chaku2.Name = "Chaku2"
        Me.Chaku2.ReadOnly = True
        Me.Chaku2.Width = 50
        '
        'Chaku3
        '
        Me.Chaku3.DataPropertyName = "3Chaku"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Chaku3.DefaultCellStyle = DataGridViewCellStyle7
        Me.Chaku3.HeaderText = "3着"
        Me.Chaku3.Name = "Chaku3"
        Me.Chaku3.ReadOnly = True
        Me.Chaku3.Width = 50
        '
        'Chaku4
        '
        Me.Chaku4.DataPropertyName = "4Chaku"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Chaku4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Chaku4.HeaderText = "4着"
        Me.Chaku4.Name = "Chaku4"
        Me.Chaku4.ReadOnly = True
        Me.Chaku4.Width = 50
        '
        'Chaku5
        '
        Me.Chaku5.DataPropertyName = "5Chaku"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Chaku5.DefaultCellStyle = DataGridViewCellStyle9
        Me.Chaku5.HeaderText = "5着"
        Me.Chaku5.Name = "Chaku5"
        Me.Chaku5.ReadOnly = True
        Me.Chaku5.Width = 50
        '
        'Chakugai
        '
        Me.Chakugai.DataPropertyName = "Chakugai"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Chakugai.DefaultCellStyle = DataGridViewCellStyle10
        Me.Chakugai.HeaderText = "着外"
        Me.Chakugai.Name = "Chakugai"
        Me.Chakugai.ReadOnly = True
        Me.Chakugai.Width = 50
        '
        'Kaisu
        '
        Me.Kaisu.DataPropertyName = "Kaisu"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Kaisu.DefaultCellStyle = DataGridViewCellStyle11
        Me.Kaisu.HeaderText = "回数"
        Me.Kaisu.Name = "Kaisu"
        Me.Kaisu.ReadOnly = True
        Me.Kaisu.Width = 50
        '
        'Win
        '
        Me.Win.DataPropertyName = "Win"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.Win.DefaultCellStyle = DataGridViewCellStyle12
        Me.Win.HeaderText = "勝率(%)"
        Me.Win.Name = "Win"
        Me.Win.ReadOnly = True
        Me.Win.Width = 70
        '
        'Rentai
        '
        Me.Rentai.DataPropertyName = "Rentai"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.Rentai.DefaultCellStyle = DataGridViewCellStyle13
        Me.Rentai.HeaderText = "連帯率(%)"
        Me.Rentai.Name = "Rentai"
        Me.Rentai.ReadOnly = True
        Me.Rentai.Width = 70
        '
        'Fukusho
        '
        Me.Fukusho.DataPropertyName = "Fukusho"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.Fukusho.DefaultCellStyle = DataGridViewCellStyle14
        Me.Fukusho.HeaderText = "複勝率(%)"
        Me.Fukusho.Name = "Fukusho"
        Me.Fukusho.ReadOnly = True
        Me.Fukusho.Width = 70
        '
        'CareerWins
        '
        Me.CareerWins.DataPropertyName = "CareerWins"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CareerWins.DefaultCellStyle = DataGridViewCellStyle15
        Me.CareerWins.HeaderText = "通算勝利数"
        Me.CareerWins.Name = "CareerWins"
        Me.CareerWins.ReadOnly = True
        Me.CareerWins.Width = 50
        '
        'SoSyokin
        '
        Me.SoSyokin.DataPropertyName = "SoSyokin"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.NullValue = Nothing
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.SoSyokin.DefaultCellStyle = DataGridViewCellStyle16
        Me.SoSyokin.HeaderText = "総賞金"
        Me.SoSyokin.Name = "SoSyokin"
        Me.SoSyokin.ReadOnly = True
        Me.SoSyokin.Width = 120
        '
        'Shozoku
        '
        Me.Shozoku.DataPropertyName = "Shozoku"
        Me.Shozoku.HeaderText = "所属"
        Me.Shozoku.Name = "Shozoku"
        Me.Shozoku.ReadOnly = True
        Me.Shozoku.Visible = False
        '
        'DispKubun
        '
        Me.DispKubun.DataPropertyName = "DispKubun"
        Me.DispKubun.HeaderText = "表示区分"
        Me.DispKubun.Name = "DispKubun"
        Me.DispKubun.ReadOnly = True
        Me.DispKubun.Visible = False
        '
        'index
        '
        Me.index.DataPropertyName = "idx"
        Me.index.HeaderText = "index"
        Me.index.Name = "index"
        Me.index.ReadOnly = True
        Me.index.Visible = False
        '
        'cmdRittou
        '
        Me.cmdRittou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdRittou.Location = New System.Drawing.Point(136, 39)
        Me.cmdRittou.Name = "cmdRittou"
        Me.cmdRittou.Size = New System.Drawing.Size(118, 23)
        Me.cmdRittou.TabIndex = 6
        Me.cmdRittou.TabStop = False
        Me.cmdRittou.Text = "栗東"
        Me.cmdRittou.UseVisualStyleBackColor = True
        '
        'cmdMiho
        '
        Me.cmdMiho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdMiho.Location = New System.Drawing.Point(12, 39)
        Me.cmdMiho.Name = "cmdMiho"
        Me.cmdMiho.Size = New System.Drawing.Size(118, 23)
        Me.cmdMiho.TabIndex = 5
        Me.cmdMiho.TabStop = False
        Me.cmdMiho.Text = "美浦"
        Me.cmdMiho.UseVisualStyleBackColor = True
        '
        'cmdZenkoku
        '
        Me.cmdZenkoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdZenkoku.Location = New System.Drawing.Point(12, 12)
        Me.cmdZenkoku.Name = "cmdZenkoku"
        Me.cmdZenkoku.Size = New System.Drawing.Size(242, 23)
        Me.cmdZenkoku.TabIndex = 4
        Me.cmdZenkoku.TabStop = False
        Me.cmdZenkoku.Text = "全国"
        Me.cmdZenkoku.UseVisualStyleBackColor = True
        '
        'frmSRH0020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.lblTitleKubetsu)
        Me.Controls.Add(Me.pnlCategory)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.cmdRittou)
        Me.Controls.Add(Me.cmdMiho)
        Me.Controls.Add(Me.cmdZenkoku)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmSRH0020"
        Me.Text = "リーディング"
        Me.pnlCategory.ResumeLayout(False)
        Me.pnlCategory.PerformLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdZenkoku As AMSControl.AMSButton
    Friend WithEvents cmdMiho As AMSControl.AMSButton
    Friend WithEvents cmdRittou As AMSControl.AMSButton
    Friend WithEvents dgvList As AMSControl.AMSGridView
    Friend WithEvents lblTitleKubetsu As AMSControl.AMSLabel
    Friend WithEvents pnlCategory As AMSControl.AMSPanel
    Friend WithEvents chkSyoutai As AMSControl.AMSCheckBox
    Friend WithEvents chkInntai As AMSControl.AMSCheckBox
    Friend WithEvents chkGenneki As AMSControl.AMSCheckBox
    Friend WithEvents Rank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Namae As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kubun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chaku1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chaku2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chaku3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chaku4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chaku5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chakugai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kaisu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Win As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rentai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fukusho As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CareerWins As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SoSyokin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Shozoku As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DispKubun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents index As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
