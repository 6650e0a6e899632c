<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0014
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvKyakushitsu = New AMSControl.AMSGridView(Me.components)
        Me.KYAKUSHITSU_TITLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KYAKUSHITSU_NIGE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KYAKUSHITSU_SENKO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KYAKUSHITSU_SASHI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KYAKUSHITSU_OIKOMI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvKyoriSyoritsu = New AMSControl.AMSGridView(Me.components)
        Me.SHORITSU_TAN_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_REN_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_FUKU_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvKyoriChakukai = New AMSControl.AMSGridView(Me.components)
        Me.CHAKUKAI_TITLE_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_1ST_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_2ND_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_3RD_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_4TH_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_5TH_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_ETC_KY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvSyoritsu = New AMSControl.AMSGridView(Me.components)
        Me.SHORITSU_TAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_REN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHORITSU_FUKU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvChakukai = New AMSControl.AMSGridView(Me.components)
        Me.CHAKUKAI_TITLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_1ST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_2ND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_3RD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_4TH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_5TH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHAKUKAI_ETC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvKyakushitsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvKyoriSyoritsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvKyoriChakukai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSyoritsu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvChakukai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvKyakushitsu
        '
        Me.dgvKyakushitsu.AllowUserToAddRows = False
        Me.dgvKyakushitsu.AllowUserToDeleteRows = False
        Me.dgvKyakushitsu.AllowUserToResizeColumns = False
        Me.dgvKyakushitsu.AllowUserToResizeRows = False
        Me.dgvKyakushitsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKyakushitsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvKyakushitsu.ColumnHeadersHeight = 19
        Me.dgvKyakushitsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvKyakushitsu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KYAKUSHITSU_TITLE, Me.KYAKUSHITSU_NIGE, Me.KYAKUSHITSU_SENKO, Me.KYAKUSHITSU_SASHI, Me.KYAKUSHITSU_OIKOMI})
        Me.dgvKyakushitsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvKyakushitsu.GridColor = System.Drawing.SystemColors.Control
        Me.dgvKyakushitsu.Location = New System.Drawing.Point(10, 215)
        Me.dgvKyakushitsu.MultiSelect = False
        Me.dgvKyakushitsu.Name = "dgvKyakushitsu"
        Me.dgvKyakushitsu.ReadOnly = True
        Me.dgvKyakushitsu.RowHeadersVisible = False
        Me.dgvKyakushitsu.RowTemplate.Height = 20
        Me.dgvKyakushitsu.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvKyakushitsu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvKyakushitsu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKyakushitsu.Size = New System.Drawing.Size(303, 41)
        Me.dgvKyakushitsu.TabIndex = 5
        '
        'KYAKUSHITSU_TITLE
        '
        Me.KYAKUSHITSU_TITLE.DataPropertyName = "KYAKUSHITSU_TITLE"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KYAKUSHITSU_TITLE.DefaultCellStyle = DataGridViewCellStyle29
        Me.KYAKUSHITSU_TITLE.HeaderText = ""
        Me.KYAKUSHITSU_TITLE.Name = "KYAKUSHITSU_TITLE"
        Me.KYAKUSHITSU_TITLE.ReadOnly = True
        Me.KYAKUSHITSU_TITLE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KYAKUSHITSU_TITLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KYAKUSHITSU_NIGE
        '
        Me.KYAKUSHITSU_NIGE.DataPropertyName = "KYAKUSHITSU_NIGE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.KYAKUSHITSU_NIGE.DefaultCellStyle = DataGridViewCellStyle2
        Me.KYAKUSHITSU_NIGE.HeaderText = "逃げ"
        Me.KYAKUSHITSU_NIGE.Name = "KYAKUSHITSU_NIGE"
        Me.KYAKUSHITSU_NIGE.ReadOnly = True
        Me.KYAKUSHITSU_NIGE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KYAKUSHITSU_NIGE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KYAKUSHITSU_NIGE.Width = 50
        '
        'KYAKUSHITSU_SENKO
        '
        Me.KYAKUSHITSU_SENKO.DataPropertyName = "KYAKUSHITSU_SENKO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.KYAKUSHITSU_SENKO.DefaultCellStyle = DataGridViewCellStyle3
        Me.KYAKUSHITSU_SENKO.HeaderText = "先行"
        Me.KYAKUSHITSU_SENKO.Name = "KYAKUSHITSU_SENKO"
        Me.KYAKUSHITSU_SENKO.ReadOnly = True
        Me.KYAKUSHITSU_SENKO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KYAKUSHITSU_SENKO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KYAKUSHITSU_SENKO.Width = 50
        '
        'KYAKUSHITSU_SASHI
        '
        Me.KYAKUSHITSU_SASHI.DataPropertyName = "KYAKUSHITSU_SASHI"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.KYAKUSHITSU_SASHI.DefaultCellStyle = DataGridViewCellStyle6
        Me.KYAKUSHITSU_SASHI.HeaderText = "差し"
        Me.KYAKUSHITSU_SASHI.Name = "KYAKUSHITSU_SASHI"
        Me.KYAKUSHITSU_SASHI.ReadOnly = True
        Me.KYAKUSHITSU_SASHI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KYAKUSHITSU_SASHI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KYAKUSHITSU_SASHI.Width = 50
        '
        'KYAKUSHITSU_OIKOMI
        '
        Me.KYAKUSHITSU_OIKOMI.DataPropertyName = "KYAKUSHITSU_OIKOMI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.KYAKUSHITSU_OIKOMI.DefaultCellStyle = DataGridViewCellStyle8
        Me.KYAKUSHITSU_OIKOMI.HeaderText = "追込"
        Me.KYAKUSHITSU_OIKOMI.Name = "KYAKUSHITSU_OIKOMI"
        Me.KYAKUSHITSU_OIKOMI.ReadOnly = True
        Me.KYAKUSHITSU_OIKOMI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KYAKUSHITSU_OIKOMI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KYAKUSHITSU_OIKOMI.Width = 50
        '
        'dgvKyoriSyoritsu
        '
        Me.dgvKyoriSyoritsu.AllowUserToAddRows = False
        Me.dgvKyoriSyoritsu.AllowUserToDeleteRows = False
        Me.dgvKyoriSyoritsu.AllowUserToResizeColumns = False
        Me.dgvKyoriSyoritsu.AllowUserToResizeRows = False
        Me.dgvKyoriSyoritsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKyoriSyoritsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvKyoriSyoritsu.ColumnHeadersHeight = 19
        Me.dgvKyoriSyoritsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvKyoriSyoritsu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SHORITSU_TAN_KY, Me.SHORITSU_REN_KY, Me.SHORITSU_FUKU_KY})
        Me.dgvKyoriSyoritsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvKyoriSyoritsu.GridColor = System.Drawing.SystemColors.Control
        Me.dgvKyoriSyoritsu.Location = New System.Drawing.Point(458, 70)
        Me.dgvKyoriSyoritsu.MultiSelect = False
        Me.dgvKyoriSyoritsu.Name = "dgvKyoriSyoritsu"
        Me.dgvKyoriSyoritsu.ReadOnly = True
        Me.dgvKyoriSyoritsu.RowHeadersVisible = False
        Me.dgvKyoriSyoritsu.RowTemplate.Height = 20
        Me.dgvKyoriSyoritsu.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvKyoriSyoritsu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvKyoriSyoritsu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKyoriSyoritsu.Size = New System.Drawing.Size(213, 141)
        Me.dgvKyoriSyoritsu.TabIndex = 4
        '
        'SHORITSU_TAN_KY
        '
        Me.SHORITSU_TAN_KY.DataPropertyName = "SHORITSU_TAN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_TAN_KY.DefaultCellStyle = DataGridViewCellStyle9
        Me.SHORITSU_TAN_KY.HeaderText = "勝率(%)"
        Me.SHORITSU_TAN_KY.Name = "SHORITSU_TAN_KY"
        Me.SHORITSU_TAN_KY.ReadOnly = True
        Me.SHORITSU_TAN_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_TAN_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_TAN_KY.Width = 70
        '
        'SHORITSU_REN_KY
        '
        Me.SHORITSU_REN_KY.DataPropertyName = "SHORITSU_REN"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle26.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_REN_KY.DefaultCellStyle = DataGridViewCellStyle26
        Me.SHORITSU_REN_KY.HeaderText = "連対率(%)"
        Me.SHORITSU_REN_KY.Name = "SHORITSU_REN_KY"
        Me.SHORITSU_REN_KY.ReadOnly = True
        Me.SHORITSU_REN_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_REN_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_REN_KY.Width = 70
        '
        'SHORITSU_FUKU_KY
        '
        Me.SHORITSU_FUKU_KY.DataPropertyName = "SHORITSU_FUKU"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle27.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_FUKU_KY.DefaultCellStyle = DataGridViewCellStyle27
        Me.SHORITSU_FUKU_KY.HeaderText = "複勝率(%)"
        Me.SHORITSU_FUKU_KY.Name = "SHORITSU_FUKU_KY"
        Me.SHORITSU_FUKU_KY.ReadOnly = True
        Me.SHORITSU_FUKU_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_FUKU_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_FUKU_KY.Width = 70
        '
        'dgvKyoriChakukai
        '
        Me.dgvKyoriChakukai.AllowUserToAddRows = False
        Me.dgvKyoriChakukai.AllowUserToDeleteRows = False
        Me.dgvKyoriChakukai.AllowUserToResizeColumns = False
        Me.dgvKyoriChakukai.AllowUserToResizeRows = False
        Me.dgvKyoriChakukai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKyoriChakukai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvKyoriChakukai.ColumnHeadersHeight = 19
        Me.dgvKyoriChakukai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvKyoriChakukai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHAKUKAI_TITLE_KY, Me.CHAKUKAI_1ST_KY, Me.CHAKUKAI_2ND_KY, Me.CHAKUKAI_3RD_KY, Me.CHAKUKAI_4TH_KY, Me.CHAKUKAI_5TH_KY, Me.CHAKUKAI_ETC_KY})
        Me.dgvKyoriChakukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvKyoriChakukai.GridColor = System.Drawing.SystemColors.Control
        Me.dgvKyoriChakukai.Location = New System.Drawing.Point(10, 70)
        Me.dgvKyoriChakukai.MultiSelect = False
        Me.dgvKyoriChakukai.Name = "dgvKyoriChakukai"
        Me.dgvKyoriChakukai.ReadOnly = True
        Me.dgvKyoriChakukai.RowHeadersVisible = False
        Me.dgvKyoriChakukai.RowTemplate.Height = 20
        Me.dgvKyoriChakukai.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvKyoriChakukai.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvKyoriChakukai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKyoriChakukai.Size = New System.Drawing.Size(443, 141)
        Me.dgvKyoriChakukai.TabIndex = 3
        '
        'CHAKUKAI_TITLE_KY
        '
        Me.CHAKUKAI_TITLE_KY.DataPropertyName = "CHAKUKAI_TITLE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHAKUKAI_TITLE_KY.DefaultCellStyle = DataGridViewCellStyle10
        Me.CHAKUKAI_TITLE_KY.HeaderText = "距離別着回数"
        Me.CHAKUKAI_TITLE_KY.Name = "CHAKUKAI_TITLE_KY"
        Me.CHAKUKAI_TITLE_KY.ReadOnly = True
        Me.CHAKUKAI_TITLE_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_TITLE_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_TITLE_KY.Width = 140
        '
        'CHAKUKAI_1ST_KY
        '
        Me.CHAKUKAI_1ST_KY.DataPropertyName = "CHAKUKAI_1ST"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_1ST_KY.DefaultCellStyle = DataGridViewCellStyle11
        Me.CHAKUKAI_1ST_KY.HeaderText = "1着"
        Me.CHAKUKAI_1ST_KY.Name = "CHAKUKAI_1ST_KY"
        Me.CHAKUKAI_1ST_KY.ReadOnly = True
        Me.CHAKUKAI_1ST_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_1ST_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_1ST_KY.Width = 50
        '
        'CHAKUKAI_2ND_KY
        '
        Me.CHAKUKAI_2ND_KY.DataPropertyName = "CHAKUKAI_2ND"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_2ND_KY.DefaultCellStyle = DataGridViewCellStyle12
        Me.CHAKUKAI_2ND_KY.HeaderText = "2着"
        Me.CHAKUKAI_2ND_KY.Name = "CHAKUKAI_2ND_KY"
        Me.CHAKUKAI_2ND_KY.ReadOnly = True
        Me.CHAKUKAI_2ND_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_2ND_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_2ND_KY.Width = 50
        '
        'CHAKUKAI_3RD_KY
        '
        Me.CHAKUKAI_3RD_KY.DataPropertyName = "CHAKUKAI_3RD"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_3RD_KY.DefaultCellStyle = DataGridViewCellStyle13
        Me.CHAKUKAI_3RD_KY.HeaderText = "3着"
        Me.CHAKUKAI_3RD_KY.Name = "CHAKUKAI_3RD_KY"
        Me.CHAKUKAI_3RD_KY.ReadOnly = True
        Me.CHAKUKAI_3RD_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_3RD_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_3RD_KY.Width = 50
        '
        'CHAKUKAI_4TH_KY
        '
        Me.CHAKUKAI_4TH_KY.DataPropertyName = "CHAKUKAI_4TH"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_4TH_KY.DefaultCellStyle = DataGridViewCellStyle14
        Me.CHAKUKAI_4TH_KY.HeaderText = "4着"
        Me.CHAKUKAI_4TH_KY.Name = "CHAKUKAI_4TH_KY"
        Me.CHAKUKAI_4TH_KY.ReadOnly = True
        Me.CHAKUKAI_4TH_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_4TH_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_4TH_KY.Width = 50
        '
        'CHAKUKAI_5TH_KY
        '
        Me.CHAKUKAI_5TH_KY.DataPropertyName = "CHAKUKAI_5TH"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle17.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_5TH_KY.DefaultCellStyle = DataGridViewCellStyle17
        Me.CHAKUKAI_5TH_KY.HeaderText = "5着"
        Me.CHAKUKAI_5TH_KY.Name = "CHAKUKAI_5TH_KY"
        Me.CHAKUKAI_5TH_KY.ReadOnly = True
        Me.CHAKUKAI_5TH_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_5TH_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_5TH_KY.Width = 50
        '
        'CHAKUKAI_ETC_KY
        '
        Me.CHAKUKAI_ETC_KY.DataPropertyName = "CHAKUKAI_ETC"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_ETC_KY.DefaultCellStyle = DataGridViewCellStyle15
        Me.CHAKUKAI_ETC_KY.HeaderText = "着外"
        Me.CHAKUKAI_ETC_KY.Name = "CHAKUKAI_ETC_KY"
        Me.CHAKUKAI_ETC_KY.ReadOnly = True
        Me.CHAKUKAI_ETC_KY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_ETC_KY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_ETC_KY.Width = 50
        '
        'dgvSyoritsu
        '
        Me.dgvSyoritsu.AllowUserToAddRows = False
        Me.dgvSyoritsu.AllowUserToDeleteRows = False
        Me.dgvSyoritsu.AllowUserToResizeColumns = False
        Me.dgvSyoritsu.AllowUserToResizeRows = False
        Me.dgvSyoritsu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSyoritsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvSyoritsu.ColumnHeadersHeight = 19
        Me.dgvSyoritsu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSyoritsu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SHORITSU_TAN, Me.SHORITSU_REN, Me.SHORITSU_FUKU})
        Me.dgvSyoritsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvSyoritsu.GridColor = System.Drawing.SystemColors.Control
        Me.dgvSyoritsu.Location = New System.Drawing.Point(458, 5)
        Me.dgvSyoritsu.MultiSelect = False
        Me.dgvSyoritsu.Name = "dgvSyoritsu"
        Me.dgvSyoritsu.ReadOnly = True
        Me.dgvSyoritsu.RowHeadersVisible = False
        Me.dgvSyoritsu.RowTemplate.Height = 20
        Me.dgvSyoritsu.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSyoritsu.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSyoritsu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSyoritsu.Size = New System.Drawing.Size(213, 61)
        Me.dgvSyoritsu.TabIndex = 2
        '
        'SHORITSU_TAN
        '
        Me.SHORITSU_TAN.DataPropertyName = "SHORITSU_TAN"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_TAN.DefaultCellStyle = DataGridViewCellStyle18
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_REN.DefaultCellStyle = DataGridViewCellStyle19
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
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_FUKU.DefaultCellStyle = DataGridViewCellStyle20
        Me.SHORITSU_FUKU.HeaderText = "複勝率(%)"
        Me.SHORITSU_FUKU.Name = "SHORITSU_FUKU"
        Me.SHORITSU_FUKU.ReadOnly = True
        Me.SHORITSU_FUKU.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_FUKU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_FUKU.Width = 70
        '
        'dgvChakukai
        '
        Me.dgvChakukai.AllowUserToAddRows = False
        Me.dgvChakukai.AllowUserToDeleteRows = False
        Me.dgvChakukai.AllowUserToResizeColumns = False
        Me.dgvChakukai.AllowUserToResizeRows = False
        Me.dgvChakukai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChakukai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvChakukai.ColumnHeadersHeight = 19
        Me.dgvChakukai.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvChakukai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHAKUKAI_TITLE, Me.CHAKUKAI_1ST, Me.CHAKUKAI_2ND, Me.CHAKUKAI_3RD, Me.CHAKUKAI_4TH, Me.CHAKUKAI_5TH, Me.CHAKUKAI_ETC})
        Me.dgvChakukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvChakukai.GridColor = System.Drawing.SystemColors.Control
        Me.dgvChakukai.Location = New System.Drawing.Point(10, 5)
        Me.dgvChakukai.MultiSelect = False
        Me.dgvChakukai.Name = "dgvChakukai"
        Me.dgvChakukai.ReadOnly = True
        Me.dgvChakukai.RowHeadersVisible = False
        Me.dgvChakukai.RowTemplate.Height = 20
        Me.dgvChakukai.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvChakukai.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvChakukai.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvChakukai.Size = New System.Drawing.Size(443, 61)
        Me.dgvChakukai.TabIndex = 1
        '
        'CHAKUKAI_TITLE
        '
        Me.CHAKUKAI_TITLE.DataPropertyName = "CHAKUKAI_TITLE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.CHAKUKAI_TITLE.DefaultCellStyle = DataGridViewCellStyle7
        Me.CHAKUKAI_TITLE.HeaderText = "着回数"
        Me.CHAKUKAI_TITLE.Name = "CHAKUKAI_TITLE"
        Me.CHAKUKAI_TITLE.ReadOnly = True
        Me.CHAKUKAI_TITLE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_TITLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_TITLE.Width = 140
        '
        'CHAKUKAI_1ST
        '
        Me.CHAKUKAI_1ST.DataPropertyName = "CHAKUKAI_1ST"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_1ST.DefaultCellStyle = DataGridViewCellStyle22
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
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_2ND.DefaultCellStyle = DataGridViewCellStyle23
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
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_3RD.DefaultCellStyle = DataGridViewCellStyle24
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
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_4TH.DefaultCellStyle = DataGridViewCellStyle25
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
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_5TH.DefaultCellStyle = DataGridViewCellStyle28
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
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_ETC.DefaultCellStyle = DataGridViewCellStyle30
        Me.CHAKUKAI_ETC.HeaderText = "着外"
        Me.CHAKUKAI_ETC.Name = "CHAKUKAI_ETC"
        Me.CHAKUKAI_ETC.ReadOnly = True
        Me.CHAKUKAI_ETC.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHAKUKAI_ETC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHAKUKAI_ETC.Width = 50
        '
        'frmDBS0014
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 360)
        Me.Controls.Add(Me.dgvKyakushitsu)
        Me.Controls.Add(Me.dgvKyoriSyoritsu)
        Me.Controls.Add(Me.dgvKyoriChakukai)
        Me.Controls.Add(Me.dgvSyoritsu)
        Me.Controls.Add(Me.dgvChakukai)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0014"
        Me.Text = "成績３"
        CType(Me.dgvKyakushitsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvKyoriSyoritsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvKyoriChakukai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSyoritsu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvChakukai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvSyoritsu As AMSControl.AMSGridView
    Friend WithEvents dgvChakukai As AMSControl.AMSGridView
    Friend WithEvents dgvKyoriSyoritsu As AMSControl.AMSGridView
    Friend WithEvents dgvKyoriChakukai As AMSControl.AMSGridView
    Friend WithEvents dgvKyakushitsu As AMSControl.AMSGridView
    Friend WithEvents KYAKUSHITSU_TITLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KYAKUSHITSU_NIGE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KYAKUSHITSU_SENKO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KYAKUSHITSU_SASHI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KYAKUSHITSU_OIKOMI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_TITLE_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_1ST_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_2ND_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_3RD_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_4TH_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_5TH_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_ETC_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_TITLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_1ST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_2ND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_3RD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_4TH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_5TH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_ETC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_TAN_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_REN_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_FUKU_KY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_TAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_REN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_FUKU As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
