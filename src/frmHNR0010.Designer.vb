<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHNR0010
	Inherits frmUmaBase

	'Form overrides dispose to clean up the component list.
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

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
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
		Me.cmdClose = New AMSControl.AMSButton(Me.components)
		Me.lblName = New AMSControl.AMSLabel(Me.components)
		Me.dgvHanro = New AMSControl.AMSGridView(Me.components)
		Me.ChokyoDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ChokyoTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TresenKubun = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Kubun = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Haron4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Haron3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Haron2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Haron1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.UmaNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.UmaName = New System.Windows.Forms.DataGridViewTextBoxColumn()
		CType(Me.dgvHanro, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdClose
		'
		Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
		Me.cmdClose.Location = New System.Drawing.Point(527, 408)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(75, 23)
		Me.cmdClose.TabIndex = 8
		Me.cmdClose.TabStop = False
		Me.cmdClose.Text = "閉じる"
		Me.cmdClose.UseVisualStyleBackColor = True
		'
		'lblName
		'
		Me.lblName.BackColor = System.Drawing.SystemColors.Control
		Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lblName.Location = New System.Drawing.Point(8, 8)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(588, 21)
		Me.lblName.TabIndex = 9
		Me.lblName.Text = "競走馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮ(父)(市)(地)"
		'
		'dgvHanro
		'
		Me.dgvHanro.AllowUserToAddRows = False
		Me.dgvHanro.AllowUserToDeleteRows = False
		Me.dgvHanro.AllowUserToResizeRows = False
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
		DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.dgvHanro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.dgvHanro.ColumnHeadersHeight = 40
		Me.dgvHanro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.dgvHanro.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ChokyoDate, Me.ChokyoTime, Me.TresenKubun, Me.Kubun, Me.Haron4, Me.Haron3, Me.Haron2, Me.Haron1, Me.UmaNo, Me.UmaName})
		Me.dgvHanro.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
		Me.dgvHanro.GridColor = System.Drawing.SystemColors.Control
		Me.dgvHanro.Location = New System.Drawing.Point(4, 40)
		Me.dgvHanro.MultiSelect = False
		Me.dgvHanro.Name = "dgvHanro"
		Me.dgvHanro.ReadOnly = True
		Me.dgvHanro.RowHeadersVisible = False
		Me.dgvHanro.RowTemplate.Height = 20
		Me.dgvHanro.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dgvHanro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dgvHanro.Size = New System.Drawing.Size(596, 362)
		Me.dgvHanro.TabIndex = 10
		'
		'ChokyoDate
		'
		Me.ChokyoDate.DataPropertyName = "ChokyoDate"
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ChokyoDate.DefaultCellStyle = DataGridViewCellStyle2
		Me.ChokyoDate.HeaderText = "調教日"
		Me.ChokyoDate.Name = "ChokyoDate"
		Me.ChokyoDate.ReadOnly = True
		Me.ChokyoDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.ChokyoDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.ChokyoDate.Width = 70
		'
		'ChokyoTime
		'
		Me.ChokyoTime.DataPropertyName = "ChokyoTime"
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.ChokyoTime.DefaultCellStyle = DataGridViewCellStyle3
		Me.ChokyoTime.HeaderText = "調教時刻"
		Me.ChokyoTime.Name = "ChokyoTime"
		Me.ChokyoTime.ReadOnly = True
		Me.ChokyoTime.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.ChokyoTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.ChokyoTime.Width = 70
		'
		'TresenKubun
		'
		Me.TresenKubun.DataPropertyName = "TresenKubun"
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TresenKubun.DefaultCellStyle = DataGridViewCellStyle4
		Me.TresenKubun.HeaderText = "所属"
		Me.TresenKubun.Name = "TresenKubun"
		Me.TresenKubun.ReadOnly = True
		Me.TresenKubun.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.TresenKubun.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.TresenKubun.Width = 70
		'
		'Kubun
		'
		Me.Kubun.DataPropertyName = "Kubun"
		DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Kubun.DefaultCellStyle = DataGridViewCellStyle5
		Me.Kubun.HeaderText = "区分"
		Me.Kubun.Name = "Kubun"
		Me.Kubun.ReadOnly = True
		Me.Kubun.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.Kubun.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Kubun.Width = 70
		'
		'Haron4
		'
		Me.Haron4.DataPropertyName = "Haron4"
		DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Haron4.DefaultCellStyle = DataGridViewCellStyle6
		Me.Haron4.HeaderText = "4ハロン(800m/秒)"
		Me.Haron4.Name = "Haron4"
		Me.Haron4.ReadOnly = True
		Me.Haron4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.Haron4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Haron4.Width = 70
		'
		'Haron3
		'
		Me.Haron3.DataPropertyName = "Haron3"
		DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Haron3.DefaultCellStyle = DataGridViewCellStyle7
		Me.Haron3.HeaderText = "3ハロン(600m/秒)"
		Me.Haron3.Name = "Haron3"
		Me.Haron3.ReadOnly = True
		Me.Haron3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Haron3.Width = 70
		'
		'Haron2
		'
		Me.Haron2.DataPropertyName = "Haron2"
		DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Haron2.DefaultCellStyle = DataGridViewCellStyle8
		Me.Haron2.HeaderText = "2ハロン(400m/秒)"
		Me.Haron2.Name = "Haron2"
		Me.Haron2.ReadOnly = True
		Me.Haron2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Haron2.Width = 70
		'
		'Haron1
		'
		Me.Haron1.DataPropertyName = "Haron1"
		DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Haron1.DefaultCellStyle = DataGridViewCellStyle9
		Me.Haron1.HeaderText = "1ハロン(200m/秒)"
		Me.Haron1.Name = "Haron1"
		Me.Haron1.ReadOnly = True
		Me.Haron1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Haron1.Width = 70
		'
		'UmaNo
		'
		Me.UmaNo.DataPropertyName = "UmaNo"
		DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.UmaNo.DefaultCellStyle = DataGridViewCellStyle10
		Me.UmaNo.HeaderText = "血統番号(非表示)"
		Me.UmaNo.Name = "UmaNo"
		Me.UmaNo.ReadOnly = True
		Me.UmaNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.UmaNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.UmaNo.Visible = False
		Me.UmaNo.Width = 70
		'
		'UmaName
		'
		Me.UmaName.DataPropertyName = "UmaName"
		DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.UmaName.DefaultCellStyle = DataGridViewCellStyle11
		Me.UmaName.HeaderText = "馬名(非表示)"
		Me.UmaName.Name = "UmaName"
		Me.UmaName.ReadOnly = True
		Me.UmaName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.UmaName.Visible = False
		Me.UmaName.Width = 200
		'
		'frmHNR0010
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(604, 438)
		Me.ControlBox = False
		Me.Controls.Add(Me.dgvHanro)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.cmdClose)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmHNR0010"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "坂路調教情報"
		CType(Me.dgvHanro, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents cmdClose As AMSControl.AMSButton
    Friend WithEvents lblName As AMSControl.AMSLabel
    Friend WithEvents dgvHanro As AMSControl.AMSGridView
    Friend WithEvents ChokyoDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChokyoTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TresenKubun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kubun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haron4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haron3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haron2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haron1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UmaNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UmaName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
