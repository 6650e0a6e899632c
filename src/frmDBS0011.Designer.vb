Imports System.Windows.Forms
Imports AMSControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0011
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
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblHonSyokinTotal = New AMSControl.AMSLabel(Me.components)
        Me.lblFukaSyokin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleFukaSyokin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHonSyokinTotal = New AMSControl.AMSLabel(Me.components)
        Me.dgvJyoSyoritsu = New AMSControl.AMSGridView(Me.components)
        Me.SHORITSU_TAN_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_REN_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_FUKU_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvJyoChakukai = New AMSControl.AMSGridView(Me.components)
        Me.CHAKUKAI_TITLE_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_1ST_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_2ND_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_3RD_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_4TH_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_5TH_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_ETC_BT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvChakukai = New AMSControl.AMSGridView(Me.components)
        Me.CHAKUKAI_TITLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_1ST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_2ND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_3RD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_4TH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_5TH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_ETC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvSyoritsu = New AMSControl.AMSGridView(Me.components)
        Me.SHORITSU_TAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_REN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_FUKU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvJyoSyoritsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvJyoChakukai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvChakukai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSyoritsu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHonSyokinTotal
        '
        Me.lblHonSyokinTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblHonSyokinTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHonSyokinTotal.Location = New System.Drawing.Point(70, 2)
        Me.lblHonSyokinTotal.Name = "lblHonSyokinTotal"
        Me.lblHonSyokinTotal.Size = New System.Drawing.Size(110, 18)
        Me.lblHonSyokinTotal.TabIndex = 2
        Me.lblHonSyokinTotal.Text = "999,999,999,900円"
        Me.lblHonSyokinTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukaSyokin
        '
        Me.lblFukaSyokin.BackColor = System.Drawing.SystemColors.Control
        Me.lblFukaSyokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukaSyokin.Location = New System.Drawing.Point(280, 2)
        Me.lblFukaSyokin.Name = "lblFukaSyokin"
        Me.lblFukaSyokin.Size = New System.Drawing.Size(110, 18)
        Me.lblFukaSyokin.TabIndex = 4
        Me.lblFukaSyokin.Text = "999,999,999,900円"
        Me.lblFukaSyokin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleFukaSyokin
        '
        Me.lblTitleFukaSyokin.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleFukaSyokin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleFukaSyokin.Location = New System.Drawing.Point(210, 2)
        Me.lblTitleFukaSyokin.Name = "lblTitleFukaSyokin"
        Me.lblTitleFukaSyokin.Size = New System.Drawing.Size(60, 18)
        Me.lblTitleFukaSyokin.TabIndex = 3
        Me.lblTitleFukaSyokin.Text = "付加賞金"
        Me.lblTitleFukaSyokin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHonSyokinTotal
        '
        Me.lblTitleHonSyokinTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleHonSyokinTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHonSyokinTotal.Location = New System.Drawing.Point(10, 2)
        Me.lblTitleHonSyokinTotal.Name = "lblTitleHonSyokinTotal"
        Me.lblTitleHonSyokinTotal.Size = New System.Drawing.Size(50, 18)
        Me.lblTitleHonSyokinTotal.TabIndex = 1
        Me.lblTitleHonSyokinTotal.Text = "本賞金"
        Me.lblTitleHonSyokinTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvJyoSyoritsu
        '
        Me.dgvJyoSyoritsu.AllowUserToAddRows = False
        Me.dgvJyoSyoritsu.AllowUserToDeleteRows = False
        Me.dgvJyoSyoritsu.AllowUserToResizeColumns = False
        Me.dgvJyoSyoritsu.AllowUserToResizeRows = False
        Me.dgvJyoSyoritsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle44.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJyoSyoritsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.dgvJyoSyoritsu.ColumnHeadersHeight = 19
        Me.dgvJyoSyoritsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvJyoSyoritsu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SHORITSU_TAN_BT, Me.SHORITSU_REN_BT, Me.SHORITSU_FUKU_BT})
        Me.dgvJyoSyoritsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvJyoSyoritsu.GridColor = System.Drawing.SystemColors.Control
        Me.dgvJyoSyoritsu.Location = New System.Drawing.Point(458, 67)
        Me.dgvJyoSyoritsu.MultiSelect = False
        Me.dgvJyoSyoritsu.Name = "dgvJyoSyoritsu"
        Me.dgvJyoSyoritsu.ReadOnly = True
        Me.dgvJyoSyoritsu.RowHeadersVisible = False
        Me.dgvJyoSyoritsu.RowTemplate.Height = 20
        Me.dgvJyoSyoritsu.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJyoSyoritsu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvJyoSyoritsu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJyoSyoritsu.Size = New System.Drawing.Size(213, 221)
        Me.dgvJyoSyoritsu.TabIndex = 8
        '
        'SHORITSU_TAN_BT
        '
        Me.SHORITSU_TAN_BT.DataPropertyName = "SHORITSU_TAN"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle45.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_TAN_BT.DefaultCellStyle = DataGridViewCellStyle45
        Me.SHORITSU_TAN_BT.HeaderText = "勝率(%)"
        Me.SHORITSU_TAN_BT.Name = "SHORITSU_TAN_BT"
        Me.SHORITSU_TAN_BT.ReadOnly = True
        Me.SHORITSU_TAN_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_TAN_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_TAN_BT.Width = 70
        '
        'SHORITSU_REN_BT
        '
        Me.SHORITSU_REN_BT.DataPropertyName = "SHORITSU_REN"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle46.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_REN_BT.DefaultCellStyle = DataGridViewCellStyle46
        Me.SHORITSU_REN_BT.HeaderText = "連対率(%)"
        Me.SHORITSU_REN_BT.Name = "SHORITSU_REN_BT"
        Me.SHORITSU_REN_BT.ReadOnly = True
        Me.SHORITSU_REN_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_REN_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_REN_BT.Width = 70
        '
        'SHORITSU_FUKU_BT
        '
        Me.SHORITSU_FUKU_BT.DataPropertyName = "SHORITSU_FUKU"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle47.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_FUKU_BT.DefaultCellStyle = DataGridViewCellStyle47
        Me.SHORITSU_FUKU_BT.HeaderText = "複勝率(%)"
        Me.SHORITSU_FUKU_BT.Name = "SHORITSU_FUKU_BT"
        Me.SHORITSU_FUKU_BT.ReadOnly = True
        Me.SHORITSU_FUKU_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_FUKU_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_FUKU_BT.Width = 70
        '
        'dgvJyoChakukai
        '
        Me.dgvJyoChakukai.AllowUserToAddRows = False
        Me.dgvJyoChakukai.AllowUserToDeleteRows = False
        Me.dgvJyoChakukai.AllowUserToResizeColumns = False
        Me.dgvJyoChakukai.AllowUserToResizeRows = False
        Me.dgvJyoChakukai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle48.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJyoChakukai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.dgvJyoChakukai.ColumnHeadersHeight = 19
        Me.dgvJyoChakukai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvJyoChakukai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHAKUKAI_TITLE_BT, Me.CHAKUKAI_1ST_BT, Me.CHAKUKAI_2ND_BT, Me.CHAKUKAI_3RD_BT, Me.CHAKUKAI_4TH_BT, Me.CHAKUKAI_5TH_BT, Me.CHAKUKAI_ETC_BT})
        Me.dgvJyoChakukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvJyoChakukai.GridColor = System.Drawing.SystemColors.Control
        Me.dgvJyoChakukai.Location = New System.Drawing.Point(10, 67)
        Me.dgvJyoChakukai.MultiSelect = False
        Me.dgvJyoChakukai.Name = "dgvJyoChakukai"
        Me.dgvJyoChakukai.ReadOnly = True
        Me.dgvJyoChakukai.RowHeadersVisible = False
        Me.dgvJyoChakukai.RowTemplate.Height = 20
        Me.dgvJyoChakukai.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvJyoChakukai.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvJyoChakukai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJyoChakukai.Size = New System.Drawing.Size(443, 221)
        Me.dgvJyoChakukai.TabIndex = 7
        '
        'CHAKUKAI_TITLE_BT
        '
        Me.CHAKUKAI_TITLE_BT.DataPropertyName = "CHAKUKAI_TITLE"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHAKUKAI_TITLE_BT.DefaultCellStyle = DataGridViewCellStyle49
        Me.CHAKUKAI_TITLE_BT.HeaderText = "競馬場別着回数"
        Me.CHAKUKAI_TITLE_BT.Name = "CHAKUKAI_TITLE_BT"
        Me.CHAKUKAI_TITLE_BT.ReadOnly = True
        Me.CHAKUKAI_TITLE_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_TITLE_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_TITLE_BT.Width = 140
        '
        'CHAKUKAI_1ST_BT
        '
        Me.CHAKUKAI_1ST_BT.DataPropertyName = "CHAKUKAI_1ST"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle50.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_1ST_BT.DefaultCellStyle = DataGridViewCellStyle50
        Me.CHAKUKAI_1ST_BT.HeaderText = "1着"
        Me.CHAKUKAI_1ST_BT.Name = "CHAKUKAI_1ST_BT"
        Me.CHAKUKAI_1ST_BT.ReadOnly = True
        Me.CHAKUKAI_1ST_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_1ST_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_1ST_BT.Width = 50
        '
        'CHAKUKAI_2ND_BT
        '
        Me.CHAKUKAI_2ND_BT.DataPropertyName = "CHAKUKAI_2ND"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle51.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle51.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_2ND_BT.DefaultCellStyle = DataGridViewCellStyle51
        Me.CHAKUKAI_2ND_BT.HeaderText = "2着"
        Me.CHAKUKAI_2ND_BT.Name = "CHAKUKAI_2ND_BT"
        Me.CHAKUKAI_2ND_BT.ReadOnly = True
        Me.CHAKUKAI_2ND_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_2ND_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_2ND_BT.Width = 50
        '
        'CHAKUKAI_3RD_BT
        '
        Me.CHAKUKAI_3RD_BT.DataPropertyName = "CHAKUKAI_3RD"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle52.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_3RD_BT.DefaultCellStyle = DataGridViewCellStyle52
        Me.CHAKUKAI_3RD_BT.HeaderText = "3着"
        Me.CHAKUKAI_3RD_BT.Name = "CHAKUKAI_3RD_BT"
        Me.CHAKUKAI_3RD_BT.ReadOnly = True
        Me.CHAKUKAI_3RD_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_3RD_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_3RD_BT.Width = 50
        '
        'CHAKUKAI_4TH_BT
        '
        Me.CHAKUKAI_4TH_BT.DataPropertyName = "CHAKUKAI_4TH"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle53.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_4TH_BT.DefaultCellStyle = DataGridViewCellStyle53
        Me.CHAKUKAI_4TH_BT.HeaderText = "4着"
        Me.CHAKUKAI_4TH_BT.Name = "CHAKUKAI_4TH_BT"
        Me.CHAKUKAI_4TH_BT.ReadOnly = True
        Me.CHAKUKAI_4TH_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_4TH_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_4TH_BT.Width = 50
        '
        'CHAKUKAI_5TH_BT
        '
        Me.CHAKUKAI_5TH_BT.DataPropertyName = "CHAKUKAI_5TH"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle54.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_5TH_BT.DefaultCellStyle = DataGridViewCellStyle54
        Me.CHAKUKAI_5TH_BT.HeaderText = "5着"
        Me.CHAKUKAI_5TH_BT.Name = "CHAKUKAI_5TH_BT"
        Me.CHAKUKAI_5TH_BT.ReadOnly = True
        Me.CHAKUKAI_5TH_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_5TH_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_5TH_BT.Width = 50
        '
        'CHAKUKAI_ETC_BT
        '
        Me.CHAKUKAI_ETC_BT.DataPropertyName = "CHAKUKAI_ETC"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle55.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_ETC_BT.DefaultCellStyle = DataGridViewCellStyle55
        Me.CHAKUKAI_ETC_BT.HeaderText = "着外"
        Me.CHAKUKAI_ETC_BT.Name = "CHAKUKAI_ETC_BT"
        Me.CHAKUKAI_ETC_BT.ReadOnly = True
        Me.CHAKUKAI_ETC_BT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_ETC_BT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_ETC_BT.Width = 50
        '
        'dgvChakukai
        '
        Me.dgvChakukai.AllowUserToAddRows = False
        Me.dgvChakukai.AllowUserToDeleteRows = False
        Me.dgvChakukai.AllowUserToResizeColumns = False
        Me.dgvChakukai.AllowUserToResizeRows = False
        Me.dgvChakukai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle56.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChakukai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle56
        Me.dgvChakukai.ColumnHeadersHeight = 19
        Me.dgvChakukai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvChakukai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHAKUKAI_TITLE, Me.CHAKUKAI_1ST, Me.CHAKUKAI_2ND, Me.CHAKUKAI_3RD, Me.CHAKUKAI_4TH, Me.CHAKUKAI_5TH, Me.CHAKUKAI_ETC})
        Me.dgvChakukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvChakukai.GridColor = System.Drawing.SystemColors.Control
        Me.dgvChakukai.Location = New System.Drawing.Point(10, 22)
        Me.dgvChakukai.MultiSelect = False
        Me.dgvChakukai.Name = "dgvChakukai"
        Me.dgvChakukai.ReadOnly = True
        Me.dgvChakukai.RowHeadersVisible = False
        Me.dgvChakukai.RowTemplate.Height = 20
        Me.dgvChakukai.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvChakukai.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvChakukai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvChakukai.Size = New System.Drawing.Size(443, 41)
        Me.dgvChakukai.TabIndex = 5
        '
        'CHAKUKAI_TITLE
        '
        Me.CHAKUKAI_TITLE.DataPropertyName = "CHAKUKAI_TITLE"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHAKUKAI_TITLE.DefaultCellStyle = DataGridViewCellStyle1
        Me.CHAKUKAI_TITLE.HeaderText = ""
        Me.CHAKUKAI_TITLE.Name = "CHAKUKAI_TITLE"
        Me.CHAKUKAI_TITLE.ReadOnly = True
        Me.CHAKUKAI_TITLE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_TITLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_TITLE.Width = 140
        '
        'CHAKUKAI_1ST
        '
        Me.CHAKUKAI_1ST.DataPropertyName = "CHAKUKAI_1ST"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle57.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle57.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_1ST.DefaultCellStyle = DataGridViewCellStyle57
        Me.CHAKUKAI_1ST.HeaderText = "1着"
        Me.CHAKUKAI_1ST.Name = "CHAKUKAI_1ST"
        Me.CHAKUKAI_1ST.ReadOnly = True
        Me.CHAKUKAI_1ST.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_1ST.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_1ST.Width = 50
        '
        'CHAKUKAI_2ND
        '
        Me.CHAKUKAI_2ND.DataPropertyName = "CHAKUKAI_2ND"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle58.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle58.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_2ND.DefaultCellStyle = DataGridViewCellStyle58
        Me.CHAKUKAI_2ND.HeaderText = "2着"
        Me.CHAKUKAI_2ND.Name = "CHAKUKAI_2ND"
        Me.CHAKUKAI_2ND.ReadOnly = True
        Me.CHAKUKAI_2ND.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_2ND.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_2ND.Width = 50
        '
        'CHAKUKAI_3RD
        '
        Me.CHAKUKAI_3RD.DataPropertyName = "CHAKUKAI_3RD"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle59.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle59.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_3RD.DefaultCellStyle = DataGridViewCellStyle59
        Me.CHAKUKAI_3RD.HeaderText = "3着"
        Me.CHAKUKAI_3RD.Name = "CHAKUKAI_3RD"
        Me.CHAKUKAI_3RD.ReadOnly = True
        Me.CHAKUKAI_3RD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_3RD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_3RD.Width = 50
        '
        'CHAKUKAI_4TH
        '
        Me.CHAKUKAI_4TH.DataPropertyName = "CHAKUKAI_4TH"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle60.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_4TH.DefaultCellStyle = DataGridViewCellStyle60
        Me.CHAKUKAI_4TH.HeaderText = "4着"
        Me.CHAKUKAI_4TH.Name = "CHAKUKAI_4TH"
        Me.CHAKUKAI_4TH.ReadOnly = True
        Me.CHAKUKAI_4TH.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_4TH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_4TH.Width = 50
        '
        'CHAKUKAI_5TH
        '
        Me.CHAKUKAI_5TH.DataPropertyName = "CHAKUKAI_5TH"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle61.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle61.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_5TH.DefaultCellStyle = DataGridViewCellStyle61
        Me.CHAKUKAI_5TH.HeaderText = "5着"
        Me.CHAKUKAI_5TH.Name = "CHAKUKAI_5TH"
        Me.CHAKUKAI_5TH.ReadOnly = True
        Me.CHAKUKAI_5TH.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_5TH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_5TH.Width = 50
        '
        'CHAKUKAI_ETC
        '
        Me.CHAKUKAI_ETC.DataPropertyName = "CHAKUKAI_ETC"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle62.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle62.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_ETC.DefaultCellStyle = DataGridViewCellStyle62
        Me.CHAKUKAI_ETC.HeaderText = "着外"
        Me.CHAKUKAI_ETC.Name = "CHAKUKAI_ETC"
        Me.CHAKUKAI_ETC.ReadOnly = True
        Me.CHAKUKAI_ETC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_ETC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_ETC.Width = 50
        '
        'dgvSyoritsu
        '
        Me.dgvSyoritsu.AllowUserToAddRows = False
        Me.dgvSyoritsu.AllowUserToDeleteRows = False
        Me.dgvSyoritsu.AllowUserToResizeColumns = False
        Me.dgvSyoritsu.AllowUserToResizeRows = False
        Me.dgvSyoritsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle63.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSyoritsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle63
        Me.dgvSyoritsu.ColumnHeadersHeight = 19
        Me.dgvSyoritsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSyoritsu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SHORITSU_TAN, Me.SHORITSU_REN, Me.SHORITSU_FUKU})
        Me.dgvSyoritsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvSyoritsu.GridColor = System.Drawing.SystemColors.Control
        Me.dgvSyoritsu.Location = New System.Drawing.Point(458, 22)
        Me.dgvSyoritsu.MultiSelect = False
        Me.dgvSyoritsu.Name = "dgvSyoritsu"
        Me.dgvSyoritsu.ReadOnly = True
        Me.dgvSyoritsu.RowHeadersVisible = False
        Me.dgvSyoritsu.RowTemplate.Height = 20
        Me.dgvSyoritsu.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSyoritsu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSyoritsu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSyoritsu.Size = New System.Drawing.Size(213, 41)
        Me.dgvSyoritsu.TabIndex = 6
        '
        'SHORITSU_TAN
        '
        Me.SHORITSU_TAN.DataPropertyName = "SHORITSU_TAN"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle64.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle64.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_TAN.DefaultCellStyle = DataGridViewCellStyle64
        Me.SHORITSU_TAN.HeaderText = "勝率(%)"
        Me.SHORITSU_TAN.Name = "SHORITSU_TAN"
        Me.SHORITSU_TAN.ReadOnly = True
        Me.SHORITSU_TAN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_TAN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_TAN.Width = 70
        '
        'SHORITSU_REN
        '
        Me.SHORITSU_REN.DataPropertyName = "SHORITSU_REN"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle65.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle65.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_REN.DefaultCellStyle = DataGridViewCellStyle65
        Me.SHORITSU_REN.HeaderText = "連対率(%)"
        Me.SHORITSU_REN.Name = "SHORITSU_REN"
        Me.SHORITSU_REN.ReadOnly = True
        Me.SHORITSU_REN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_REN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_REN.Width = 70
        '
        'SHORITSU_FUKU
        '
        Me.SHORITSU_FUKU.DataPropertyName = "SHORITSU_FUKU"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle66.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_FUKU.DefaultCellStyle = DataGridViewCellStyle66
        Me.SHORITSU_FUKU.HeaderText = "複勝率(%)"
        Me.SHORITSU_FUKU.Name = "SHORITSU_FUKU"
        Me.SHORITSU_FUKU.ReadOnly = True
        Me.SHORITSU_FUKU.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_FUKU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_FUKU.Width = 70
        '
        'frmDBS0011
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 360)
        Me.Controls.Add(Me.lblHonSyokinTotal)
        Me.Controls.Add(Me.lblFukaSyokin)
        Me.Controls.Add(Me.lblTitleFukaSyokin)
        Me.Controls.Add(Me.lblTitleHonSyokinTotal)
        Me.Controls.Add(Me.dgvJyoSyoritsu)
        Me.Controls.Add(Me.dgvJyoChakukai)
        Me.Controls.Add(Me.dgvChakukai)
        Me.Controls.Add(Me.dgvSyoritsu)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0011"
        Me.Text = "成績１"
        CType(Me.dgvJyoSyoritsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvJyoChakukai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvChakukai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSyoritsu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvSyoritsu As AMSGridView
    Friend WithEvents lblHonSyokinTotal As AMSLabel
    Friend WithEvents lblFukaSyokin As AMSLabel
    Friend WithEvents lblTitleFukaSyokin As AMSLabel
    Friend WithEvents lblTitleHonSyokinTotal As AMSLabel
    Friend WithEvents dgvChakukai As AMSGridView
    Friend WithEvents dgvJyoSyoritsu As AMSGridView
    Friend WithEvents dgvJyoChakukai As AMSGridView
    Friend WithEvents CHAKUKAI_TITLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_1ST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_2ND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_3RD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_4TH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_5TH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_ETC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_TITLE_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_1ST_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_2ND_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_3RD_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_4TH_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_5TH_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_ETC_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_TAN_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_REN_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_FUKU_BT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_TAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_REN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_FUKU As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
