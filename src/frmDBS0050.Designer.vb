<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0050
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.pnlBody = New AMSControl.AMSPanel(Me.components)
        Me.pnlSeiseki = New AMSControl.AMSPanel(Me.components)
        Me.dgvRuiSyoritsu = New AMSControl.AMSGridView(Me.components)
        Me.SHORITSU_TAN_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_REN_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_FUKU_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTitleRui = New AMSControl.AMSLabel(Me.components)
        Me.lblRuiSyokinTotal = New AMSControl.AMSLabel(Me.components)
        Me.lblRuiFukaSyokin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRuiFukaSyokin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleRuiSyokinTotal = New AMSControl.AMSLabel(Me.components)
        Me.dgvRuiChakukai = New AMSControl.AMSGridView(Me.components)
        Me.CHAKUKAI_TITLE_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_1ST_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_2ND_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_3RD_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_4TH_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_5TH_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_ETC_RUI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvHonSyoritsu = New AMSControl.AMSGridView(Me.components)
        Me.SHORITSU_TAN_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_REN_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_FUKU_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTitleHon = New AMSControl.AMSLabel(Me.components)
        Me.lblHonSyokinTotal = New AMSControl.AMSLabel(Me.components)
        Me.lblHonFukaSyokin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHonFukaSyokin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHonSyokinTotal = New AMSControl.AMSLabel(Me.components)
        Me.dgvHonChakukai = New AMSControl.AMSGridView(Me.components)
        Me.CHAKUKAI_TITLE_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_1ST_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_2ND_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_3RD_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_4TH_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_5TH_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_ETC_HON = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlHeader = New AMSControl.AMSPanel(Me.components)
        Me.lblMakeDate = New AMSControl.AMSLabel(Me.components)
        Me.pnlKihon = New AMSControl.AMSPanel(Me.components)
        Me.lblTitle = New AMSControl.AMSLabel(Me.components)
        Me.PicShobuFuku = New AMSControl.AMSPictureBox(Me.components)
        Me.lblFukusyoku = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleFukusyoku = New AMSControl.AMSLabel(Me.components)
        Me.lblName_Co = New AMSControl.AMSLabel(Me.components)
        Me.lblNameEng = New AMSControl.AMSLabel(Me.components)
        Me.lblName = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleNameCo = New AMSControl.AMSLabel(Me.components)
        Me.pnlBody.SuspendLayout()
        Me.pnlSeiseki.SuspendLayout()
        CType(Me.dgvRuiSyoritsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRuiChakukai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvHonSyoritsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvHonChakukai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.pnlKihon.SuspendLayout()
        CType(Me.PicShobuFuku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.pnlSeiseki)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlBody.Location = New System.Drawing.Point(0, 173)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1008, 407)
        Me.pnlBody.TabIndex = 1
        '
        'pnlSeiseki
        '
        Me.pnlSeiseki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeiseki.Controls.Add(Me.dgvRuiSyoritsu)
        Me.pnlSeiseki.Controls.Add(Me.lblTitleRui)
        Me.pnlSeiseki.Controls.Add(Me.lblRuiSyokinTotal)
        Me.pnlSeiseki.Controls.Add(Me.lblRuiFukaSyokin)
        Me.pnlSeiseki.Controls.Add(Me.lblTitleRuiFukaSyokin)
        Me.pnlSeiseki.Controls.Add(Me.lblTitleRuiSyokinTotal)
        Me.pnlSeiseki.Controls.Add(Me.dgvRuiChakukai)
        Me.pnlSeiseki.Controls.Add(Me.dgvHonSyoritsu)
        Me.pnlSeiseki.Controls.Add(Me.lblTitleHon)
        Me.pnlSeiseki.Controls.Add(Me.lblHonSyokinTotal)
        Me.pnlSeiseki.Controls.Add(Me.lblHonFukaSyokin)
        Me.pnlSeiseki.Controls.Add(Me.lblTitleHonFukaSyokin)
        Me.pnlSeiseki.Controls.Add(Me.lblTitleHonSyokinTotal)
        Me.pnlSeiseki.Controls.Add(Me.dgvHonChakukai)
        Me.pnlSeiseki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlSeiseki.Location = New System.Drawing.Point(12, 5)
        Me.pnlSeiseki.Name = "pnlSeiseki"
        Me.pnlSeiseki.Size = New System.Drawing.Size(984, 144)
        Me.pnlSeiseki.TabIndex = 0
        '
        'dgvRuiSyoritsu
        '
        Me.dgvRuiSyoritsu.AllowUserToAddRows = False
        Me.dgvRuiSyoritsu.AllowUserToDeleteRows = False
        Me.dgvRuiSyoritsu.AllowUserToResizeColumns = False
        Me.dgvRuiSyoritsu.AllowUserToResizeRows = False
        Me.dgvRuiSyoritsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRuiSyoritsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRuiSyoritsu.ColumnHeadersHeight = 19
        Me.dgvRuiSyoritsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRuiSyoritsu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SHORITSU_TAN_RUI, Me.SHORITSU_REN_RUI, Me.SHORITSU_FUKU_RUI})
        Me.dgvRuiSyoritsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvRuiSyoritsu.GridColor = System.Drawing.SystemColors.Control
        Me.dgvRuiSyoritsu.Location = New System.Drawing.Point(489, 95)
        Me.dgvRuiSyoritsu.MultiSelect = False
        Me.dgvRuiSyoritsu.Name = "dgvRuiSyoritsu"
        Me.dgvRuiSyoritsu.ReadOnly = True
        Me.dgvRuiSyoritsu.RowHeadersVisible = False
        Me.dgvRuiSyoritsu.RowTemplate.Height = 20
        Me.dgvRuiSyoritsu.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRuiSyoritsu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRuiSyoritsu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRuiSyoritsu.Size = New System.Drawing.Size(213, 41)
        Me.dgvRuiSyoritsu.TabIndex = 13
        '
        'SHORITSU_TAN_RUI
        '
        Me.SHORITSU_TAN_RUI.DataPropertyName = "SHORITSU_TAN"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_TAN_RUI.DefaultCellStyle = DataGridViewCellStyle2
        Me.SHORITSU_TAN_RUI.HeaderText = "勝率(%)"
        Me.SHORITSU_TAN_RUI.Name = "SHORITSU_TAN_RUI"
        Me.SHORITSU_TAN_RUI.ReadOnly = True
        Me.SHORITSU_TAN_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_TAN_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_TAN_RUI.Width = 70
        '
        'SHORITSU_REN_RUI
        '
        Me.SHORITSU_REN_RUI.DataPropertyName = "SHORITSU_REN"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_REN_RUI.DefaultCellStyle = DataGridViewCellStyle3
        Me.SHORITSU_REN_RUI.HeaderText = "連対率(%)"
        Me.SHORITSU_REN_RUI.Name = "SHORITSU_REN_RUI"
        Me.SHORITSU_REN_RUI.ReadOnly = True
        Me.SHORITSU_REN_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_REN_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_REN_RUI.Width = 70
        '
        'SHORITSU_FUKU_RUI
        '
        Me.SHORITSU_FUKU_RUI.DataPropertyName = "SHORITSU_FUKU"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_FUKU_RUI.DefaultCellStyle = DataGridViewCellStyle4
        Me.SHORITSU_FUKU_RUI.HeaderText = "複勝率(%)"
        Me.SHORITSU_FUKU_RUI.Name = "SHORITSU_FUKU_RUI"
        Me.SHORITSU_FUKU_RUI.ReadOnly = True
        Me.SHORITSU_FUKU_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_FUKU_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_FUKU_RUI.Width = 70
        '
        'lblTitleRui
        '
        Me.lblTitleRui.BackColor = System.Drawing.Color.Silver
        Me.lblTitleRui.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleRui.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRui.Location = New System.Drawing.Point(10, 75)
        Me.lblTitleRui.Name = "lblTitleRui"
        Me.lblTitleRui.Size = New System.Drawing.Size(115, 18)
        Me.lblTitleRui.TabIndex = 7
        Me.lblTitleRui.Text = "累計成績"
        Me.lblTitleRui.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRuiSyokinTotal
        '
        Me.lblRuiSyokinTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuiSyokinTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRuiSyokinTotal.Location = New System.Drawing.Point(176, 75)
        Me.lblRuiSyokinTotal.Name = "lblRuiSyokinTotal"
        Me.lblRuiSyokinTotal.Size = New System.Drawing.Size(119, 18)
        Me.lblRuiSyokinTotal.TabIndex = 9
        Me.lblRuiSyokinTotal.Text = "999,999,999,900円"
        Me.lblRuiSyokinTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRuiFukaSyokin
        '
        Me.lblRuiFukaSyokin.BackColor = System.Drawing.SystemColors.Control
        Me.lblRuiFukaSyokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRuiFukaSyokin.Location = New System.Drawing.Point(386, 75)
        Me.lblRuiFukaSyokin.Name = "lblRuiFukaSyokin"
        Me.lblRuiFukaSyokin.Size = New System.Drawing.Size(119, 18)
        Me.lblRuiFukaSyokin.TabIndex = 11
        Me.lblRuiFukaSyokin.Text = "999,999,999,900円"
        Me.lblRuiFukaSyokin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleRuiFukaSyokin
        '
        Me.lblTitleRuiFukaSyokin.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleRuiFukaSyokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRuiFukaSyokin.Location = New System.Drawing.Point(331, 75)
        Me.lblTitleRuiFukaSyokin.Name = "lblTitleRuiFukaSyokin"
        Me.lblTitleRuiFukaSyokin.Size = New System.Drawing.Size(65, 18)
        Me.lblTitleRuiFukaSyokin.TabIndex = 10
        Me.lblTitleRuiFukaSyokin.Text = "付加賞金"
        Me.lblTitleRuiFukaSyokin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleRuiSyokinTotal
        '
        Me.lblTitleRuiSyokinTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleRuiSyokinTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleRuiSyokinTotal.Location = New System.Drawing.Point(131, 75)
        Me.lblTitleRuiSyokinTotal.Name = "lblTitleRuiSyokinTotal"
        Me.lblTitleRuiSyokinTotal.Size = New System.Drawing.Size(53, 18)
        Me.lblTitleRuiSyokinTotal.TabIndex = 8
        Me.lblTitleRuiSyokinTotal.Text = "本賞金"
        Me.lblTitleRuiSyokinTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvRuiChakukai
        '
        Me.dgvRuiChakukai.AllowUserToAddRows = False
        Me.dgvRuiChakukai.AllowUserToDeleteRows = False
        Me.dgvRuiChakukai.AllowUserToResizeColumns = False
        Me.dgvRuiChakukai.AllowUserToResizeRows = False
        Me.dgvRuiChakukai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRuiChakukai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvRuiChakukai.ColumnHeadersHeight = 19
        Me.dgvRuiChakukai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRuiChakukai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHAKUKAI_TITLE_RUI, Me.CHAKUKAI_1ST_RUI, Me.CHAKUKAI_2ND_RUI, Me.CHAKUKAI_3RD_RUI, Me.CHAKUKAI_4TH_RUI, Me.CHAKUKAI_5TH_RUI, Me.CHAKUKAI_ETC_RUI})
        Me.dgvRuiChakukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvRuiChakukai.GridColor = System.Drawing.SystemColors.Control
        Me.dgvRuiChakukai.Location = New System.Drawing.Point(131, 95)
        Me.dgvRuiChakukai.MultiSelect = False
        Me.dgvRuiChakukai.Name = "dgvRuiChakukai"
        Me.dgvRuiChakukai.ReadOnly = True
        Me.dgvRuiChakukai.RowHeadersVisible = False
        Me.dgvRuiChakukai.RowTemplate.Height = 20
        Me.dgvRuiChakukai.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRuiChakukai.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRuiChakukai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRuiChakukai.Size = New System.Drawing.Size(353, 41)
        Me.dgvRuiChakukai.TabIndex = 12
        '
        'CHAKUKAI_TITLE_RUI
        '
        Me.CHAKUKAI_TITLE_RUI.DataPropertyName = "CHAKUKAI_TITLE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHAKUKAI_TITLE_RUI.DefaultCellStyle = DataGridViewCellStyle6
        Me.CHAKUKAI_TITLE_RUI.HeaderText = ""
        Me.CHAKUKAI_TITLE_RUI.Name = "CHAKUKAI_TITLE_RUI"
        Me.CHAKUKAI_TITLE_RUI.ReadOnly = True
        Me.CHAKUKAI_TITLE_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_TITLE_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_TITLE_RUI.Width = 50
        '
        'CHAKUKAI_1ST_RUI
        '
        Me.CHAKUKAI_1ST_RUI.DataPropertyName = "CHAKUKAI_1ST"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_1ST_RUI.DefaultCellStyle = DataGridViewCellStyle7
        Me.CHAKUKAI_1ST_RUI.HeaderText = "1着"
        Me.CHAKUKAI_1ST_RUI.Name = "CHAKUKAI_1ST_RUI"
        Me.CHAKUKAI_1ST_RUI.ReadOnly = True
        Me.CHAKUKAI_1ST_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_1ST_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_1ST_RUI.Width = 50
        '
        'CHAKUKAI_2ND_RUI
        '
        Me.CHAKUKAI_2ND_RUI.DataPropertyName = "CHAKUKAI_2ND"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_2ND_RUI.DefaultCellStyle = DataGridViewCellStyle8
        Me.CHAKUKAI_2ND_RUI.HeaderText = "2着"
        Me.CHAKUKAI_2ND_RUI.Name = "CHAKUKAI_2ND_RUI"
        Me.CHAKUKAI_2ND_RUI.ReadOnly = True
        Me.CHAKUKAI_2ND_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_2ND_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_2ND_RUI.Width = 50
        '
        'CHAKUKAI_3RD_RUI
        '
        Me.CHAKUKAI_3RD_RUI.DataPropertyName = "CHAKUKAI_3RD"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_3RD_RUI.DefaultCellStyle = DataGridViewCellStyle9
        Me.CHAKUKAI_3RD_RUI.HeaderText = "3着"
        Me.CHAKUKAI_3RD_RUI.Name = "CHAKUKAI_3RD_RUI"
        Me.CHAKUKAI_3RD_RUI.ReadOnly = True
        Me.CHAKUKAI_3RD_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_3RD_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_3RD_RUI.Width = 50
        '
        'CHAKUKAI_4TH_RUI
        '
        Me.CHAKUKAI_4TH_RUI.DataPropertyName = "CHAKUKAI_4TH"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_4TH_RUI.DefaultCellStyle = DataGridViewCellStyle10
        Me.CHAKUKAI_4TH_RUI.HeaderText = "4着"
        Me.CHAKUKAI_4TH_RUI.Name = "CHAKUKAI_4TH_RUI"
        Me.CHAKUKAI_4TH_RUI.ReadOnly = True
        Me.CHAKUKAI_4TH_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_4TH_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_4TH_RUI.Width = 50
        '
        'CHAKUKAI_5TH_RUI
        '
        Me.CHAKUKAI_5TH_RUI.DataPropertyName = "CHAKUKAI_5TH"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_5TH_RUI.DefaultCellStyle = DataGridViewCellStyle11
        Me.CHAKUKAI_5TH_RUI.HeaderText = "5着"
        Me.CHAKUKAI_5TH_RUI.Name = "CHAKUKAI_5TH_RUI"
        Me.CHAKUKAI_5TH_RUI.ReadOnly = True
        Me.CHAKUKAI_5TH_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_5TH_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_5TH_RUI.Width = 50
        '
        'CHAKUKAI_ETC_RUI
        '
        Me.CHAKUKAI_ETC_RUI.DataPropertyName = "CHAKUKAI_ETC"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_ETC_RUI.DefaultCellStyle = DataGridViewCellStyle12
        Me.CHAKUKAI_ETC_RUI.HeaderText = "着外"
        Me.CHAKUKAI_ETC_RUI.Name = "CHAKUKAI_ETC_RUI"
        Me.CHAKUKAI_ETC_RUI.ReadOnly = True
        Me.CHAKUKAI_ETC_RUI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_ETC_RUI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_ETC_RUI.Width = 50
        '
        'dgvHonSyoritsu
        '
        Me.dgvHonSyoritsu.AllowUserToAddRows = False
        Me.dgvHonSyoritsu.AllowUserToDeleteRows = False
        Me.dgvHonSyoritsu.AllowUserToResizeColumns = False
        Me.dgvHonSyoritsu.AllowUserToResizeRows = False
        Me.dgvHonSyoritsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHonSyoritsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvHonSyoritsu.ColumnHeadersHeight = 19
        Me.dgvHonSyoritsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHonSyoritsu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SHORITSU_TAN_HON, Me.SHORITSU_REN_HON, Me.SHORITSU_FUKU_HON})
        Me.dgvHonSyoritsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvHonSyoritsu.GridColor = System.Drawing.SystemColors.Control
        Me.dgvHonSyoritsu.Location = New System.Drawing.Point(489, 25)
        Me.dgvHonSyoritsu.MultiSelect = False
        Me.dgvHonSyoritsu.Name = "dgvHonSyoritsu"
        Me.dgvHonSyoritsu.ReadOnly = True
        Me.dgvHonSyoritsu.RowHeadersVisible = False
        Me.dgvHonSyoritsu.RowTemplate.Height = 20
        Me.dgvHonSyoritsu.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHonSyoritsu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvHonSyoritsu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHonSyoritsu.Size = New System.Drawing.Size(213, 41)
        Me.dgvHonSyoritsu.TabIndex = 6
        '
        'SHORITSU_TAN_HON
        '
        Me.SHORITSU_TAN_HON.DataPropertyName = "SHORITSU_TAN"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_TAN_HON.DefaultCellStyle = DataGridViewCellStyle14
        Me.SHORITSU_TAN_HON.HeaderText = "勝率(%)"
        Me.SHORITSU_TAN_HON.Name = "SHORITSU_TAN_HON"
        Me.SHORITSU_TAN_HON.ReadOnly = True
        Me.SHORITSU_TAN_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_TAN_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_TAN_HON.Width = 70
        '
        'SHORITSU_REN_HON
        '
        Me.SHORITSU_REN_HON.DataPropertyName = "SHORITSU_REN"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_REN_HON.DefaultCellStyle = DataGridViewCellStyle15
        Me.SHORITSU_REN_HON.HeaderText = "連対率(%)"
        Me.SHORITSU_REN_HON.Name = "SHORITSU_REN_HON"
        Me.SHORITSU_REN_HON.ReadOnly = True
        Me.SHORITSU_REN_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_REN_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_REN_HON.Width = 70
        '
        'SHORITSU_FUKU_HON
        '
        Me.SHORITSU_FUKU_HON.DataPropertyName = "SHORITSU_FUKU"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_FUKU_HON.DefaultCellStyle = DataGridViewCellStyle16
        Me.SHORITSU_FUKU_HON.HeaderText = "複勝率(%)"
        Me.SHORITSU_FUKU_HON.Name = "SHORITSU_FUKU_HON"
        Me.SHORITSU_FUKU_HON.ReadOnly = True
        Me.SHORITSU_FUKU_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_FUKU_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_FUKU_HON.Width = 70
        '
        'lblTitleHon
        '
        Me.lblTitleHon.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHon.Location = New System.Drawing.Point(10, 5)
        Me.lblTitleHon.Name = "lblTitleHon"
        Me.lblTitleHon.Size = New System.Drawing.Size(115, 18)
        Me.lblTitleHon.TabIndex = 0
        Me.lblTitleHon.Text = "本年成績"
        Me.lblTitleHon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHonSyokinTotal
        '
        Me.lblHonSyokinTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblHonSyokinTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHonSyokinTotal.Location = New System.Drawing.Point(176, 5)
        Me.lblHonSyokinTotal.Name = "lblHonSyokinTotal"
        Me.lblHonSyokinTotal.Size = New System.Drawing.Size(119, 18)
        Me.lblHonSyokinTotal.TabIndex = 2
        Me.lblHonSyokinTotal.Text = "999,999,999,900円"
        Me.lblHonSyokinTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHonFukaSyokin
        '
        Me.lblHonFukaSyokin.BackColor = System.Drawing.SystemColors.Control
        Me.lblHonFukaSyokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHonFukaSyokin.Location = New System.Drawing.Point(386, 5)
        Me.lblHonFukaSyokin.Name = "lblHonFukaSyokin"
        Me.lblHonFukaSyokin.Size = New System.Drawing.Size(119, 18)
        Me.lblHonFukaSyokin.TabIndex = 4
        Me.lblHonFukaSyokin.Text = "999,999,999,900円"
        Me.lblHonFukaSyokin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleHonFukaSyokin
        '
        Me.lblTitleHonFukaSyokin.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleHonFukaSyokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHonFukaSyokin.Location = New System.Drawing.Point(331, 5)
        Me.lblTitleHonFukaSyokin.Name = "lblTitleHonFukaSyokin"
        Me.lblTitleHonFukaSyokin.Size = New System.Drawing.Size(65, 18)
        Me.lblTitleHonFukaSyokin.TabIndex = 3
        Me.lblTitleHonFukaSyokin.Text = "付加賞金"
        Me.lblTitleHonFukaSyokin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHonSyokinTotal
        '
        Me.lblTitleHonSyokinTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleHonSyokinTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHonSyokinTotal.Location = New System.Drawing.Point(131, 5)
        Me.lblTitleHonSyokinTotal.Name = "lblTitleHonSyokinTotal"
        Me.lblTitleHonSyokinTotal.Size = New System.Drawing.Size(53, 18)
        Me.lblTitleHonSyokinTotal.TabIndex = 1
        Me.lblTitleHonSyokinTotal.Text = "本賞金"
        Me.lblTitleHonSyokinTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvHonChakukai
        '
        Me.dgvHonChakukai.AllowUserToAddRows = False
        Me.dgvHonChakukai.AllowUserToDeleteRows = False
        Me.dgvHonChakukai.AllowUserToResizeColumns = False
        Me.dgvHonChakukai.AllowUserToResizeRows = False
        Me.dgvHonChakukai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHonChakukai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvHonChakukai.ColumnHeadersHeight = 19
        Me.dgvHonChakukai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHonChakukai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHAKUKAI_TITLE_HON, Me.CHAKUKAI_1ST_HON, Me.CHAKUKAI_2ND_HON, Me.CHAKUKAI_3RD_HON, Me.CHAKUKAI_4TH_HON, Me.CHAKUKAI_5TH_HON, Me.CHAKUKAI_ETC_HON})
        Me.dgvHonChakukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvHonChakukai.GridColor = System.Drawing.SystemColors.Control
        Me.dgvHonChakukai.Location = New System.Drawing.Point(131, 25)
        Me.dgvHonChakukai.MultiSelect = False
        Me.dgvHonChakukai.Name = "dgvHonChakukai"
        Me.dgvHonChakukai.ReadOnly = True
        Me.dgvHonChakukai.RowHeadersVisible = False
        Me.dgvHonChakukai.RowTemplate.Height = 20
        Me.dgvHonChakukai.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHonChakukai.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvHonChakukai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHonChakukai.Size = New System.Drawing.Size(353, 41)
        Me.dgvHonChakukai.TabIndex = 5
        '
        'CHAKUKAI_TITLE_HON
        '
        Me.CHAKUKAI_TITLE_HON.DataPropertyName = "CHAKUKAI_TITLE"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHAKUKAI_TITLE_HON.DefaultCellStyle = DataGridViewCellStyle18
        Me.CHAKUKAI_TITLE_HON.HeaderText = ""
        Me.CHAKUKAI_TITLE_HON.Name = "CHAKUKAI_TITLE_HON"
        Me.CHAKUKAI_TITLE_HON.ReadOnly = True
        Me.CHAKUKAI_TITLE_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_TITLE_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_TITLE_HON.Width = 50
        '
        'CHAKUKAI_1ST_HON
        '
        Me.CHAKUKAI_1ST_HON.DataPropertyName = "CHAKUKAI_1ST"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_1ST_HON.DefaultCellStyle = DataGridViewCellStyle19
        Me.CHAKUKAI_1ST_HON.HeaderText = "1着"
        Me.CHAKUKAI_1ST_HON.Name = "CHAKUKAI_1ST_HON"
        Me.CHAKUKAI_1ST_HON.ReadOnly = True
        Me.CHAKUKAI_1ST_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_1ST_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_1ST_HON.Width = 50
        '
        'CHAKUKAI_2ND_HON
        '
        Me.CHAKUKAI_2ND_HON.DataPropertyName = "CHAKUKAI_2ND"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_2ND_HON.DefaultCellStyle = DataGridViewCellStyle20
        Me.CHAKUKAI_2ND_HON.HeaderText = "2着"
        Me.CHAKUKAI_2ND_HON.Name = "CHAKUKAI_2ND_HON"
        Me.CHAKUKAI_2ND_HON.ReadOnly = True
        Me.CHAKUKAI_2ND_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_2ND_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_2ND_HON.Width = 50
        '
        'CHAKUKAI_3RD_HON
        '
        Me.CHAKUKAI_3RD_HON.DataPropertyName = "CHAKUKAI_3RD"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_3RD_HON.DefaultCellStyle = DataGridViewCellStyle21
        Me.CHAKUKAI_3RD_HON.HeaderText = "3着"
        Me.CHAKUKAI_3RD_HON.Name = "CHAKUKAI_3RD_HON"
        Me.CHAKUKAI_3RD_HON.ReadOnly = True
        Me.CHAKUKAI_3RD_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_3RD_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_3RD_HON.Width = 50
        '
        'CHAKUKAI_4TH_HON
        '
        Me.CHAKUKAI_4TH_HON.DataPropertyName = "CHAKUKAI_4TH"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_4TH_HON.DefaultCellStyle = DataGridViewCellStyle22
        Me.CHAKUKAI_4TH_HON.HeaderText = "4着"
        Me.CHAKUKAI_4TH_HON.Name = "CHAKUKAI_4TH_HON"
        Me.CHAKUKAI_4TH_HON.ReadOnly = True
        Me.CHAKUKAI_4TH_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_4TH_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_4TH_HON.Width = 50
        '
        'CHAKUKAI_5TH_HON
        '
        Me.CHAKUKAI_5TH_HON.DataPropertyName = "CHAKUKAI_5TH"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_5TH_HON.DefaultCellStyle = DataGridViewCellStyle23
        Me.CHAKUKAI_5TH_HON.HeaderText = "5着"
        Me.CHAKUKAI_5TH_HON.Name = "CHAKUKAI_5TH_HON"
        Me.CHAKUKAI_5TH_HON.ReadOnly = True
        Me.CHAKUKAI_5TH_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_5TH_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_5TH_HON.Width = 50
        '
        'CHAKUKAI_ETC_HON
        '
        Me.CHAKUKAI_ETC_HON.DataPropertyName = "CHAKUKAI_ETC"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_ETC_HON.DefaultCellStyle = DataGridViewCellStyle24
        Me.CHAKUKAI_ETC_HON.HeaderText = "着外"
        Me.CHAKUKAI_ETC_HON.Name = "CHAKUKAI_ETC_HON"
        Me.CHAKUKAI_ETC_HON.ReadOnly = True
        Me.CHAKUKAI_ETC_HON.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_ETC_HON.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_ETC_HON.Width = 50
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblMakeDate)
        Me.pnlHeader.Controls.Add(Me.pnlKihon)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 173)
        Me.pnlHeader.TabIndex = 0
        '
        'lblMakeDate
        '
        Me.lblMakeDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblMakeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakeDate.Location = New System.Drawing.Point(894, 5)
        Me.lblMakeDate.Name = "lblMakeDate"
        Me.lblMakeDate.Size = New System.Drawing.Size(100, 19)
        Me.lblMakeDate.TabIndex = 0
        Me.lblMakeDate.Text = "YYYY/MM/DD 時点"
        Me.lblMakeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlKihon
        '
        Me.pnlKihon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKihon.Controls.Add(Me.lblTitle)
        Me.pnlKihon.Controls.Add(Me.PicShobuFuku)
        Me.pnlKihon.Controls.Add(Me.lblFukusyoku)
        Me.pnlKihon.Controls.Add(Me.lblTitleFukusyoku)
        Me.pnlKihon.Controls.Add(Me.lblName_Co)
        Me.pnlKihon.Controls.Add(Me.lblNameEng)
        Me.pnlKihon.Controls.Add(Me.lblName)
        Me.pnlKihon.Controls.Add(Me.lblTitleNameCo)
        Me.pnlKihon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKihon.Location = New System.Drawing.Point(12, 25)
        Me.pnlKihon.Name = "pnlKihon"
        Me.pnlKihon.Size = New System.Drawing.Size(984, 148)
        Me.pnlKihon.TabIndex = 1
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(110, 42)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "[馬主]"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicShobuFuku
        '
        Me.PicShobuFuku.Location = New System.Drawing.Point(131, 90)
        Me.PicShobuFuku.Margin = New System.Windows.Forms.Padding(0)
        Me.PicShobuFuku.Name = "PicShobuFuku"
        Me.PicShobuFuku.Size = New System.Drawing.Size(52, 50)
        Me.PicShobuFuku.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShobuFuku.TabIndex = 7
        Me.PicShobuFuku.TabStop = False
        '
        'lblFukusyoku
        '
        Me.lblFukusyoku.BackColor = System.Drawing.SystemColors.Control
        Me.lblFukusyoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukusyoku.Location = New System.Drawing.Point(131, 70)
        Me.lblFukusyoku.Name = "lblFukusyoku"
        Me.lblFukusyoku.Size = New System.Drawing.Size(377, 18)
        Me.lblFukusyoku.TabIndex = 6
        Me.lblFukusyoku.Text = "赤，黒袖ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblFukusyoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleFukusyoku
        '
        Me.lblTitleFukusyoku.BackColor = System.Drawing.Color.Silver
        Me.lblTitleFukusyoku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleFukusyoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleFukusyoku.Location = New System.Drawing.Point(10, 70)
        Me.lblTitleFukusyoku.Name = "lblTitleFukusyoku"
        Me.lblTitleFukusyoku.Size = New System.Drawing.Size(115, 18)
        Me.lblTitleFukusyoku.TabIndex = 5
        Me.lblTitleFukusyoku.Text = "服色標示"
        Me.lblTitleFukusyoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName_Co
        '
        Me.lblName_Co.BackColor = System.Drawing.SystemColors.Control
        Me.lblName_Co.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName_Co.Location = New System.Drawing.Point(131, 50)
        Me.lblName_Co.Name = "lblName_Co"
        Me.lblName_Co.Size = New System.Drawing.Size(401, 18)
        Me.lblName_Co.TabIndex = 4
        Me.lblName_Co.Text = "馬主名（法人各あり）ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblName_Co.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNameEng
        '
        Me.lblNameEng.BackColor = System.Drawing.SystemColors.Control
        Me.lblNameEng.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNameEng.Location = New System.Drawing.Point(118, 29)
        Me.lblNameEng.Name = "lblNameEng"
        Me.lblNameEng.Size = New System.Drawing.Size(617, 18)
        Me.lblNameEng.TabIndex = 2
        Me.lblNameEng.Text = "BanushiNameXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblNameEng.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(113, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(769, 21)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "馬主ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        '
        'lblTitleNameCo
        '
        Me.lblTitleNameCo.BackColor = System.Drawing.Color.Silver
        Me.lblTitleNameCo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleNameCo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleNameCo.Location = New System.Drawing.Point(10, 50)
        Me.lblTitleNameCo.Name = "lblTitleNameCo"
        Me.lblTitleNameCo.Size = New System.Drawing.Size(115, 18)
        Me.lblTitleNameCo.TabIndex = 3
        Me.lblTitleNameCo.Text = "法人格付名"
        Me.lblTitleNameCo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDBS0050
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlHeader)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0050"
        Me.Text = "馬主"
        Me.pnlBody.ResumeLayout(False)
        Me.pnlSeiseki.ResumeLayout(False)
        CType(Me.dgvRuiSyoritsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRuiChakukai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvHonSyoritsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvHonChakukai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlKihon.ResumeLayout(False)
        CType(Me.PicShobuFuku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As AMSControl.AMSPanel
    Friend WithEvents pnlKihon As AMSControl.AMSPanel
    Friend WithEvents lblFukusyoku As AMSControl.AMSLabel
    Friend WithEvents lblTitleFukusyoku As AMSControl.AMSLabel
    Friend WithEvents lblName_Co As AMSControl.AMSLabel
    Friend WithEvents lblNameEng As AMSControl.AMSLabel
    Friend WithEvents lblName As AMSControl.AMSLabel
    Friend WithEvents lblTitleNameCo As AMSControl.AMSLabel
    Friend WithEvents pnlBody As AMSControl.AMSPanel
    Friend WithEvents pnlSeiseki As AMSControl.AMSPanel
    Friend WithEvents dgvHonSyoritsu As AMSControl.AMSGridView
    Friend WithEvents lblTitleHon As AMSControl.AMSLabel
    Friend WithEvents lblHonSyokinTotal As AMSControl.AMSLabel
    Friend WithEvents lblHonFukaSyokin As AMSControl.AMSLabel
    Friend WithEvents lblTitleHonFukaSyokin As AMSControl.AMSLabel
    Friend WithEvents lblTitleHonSyokinTotal As AMSControl.AMSLabel
    Friend WithEvents dgvHonChakukai As AMSControl.AMSGridView
    Friend WithEvents lblMakeDate As AMSControl.AMSLabel
    Friend WithEvents PicShobuFuku As AMSControl.AMSPictureBox
    Friend WithEvents dgvRuiSyoritsu As AMSControl.AMSGridView
    Friend WithEvents lblTitleRui As AMSControl.AMSLabel
    Friend WithEvents lblRuiSyokinTotal As AMSControl.AMSLabel
    Friend WithEvents lblRuiFukaSyokin As AMSControl.AMSLabel
    Friend WithEvents lblTitleRuiFukaSyokin As AMSControl.AMSLabel
    Friend WithEvents lblTitleRuiSyokinTotal As AMSControl.AMSLabel
    Friend WithEvents dgvRuiChakukai As AMSControl.AMSGridView
    Friend WithEvents lblTitle As AMSControl.AMSLabel
    Friend WithEvents CHAKUKAI_TITLE_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_1ST_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_2ND_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_3RD_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_4TH_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_5TH_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_ETC_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_TITLE_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_1ST_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_2ND_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_3RD_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_4TH_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_5TH_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_ETC_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_TAN_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_REN_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_FUKU_RUI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_TAN_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_REN_HON As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_FUKU_HON As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
