<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0012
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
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
        CType(Me.dgvChakukai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSyoritsu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvChakukai
        '
        Me.dgvChakukai.AllowUserToAddRows = False
        Me.dgvChakukai.AllowUserToDeleteRows = False
        Me.dgvChakukai.AllowUserToResizeColumns = False
        Me.dgvChakukai.AllowUserToResizeRows = False
        Me.dgvChakukai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvChakukai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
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
        Me.dgvChakukai.Size = New System.Drawing.Size(443, 111)
        Me.dgvChakukai.TabIndex = 1
        '
        'CHAKUKAI_TITLE
        '
        Me.CHAKUKAI_TITLE.DataPropertyName = "CHAKUKAI_TITLE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHAKUKAI_TITLE.DefaultCellStyle = DataGridViewCellStyle5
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_1ST.DefaultCellStyle = DataGridViewCellStyle6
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_2ND.DefaultCellStyle = DataGridViewCellStyle7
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_3RD.DefaultCellStyle = DataGridViewCellStyle8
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_4TH.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_5TH.DefaultCellStyle = DataGridViewCellStyle10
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.CHAKUKAI_ETC.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSyoritsu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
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
        Me.dgvSyoritsu.Size = New System.Drawing.Size(213, 111)
        Me.dgvSyoritsu.TabIndex = 2
        '
        'SHORITSU_TAN
        '
        Me.SHORITSU_TAN.DataPropertyName = "SHORITSU_TAN"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_TAN.DefaultCellStyle = DataGridViewCellStyle2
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_REN.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.SHORITSU_FUKU.DefaultCellStyle = DataGridViewCellStyle4
        Me.SHORITSU_FUKU.HeaderText = "複勝率(%)"
        Me.SHORITSU_FUKU.Name = "SHORITSU_FUKU"
        Me.SHORITSU_FUKU.ReadOnly = True
        Me.SHORITSU_FUKU.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SHORITSU_FUKU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHORITSU_FUKU.Width = 70
        '
        'frmDBS0012
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 360)
        Me.Controls.Add(Me.dgvChakukai)
        Me.Controls.Add(Me.dgvSyoritsu)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0012"
        Me.Text = "成績２"
        CType(Me.dgvChakukai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSyoritsu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvSyoritsu As AMSControl.AMSGridView
    Friend WithEvents dgvChakukai As AMSControl.AMSGridView
    Friend WithEvents CHAKUKAI_TITLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_1ST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_2ND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_3RD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_4TH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_5TH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHAKUKAI_ETC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_TAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_REN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHORITSU_FUKU As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
