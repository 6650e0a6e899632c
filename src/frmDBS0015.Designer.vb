Imports AMSControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0015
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvRace = New AMSControl.AMSGridView(Me.components)
        Me.RACE_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_JYO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_KAISU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_NISSU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_ROUND = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_DATAKUBUN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_YEAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_MONTHDAY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_JYOCODE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_KAIJI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_NICHIJI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_RACENUM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_GRADE_COLOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_GRADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_CHAKUJUN_COLOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_CHAKUJUN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvRace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvRace
        '
        Me.dgvRace.AllowUserToAddRows = False
        Me.dgvRace.AllowUserToDeleteRows = False
        Me.dgvRace.AllowUserToResizeColumns = False
        Me.dgvRace.AllowUserToResizeRows = False
        Me.dgvRace.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRace.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvRace.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvRace.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RACE_DATE, Me.RACE_JYO, Me.RACE_KAISU, Me.RACE_NISSU, Me.RACE_ROUND, Me.RACE_DATAKUBUN, Me.RACE_YEAR, Me.RACE_MONTHDAY, Me.RACE_JYOCODE, Me.RACE_KAIJI, Me.RACE_NICHIJI, Me.RACE_RACENUM, Me.RACE_GRADE_COLOR, Me.RACE_GRADE, Me.RACE_CHAKUJUN_COLOR, Me.RACE_CHAKUJUN, Me.RACE_NAME})
        Me.dgvRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvRace.GridColor = System.Drawing.SystemColors.Control
        Me.dgvRace.Location = New System.Drawing.Point(10, 5)
        Me.dgvRace.MultiSelect = False
        Me.dgvRace.Name = "dgvRace"
        Me.dgvRace.ReadOnly = True
        Me.dgvRace.RowHeadersVisible = False
        Me.dgvRace.RowTemplate.Height = 20
        Me.dgvRace.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRace.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvRace.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRace.Size = New System.Drawing.Size(830, 80)
        Me.dgvRace.TabIndex = 0
        '
        'RACE_DATE
        '
        Me.RACE_DATE.DataPropertyName = "RACE_DATE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_DATE.DefaultCellStyle = DataGridViewCellStyle10
        Me.RACE_DATE.HeaderText = "開催日"
        Me.RACE_DATE.Name = "RACE_DATE"
        Me.RACE_DATE.ReadOnly = True
        Me.RACE_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_DATE.Width = 70
        '
        'RACE_JYO
        '
        Me.RACE_JYO.DataPropertyName = "RACE_JYO"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_JYO.DefaultCellStyle = DataGridViewCellStyle1
        Me.RACE_JYO.HeaderText = "競馬場"
        Me.RACE_JYO.Name = "RACE_JYO"
        Me.RACE_JYO.ReadOnly = True
        Me.RACE_JYO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_JYO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_JYO.Width = 60
        '
        'RACE_KAISU
        '
        Me.RACE_KAISU.DataPropertyName = "RACE_KAISU"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_KAISU.DefaultCellStyle = DataGridViewCellStyle2
        Me.RACE_KAISU.HeaderText = "回数"
        Me.RACE_KAISU.Name = "RACE_KAISU"
        Me.RACE_KAISU.ReadOnly = True
        Me.RACE_KAISU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_KAISU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_KAISU.Width = 35
        '
        'RACE_NISSU
        '
        Me.RACE_NISSU.DataPropertyName = "RACE_NISSU"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_NISSU.DefaultCellStyle = DataGridViewCellStyle3
        Me.RACE_NISSU.HeaderText = "日数"
        Me.RACE_NISSU.Name = "RACE_NISSU"
        Me.RACE_NISSU.ReadOnly = True
        Me.RACE_NISSU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_NISSU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_NISSU.Width = 35
        '
        'RACE_ROUND
        '
        Me.RACE_ROUND.DataPropertyName = "RACE_ROUND"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_ROUND.DefaultCellStyle = DataGridViewCellStyle4
        Me.RACE_ROUND.HeaderText = "R"
        Me.RACE_ROUND.Name = "RACE_ROUND"
        Me.RACE_ROUND.ReadOnly = True
        Me.RACE_ROUND.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_ROUND.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_ROUND.Width = 35
        '
        'RACE_DATAKUBUN
        '
        Me.RACE_DATAKUBUN.DataPropertyName = "RACE_DATAKUBUN"
        Me.RACE_DATAKUBUN.HeaderText = "データ区分：非表示"
        Me.RACE_DATAKUBUN.Name = "RACE_DATAKUBUN"
        Me.RACE_DATAKUBUN.ReadOnly = True
        Me.RACE_DATAKUBUN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_DATAKUBUN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_DATAKUBUN.Visible = False
        Me.RACE_DATAKUBUN.Width = 50
        '
        'RACE_YEAR
        '
        Me.RACE_YEAR.DataPropertyName = "RACE_YEAR"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_YEAR.DefaultCellStyle = DataGridViewCellStyle5
        Me.RACE_YEAR.HeaderText = "開催年：非表示"
        Me.RACE_YEAR.Name = "RACE_YEAR"
        Me.RACE_YEAR.ReadOnly = True
        Me.RACE_YEAR.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_YEAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_YEAR.Visible = False
        Me.RACE_YEAR.Width = 50
        '
        'RACE_MONTHDAY
        '
        Me.RACE_MONTHDAY.DataPropertyName = "RACE_MONTHDAY"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_MONTHDAY.DefaultCellStyle = DataGridViewCellStyle6
        Me.RACE_MONTHDAY.HeaderText = "開催月日：非表示"
        Me.RACE_MONTHDAY.Name = "RACE_MONTHDAY"
        Me.RACE_MONTHDAY.ReadOnly = True
        Me.RACE_MONTHDAY.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_MONTHDAY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_MONTHDAY.Visible = False
        Me.RACE_MONTHDAY.Width = 50
        '
        'RACE_JYOCODE
        '
        Me.RACE_JYOCODE.DataPropertyName = "RACE_JYOCODE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_JYOCODE.DefaultCellStyle = DataGridViewCellStyle11
        Me.RACE_JYOCODE.HeaderText = "競馬場コード：非表示"
        Me.RACE_JYOCODE.Name = "RACE_JYOCODE"
        Me.RACE_JYOCODE.ReadOnly = True
        Me.RACE_JYOCODE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_JYOCODE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_JYOCODE.Visible = False
        Me.RACE_JYOCODE.Width = 50
        '
        'RACE_KAIJI
        '
        Me.RACE_KAIJI.DataPropertyName = "RACE_KAIJI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_KAIJI.DefaultCellStyle = DataGridViewCellStyle8
        Me.RACE_KAIJI.HeaderText = "開催回：非表示"
        Me.RACE_KAIJI.Name = "RACE_KAIJI"
        Me.RACE_KAIJI.ReadOnly = True
        Me.RACE_KAIJI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_KAIJI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_KAIJI.Visible = False
        Me.RACE_KAIJI.Width = 50
        '
        'RACE_NICHIJI
        '
        Me.RACE_NICHIJI.DataPropertyName = "RACE_NICHIJI"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_NICHIJI.DefaultCellStyle = DataGridViewCellStyle12
        Me.RACE_NICHIJI.HeaderText = "開催日：非表示"
        Me.RACE_NICHIJI.Name = "RACE_NICHIJI"
        Me.RACE_NICHIJI.ReadOnly = True
        Me.RACE_NICHIJI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_NICHIJI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_NICHIJI.Visible = False
        Me.RACE_NICHIJI.Width = 50
        '
        'RACE_RACENUM
        '
        Me.RACE_RACENUM.DataPropertyName = "RACE_RACENUM"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_RACENUM.DefaultCellStyle = DataGridViewCellStyle13
        Me.RACE_RACENUM.HeaderText = "レース番号：非表示"
        Me.RACE_RACENUM.Name = "RACE_RACENUM"
        Me.RACE_RACENUM.ReadOnly = True
        Me.RACE_RACENUM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_RACENUM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_RACENUM.Visible = False
        Me.RACE_RACENUM.Width = 50
        '
        'RACE_GRADE_COLOR
        '
        Me.RACE_GRADE_COLOR.DataPropertyName = "RACE_GRADE_COLOR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_GRADE_COLOR.DefaultCellStyle = DataGridViewCellStyle9
        Me.RACE_GRADE_COLOR.HeaderText = "種別色：非表示"
        Me.RACE_GRADE_COLOR.Name = "RACE_GRADE_COLOR"
        Me.RACE_GRADE_COLOR.ReadOnly = True
        Me.RACE_GRADE_COLOR.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_GRADE_COLOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_GRADE_COLOR.Visible = False
        Me.RACE_GRADE_COLOR.Width = 50
        '
        'RACE_GRADE
        '
        Me.RACE_GRADE.DataPropertyName = "RACE_GRADE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_GRADE.DefaultCellStyle = DataGridViewCellStyle14
        Me.RACE_GRADE.HeaderText = "種別"
        Me.RACE_GRADE.Name = "RACE_GRADE"
        Me.RACE_GRADE.ReadOnly = True
        Me.RACE_GRADE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_GRADE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_GRADE.Width = 50
        '
        'RACE_CHAKUJUN_COLOR
        '
        Me.RACE_CHAKUJUN_COLOR.DataPropertyName = "RACE_CHAKUJUN_COLOR"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_CHAKUJUN_COLOR.DefaultCellStyle = DataGridViewCellStyle15
        Me.RACE_CHAKUJUN_COLOR.HeaderText = "着順色：非表示"
        Me.RACE_CHAKUJUN_COLOR.Name = "RACE_CHAKUJUN_COLOR"
        Me.RACE_CHAKUJUN_COLOR.ReadOnly = True
        Me.RACE_CHAKUJUN_COLOR.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RACE_CHAKUJUN_COLOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_CHAKUJUN_COLOR.Visible = False
        Me.RACE_CHAKUJUN_COLOR.Width = 50
        '
        'RACE_CHAKUJUN
        '
        Me.RACE_CHAKUJUN.DataPropertyName = "RACE_CHAKUJUN"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_CHAKUJUN.DefaultCellStyle = DataGridViewCellStyle16
        Me.RACE_CHAKUJUN.HeaderText = "着順"
        Me.RACE_CHAKUJUN.Name = "RACE_CHAKUJUN"
        Me.RACE_CHAKUJUN.ReadOnly = True
        Me.RACE_CHAKUJUN.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_CHAKUJUN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_CHAKUJUN.Width = 40
        '
        'RACE_NAME
        '
        Me.RACE_NAME.DataPropertyName = "RACE_NAME"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RACE_NAME.DefaultCellStyle = DataGridViewCellStyle17
        Me.RACE_NAME.HeaderText = "レース名"
        Me.RACE_NAME.Name = "RACE_NAME"
        Me.RACE_NAME.ReadOnly = True
        Me.RACE_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RACE_NAME.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_NAME.Width = 485
        '
        'frmDBS0015
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 360)
        Me.Controls.Add(Me.dgvRace)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0015"
        Me.Text = "レース表"
        CType(Me.dgvRace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvRace As AMSControl.AMSGridView
    Friend WithEvents RACE_DATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_JYO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_KAISU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_NISSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_ROUND As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_DATAKUBUN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_YEAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_MONTHDAY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_JYOCODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_KAIJI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_NICHIJI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_RACENUM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_GRADE_COLOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_GRADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_CHAKUJUN_COLOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_CHAKUJUN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_NAME As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
