<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTTB0010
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridView_Default_DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridView_Default_DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmsPanel1 = New AMSControl.AMSPanel(Me.components)
        Me.dgvList = New AMSControl.AMSGridView(Me.components)
        Me.NICHIJI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRADE_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRADE_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRADE_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KEIBAJO_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KAISU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NISSU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.R = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KYORI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BABA_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOKEN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KEIBAJO_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DATA_KBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdSentaku = New AMSControl.AMSButton(Me.components)
        Me.AmsLabel5 = New AMSControl.AMSLabel(Me.components)
        Me.cmbSort = New AMSControl.AMSComboBox(Me.components)
        Me.AmsPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'AmsPanel1
        '
        Me.AmsPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsPanel1.Controls.Add(Me.dgvList)
        Me.AmsPanel1.Controls.Add(Me.cmdSentaku)
        Me.AmsPanel1.Controls.Add(Me.AmsLabel5)
        Me.AmsPanel1.Controls.Add(Me.cmbSort)
        Me.AmsPanel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsPanel1.Location = New System.Drawing.Point(12, 12)
        Me.AmsPanel1.Name = "AmsPanel1"
        Me.AmsPanel1.Size = New System.Drawing.Size(984, 555)
        Me.AmsPanel1.TabIndex = 12
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NICHIJI, Me.GRADE_CD, Me.GRADE_MEI, Me.GRADE_SORT, Me.KEIBAJO_MEI, Me.KAISU, Me.NISSU, Me.R, Me.RACE_MEI, Me.KYORI, Me.BABA_MEI, Me.JOKEN, Me.KEIBAJO_CD, Me.DATA_KBN})
        Me.dgvList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvList.GridColor = System.Drawing.Color.Gray
        Me.dgvList.Location = New System.Drawing.Point(7, 41)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(968, 473)
        Me.dgvList.TabIndex = 2
        '
        'NICHIJI
        '
        Me.NICHIJI.DataPropertyName = "NICHIJI"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NICHIJI.DefaultCellStyle = DataGridViewCellStyle36
        Me.NICHIJI.HeaderText = "開催日"
        Me.NICHIJI.Name = "NICHIJI"
        Me.NICHIJI.ReadOnly = True
        Me.NICHIJI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NICHIJI.Width = 80
        '
        'GRADE_CD
        '
        Me.GRADE_CD.DataPropertyName = "GRADE_CD"
        Me.GRADE_CD.HeaderText = "種別CD"
        Me.GRADE_CD.Name = "GRADE_CD"
        Me.GRADE_CD.ReadOnly = True
        Me.GRADE_CD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GRADE_CD.Visible = False
        '
        'GRADE_MEI
        '
        Me.GRADE_MEI.DataPropertyName = "GRADE_MEI"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRADE_MEI.DefaultCellStyle = DataGridViewCellStyle37
        Me.GRADE_MEI.HeaderText = "種別"
        Me.GRADE_MEI.Name = "GRADE_MEI"
        Me.GRADE_MEI.ReadOnly = True
        Me.GRADE_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GRADE_MEI.Width = 50
        '
        'GRADE_SORT
        '
        Me.GRADE_SORT.DataPropertyName = "GRADE_SORT"
        Me.GRADE_SORT.HeaderText = "種別ソート順"
        Me.GRADE_SORT.Name = "GRADE_SORT"
        Me.GRADE_SORT.ReadOnly = True
        Me.GRADE_SORT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GRADE_SORT.Visible = False
        '
        'KEIBAJO_MEI
        '
        Me.KEIBAJO_MEI.DataPropertyName = "KEIBAJO_MEI"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KEIBAJO_MEI.DefaultCellStyle = DataGridViewCellStyle38
        Me.KEIBAJO_MEI.HeaderText = "競馬場"
        Me.KEIBAJO_MEI.Name = "KEIBAJO_MEI"
        Me.KEIBAJO_MEI.ReadOnly = True
        Me.KEIBAJO_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KEIBAJO_MEI.Width = 55
        '
        'KAISU
        '
        Me.KAISU.DataPropertyName = "KAISU"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KAISU.DefaultCellStyle = DataGridViewCellStyle5
        Me.KAISU.HeaderText = "回数"
        Me.KAISU.Name = "KAISU"
        Me.KAISU.ReadOnly = True
        Me.KAISU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KAISU.Width = 40
        '
        'NISSU
        '
        Me.NISSU.DataPropertyName = "NISSU"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NISSU.DefaultCellStyle = DataGridViewCellStyle6
        Me.NISSU.HeaderText = "日数"
        Me.NISSU.Name = "NISSU"
        Me.NISSU.ReadOnly = True
        Me.NISSU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NISSU.Width = 40
        '
        'R
        '
        Me.R.DataPropertyName = "R"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R.DefaultCellStyle = DataGridViewCellStyle7
        Me.R.HeaderText = "R"
        Me.R.Name = "R"
        Me.R.ReadOnly = True
        Me.R.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.R.Width = 30
        '
        'RACE_MEI
        '
        Me.RACE_MEI.DataPropertyName = "RACE_MEI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.RACE_MEI.DefaultCellStyle = DataGridViewCellStyle8
        Me.RACE_MEI.HeaderText = "レース名"
        Me.RACE_MEI.Name = "RACE_MEI"
        Me.RACE_MEI.ReadOnly = True
        Me.RACE_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_MEI.Width = 232
        '
        'KYORI
        '
        Me.KYORI.DataPropertyName = "KYORI"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KYORI.DefaultCellStyle = DataGridViewCellStyle9
        Me.KYORI.HeaderText = "距離"
        Me.KYORI.Name = "KYORI"
        Me.KYORI.ReadOnly = True
        Me.KYORI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KYORI.Width = 60
        '
        'BABA_MEI
        '
        Me.BABA_MEI.DataPropertyName = "BABA_MEI"
        DataGridView_Default_DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BABA_MEI.DefaultCellStyle = DataGridView_Default_DataGridViewCellStyle2
        Me.BABA_MEI.HeaderText = "馬場"
        Me.BABA_MEI.Name = "BABA_MEI"
        Me.BABA_MEI.ReadOnly = True
        Me.BABA_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BABA_MEI.Width = 60
        '
        'JOKEN
        '
        Me.JOKEN.DataPropertyName = "JOKEN"
        DataGridView_Default_DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.JOKEN.DefaultCellStyle = DataGridView_Default_DataGridViewCellStyle3
        Me.JOKEN.HeaderText = "条件"
        Me.JOKEN.Name = "JOKEN"
        Me.JOKEN.ReadOnly = True
        Me.JOKEN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.JOKEN.Width = 300
        '
        'KEIBAJO_CD
        '
        Me.KEIBAJO_CD.DataPropertyName = "KEIBAJO_CD"
        Me.KEIBAJO_CD.HeaderText = "競馬場CD"
        Me.KEIBAJO_CD.Name = "KEIBAJO_CD"
        Me.KEIBAJO_CD.ReadOnly = True
        Me.KEIBAJO_CD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KEIBAJO_CD.Visible = False
        '
        'DATA_KBN
        '
        Me.DATA_KBN.DataPropertyName = "DATA_KBN"
        Me.DATA_KBN.HeaderText = "データ区分"
        Me.DATA_KBN.Name = "DATA_KBN"
        Me.DATA_KBN.ReadOnly = True
        Me.DATA_KBN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cmdSentaku
        '
        Me.cmdSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdSentaku.Location = New System.Drawing.Point(5, 522)
        Me.cmdSentaku.Name = "cmdSentaku"
        Me.cmdSentaku.Size = New System.Drawing.Size(75, 23)
        Me.cmdSentaku.TabIndex = 3
        Me.cmdSentaku.TabStop = False
        Me.cmdSentaku.Text = "選択"
        Me.cmdSentaku.UseVisualStyleBackColor = True
        '
        'AmsLabel5
        '
        Me.AmsLabel5.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel5.Location = New System.Drawing.Point(7, 11)
        Me.AmsLabel5.Name = "AmsLabel5"
        Me.AmsLabel5.Size = New System.Drawing.Size(100, 20)
        Me.AmsLabel5.TabIndex = 0
        Me.AmsLabel5.Text = "並び順"
        Me.AmsLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSort
        '
        Me.cmbSort.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSort.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSort.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbSort.Location = New System.Drawing.Point(107, 11)
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.Size = New System.Drawing.Size(155, 20)
        Me.cmbSort.TabIndex = 1
        '
        'frmTTB0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.AmsPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmTTB0010"
        Me.Text = "特別登録馬検索"
        Me.AmsPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As AMSControl.AMSGridView
    Friend WithEvents AmsPanel1 As AMSControl.AMSPanel
    Friend WithEvents cmdSentaku As AMSControl.AMSButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmsLabel5 As AMSControl.AMSLabel
    Friend WithEvents cmbSort As AMSControl.AMSComboBox
    Friend WithEvents NICHIJI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GRADE_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GRADE_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GRADE_SORT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KEIBAJO_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KAISU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NISSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents R As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KYORI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BABA_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOKEN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KEIBAJO_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DATA_KBN As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
