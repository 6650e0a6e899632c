<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJumpList
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdClose = New AMSControl.AMSButton(Me.components)
        Me.dgvJumplist = New AMSControl.AMSGridView(Me.components)
        Me.SYUBETSUCODE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SYUBETSU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DISP_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DISP_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_YEAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_DAY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_JYOCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_KAIJI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_NICHIJI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_NUMBER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RACE_DATAKBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdSentaku = New AMSControl.AMSButton(Me.components)
        CType(Me.dgvJumplist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdClose.Location = New System.Drawing.Point(301, 137)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 14
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'dgvJumplist
        '
        Me.dgvJumplist.AllowUserToAddRows = False
        Me.dgvJumplist.AllowUserToDeleteRows = False
        Me.dgvJumplist.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvJumplist.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvJumplist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvJumplist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SYUBETSUCODE, Me.SYUBETSU, Me.DISP_NM, Me.DISP_CD, Me.RACE_YEAR, Me.RACE_DAY, Me.RACE_JYOCD, Me.RACE_KAIJI, Me.RACE_NICHIJI, Me.RACE_NUMBER, Me.RACE_DATAKBN})
        Me.dgvJumplist.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvJumplist.GridColor = System.Drawing.Color.Gray
        Me.dgvJumplist.Location = New System.Drawing.Point(2, 1)
        Me.dgvJumplist.MultiSelect = False
        Me.dgvJumplist.Name = "dgvJumplist"
        Me.dgvJumplist.ReadOnly = True
        Me.dgvJumplist.RowHeadersVisible = False
        Me.dgvJumplist.RowTemplate.Height = 21
        Me.dgvJumplist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJumplist.Size = New System.Drawing.Size(374, 127)
        Me.dgvJumplist.TabIndex = 18
        '
        'SYUBETSUCODE
        '
        Me.SYUBETSUCODE.DataPropertyName = "SYUBETSUCODE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SYUBETSUCODE.DefaultCellStyle = DataGridViewCellStyle2
        Me.SYUBETSUCODE.HeaderText = "種別コード"
        Me.SYUBETSUCODE.Name = "SYUBETSUCODE"
        Me.SYUBETSUCODE.ReadOnly = True
        Me.SYUBETSUCODE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SYUBETSUCODE.Visible = False
        '
        'SYUBETSU
        '
        Me.SYUBETSU.DataPropertyName = "SYUBETSU"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = Nothing
        Me.SYUBETSU.DefaultCellStyle = DataGridViewCellStyle3
        Me.SYUBETSU.HeaderText = "種別"
        Me.SYUBETSU.Name = "SYUBETSU"
        Me.SYUBETSU.ReadOnly = True
        Me.SYUBETSU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SYUBETSU.Width = 80
        '
        'DISP_NM
        '
        Me.DISP_NM.DataPropertyName = "NM"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DISP_NM.DefaultCellStyle = DataGridViewCellStyle4
        Me.DISP_NM.HeaderText = "名前"
        Me.DISP_NM.Name = "DISP_NM"
        Me.DISP_NM.ReadOnly = True
        Me.DISP_NM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DISP_NM.Width = 274
        '
        'DISP_CD
        '
        Me.DISP_CD.DataPropertyName = "CD"
        DataGridViewCellStyle5.Format = "N1"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DISP_CD.DefaultCellStyle = DataGridViewCellStyle5
        Me.DISP_CD.HeaderText = "非表示：コード"
        Me.DISP_CD.Name = "DISP_CD"
        Me.DISP_CD.ReadOnly = True
        Me.DISP_CD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DISP_CD.Visible = False
        Me.DISP_CD.Width = 80
        '
        'RACE_YEAR
        '
        Me.RACE_YEAR.DataPropertyName = "RACE_YEAR"
        Me.RACE_YEAR.HeaderText = "非表示：開催年"
        Me.RACE_YEAR.Name = "RACE_YEAR"
        Me.RACE_YEAR.ReadOnly = True
        Me.RACE_YEAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_YEAR.Visible = False
        '
        'RACE_DAY
        '
        Me.RACE_DAY.DataPropertyName = "RACE_DAY"
        Me.RACE_DAY.HeaderText = "非表示：開催月日"
        Me.RACE_DAY.Name = "RACE_DAY"
        Me.RACE_DAY.ReadOnly = True
        Me.RACE_DAY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_DAY.Visible = False
        '
        'RACE_JYOCD
        '
        Me.RACE_JYOCD.DataPropertyName = "RACE_JYOCD"
        Me.RACE_JYOCD.HeaderText = "非表示：競馬場コード"
        Me.RACE_JYOCD.Name = "RACE_JYOCD"
        Me.RACE_JYOCD.ReadOnly = True
        Me.RACE_JYOCD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_JYOCD.Visible = False
        '
        'RACE_KAIJI
        '
        Me.RACE_KAIJI.DataPropertyName = "RACE_KAIJI"
        Me.RACE_KAIJI.HeaderText = "非表示：開催回"
        Me.RACE_KAIJI.Name = "RACE_KAIJI"
        Me.RACE_KAIJI.ReadOnly = True
        Me.RACE_KAIJI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_KAIJI.Visible = False
        '
        'RACE_NICHIJI
        '
        Me.RACE_NICHIJI.DataPropertyName = "RACE_NICHIJI"
        Me.RACE_NICHIJI.HeaderText = "非表示：開催日目"
        Me.RACE_NICHIJI.Name = "RACE_NICHIJI"
        Me.RACE_NICHIJI.ReadOnly = True
        Me.RACE_NICHIJI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_NICHIJI.Visible = False
        '
        'RACE_NUMBER
        '
        Me.RACE_NUMBER.DataPropertyName = "RACE_NUMBER"
        Me.RACE_NUMBER.HeaderText = "非表示：レース番号"
        Me.RACE_NUMBER.Name = "RACE_NUMBER"
        Me.RACE_NUMBER.ReadOnly = True
        Me.RACE_NUMBER.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_NUMBER.Visible = False
        '
        'RACE_DATAKBN
        '
        Me.RACE_DATAKBN.DataPropertyName = "RACE_DATAKBN"
        Me.RACE_DATAKBN.HeaderText = "非表示：データ区分"
        Me.RACE_DATAKBN.Name = "RACE_DATAKBN"
        Me.RACE_DATAKBN.ReadOnly = True
        Me.RACE_DATAKBN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RACE_DATAKBN.Visible = False
        '
        'cmdSentaku
        '
        Me.cmdSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdSentaku.Location = New System.Drawing.Point(2, 137)
        Me.cmdSentaku.Name = "cmdSentaku"
        Me.cmdSentaku.Size = New System.Drawing.Size(75, 23)
        Me.cmdSentaku.TabIndex = 19
        Me.cmdSentaku.TabStop = False
        Me.cmdSentaku.Text = "選択"
        Me.cmdSentaku.UseVisualStyleBackColor = True
        '
        'frmJumpList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdSentaku)
        Me.Controls.Add(Me.dgvJumplist)
        Me.Controls.Add(Me.cmdClose)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmJumpList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "飛び先選択"
        CType(Me.dgvJumplist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdClose As AMSControl.AMSButton
    Friend WithEvents dgvJumplist As AMSControl.AMSGridView
    Friend WithEvents NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdSentaku As AMSControl.AMSButton
    Friend WithEvents SYUBETSUCODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SYUBETSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DISP_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DISP_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_YEAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_DAY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_JYOCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_KAIJI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_NICHIJI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_NUMBER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RACE_DATAKBN As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
