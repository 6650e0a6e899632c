<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0010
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.pnlList = New AMSControl.AMSPanel(Me.components)
        Me.cmdSentaku = New AMSControl.AMSButton(Me.components)
        Me.dgvList = New AMSControl.AMSGridView(Me.components)
        Me.CATEGORY_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CATEGORY_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MASTER_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MASTER_NM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MASTER_NM2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MASTER_NM_KANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SORT_KEY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdHyoji = New AMSControl.AMSButton(Me.components)
        Me.lblTitleCategory = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleKeyword = New AMSControl.AMSLabel(Me.components)
        Me.txtSearch = New AMSControl.AMSTextBox(Me.components)
        Me.pnlCategory = New AMSControl.AMSPanel(Me.components)
        Me.cmdAllCancel = New AMSControl.AMSButton(Me.components)
        Me.cmdAllcheck = New AMSControl.AMSButton(Me.components)
        Me.chkKeito = New AMSControl.AMSCheckBox(Me.components)
        Me.chkHanShokuba = New AMSControl.AMSCheckBox(Me.components)
        Me.chkSeisansha = New AMSControl.AMSCheckBox(Me.components)
        Me.chkBanushui = New AMSControl.AMSCheckBox(Me.components)
        Me.chkchoukyoushi = New AMSControl.AMSCheckBox(Me.components)
        Me.chkKishu = New AMSControl.AMSCheckBox(Me.components)
        Me.chkKyousouba = New AMSControl.AMSCheckBox(Me.components)
        Me.pnlList.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCategory.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'pnlList
        '
        Me.pnlList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlList.Controls.Add(Me.cmdSentaku)
        Me.pnlList.Controls.Add(Me.dgvList)
        Me.pnlList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlList.Location = New System.Drawing.Point(12, 95)
        Me.pnlList.Name = "pnlList"
        Me.pnlList.Size = New System.Drawing.Size(984, 472)
        Me.pnlList.TabIndex = 5
        '
        'cmdSentaku
        '
        Me.cmdSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdSentaku.Location = New System.Drawing.Point(5, 439)
        Me.cmdSentaku.Name = "cmdSentaku"
        Me.cmdSentaku.Size = New System.Drawing.Size(75, 23)
        Me.cmdSentaku.TabIndex = 1
        Me.cmdSentaku.TabStop = False
        Me.cmdSentaku.Text = "選択"
        Me.cmdSentaku.UseVisualStyleBackColor = True
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CATEGORY_CD, Me.CATEGORY_NM, Me.MASTER_CD, Me.MASTER_NM, Me.MASTER_NM2, Me.MASTER_NM_KANA, Me.SORT_KEY})
        Me.dgvList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvList.GridColor = System.Drawing.Color.Gray
        Me.dgvList.Location = New System.Drawing.Point(7, 8)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(968, 424)
        Me.dgvList.TabIndex = 0
        '
        'CATEGORY_CD
        '
        Me.CATEGORY_CD.DataPropertyName = "CATEGORY_CD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CATEGORY_CD.DefaultCellStyle = DataGridViewCellStyle7
        Me.CATEGORY_CD.HeaderText = "カテゴリコード"
        Me.CATEGORY_CD.Name = "CATEGORY_CD"
        Me.CATEGORY_CD.ReadOnly = True
        Me.CATEGORY_CD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CATEGORY_CD.Visible = False
        '
        'CATEGORY_NM
        '
        Me.CATEGORY_NM.DataPropertyName = "CATEGORY_NM"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CATEGORY_NM.DefaultCellStyle = DataGridViewCellStyle8
        Me.CATEGORY_NM.HeaderText = "種別"
        Me.CATEGORY_NM.Name = "CATEGORY_NM"
        Me.CATEGORY_NM.ReadOnly = True
        Me.CATEGORY_NM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CATEGORY_NM.Width = 78
        '
        'MASTER_CD
        '
        Me.MASTER_CD.DataPropertyName = "MASTER_CD"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MASTER_CD.DefaultCellStyle = DataGridViewCellStyle9
        Me.MASTER_CD.HeaderText = "マスタコード"
        Me.MASTER_CD.Name = "MASTER_CD"
        Me.MASTER_CD.ReadOnly = True
        Me.MASTER_CD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MASTER_CD.Visible = False
        '
        'MASTER_NM
        '
        Me.MASTER_NM.DataPropertyName = "MASTER_NM"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MASTER_NM.DefaultCellStyle = DataGridViewCellStyle10
        Me.MASTER_NM.HeaderText = "名前"
        Me.MASTER_NM.Name = "MASTER_NM"
        Me.MASTER_NM.ReadOnly = True
        Me.MASTER_NM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MASTER_NM.Width = 435
        '
        'MASTER_NM2
        '
        Me.MASTER_NM2.DataPropertyName = "MASTER_NM2"
        Me.MASTER_NM2.HeaderText = "名称（非表示)"
        Me.MASTER_NM2.Name = "MASTER_NM2"
        Me.MASTER_NM2.ReadOnly = True
        Me.MASTER_NM2.Visible = False
        '
        'MASTER_NM_KANA
        '
        Me.MASTER_NM_KANA.DataPropertyName = "MASTER_NM_KANA"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.MASTER_NM_KANA.DefaultCellStyle = DataGridViewCellStyle11
        Me.MASTER_NM_KANA.HeaderText = "名前(半角カナ)"
        Me.MASTER_NM_KANA.Name = "MASTER_NM_KANA"
        Me.MASTER_NM_KANA.ReadOnly = True
        Me.MASTER_NM_KANA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MASTER_NM_KANA.Width = 435
        '
        'SORT_KEY
        '
        Me.SORT_KEY.DataPropertyName = "SORT_KEY"
        Me.SORT_KEY.HeaderText = "ソートキー"
        Me.SORT_KEY.Name = "SORT_KEY"
        Me.SORT_KEY.ReadOnly = True
        Me.SORT_KEY.Visible = False
        '
        'cmdHyoji
        '
        Me.cmdHyoji.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdHyoji.Location = New System.Drawing.Point(887, 65)
        Me.cmdHyoji.Name = "cmdHyoji"
        Me.cmdHyoji.Size = New System.Drawing.Size(75, 23)
        Me.cmdHyoji.TabIndex = 4
        Me.cmdHyoji.TabStop = False
        Me.cmdHyoji.Text = "表示"
        Me.cmdHyoji.UseVisualStyleBackColor = True
        '
        'lblTitleCategory
        '
        Me.lblTitleCategory.BackColor = System.Drawing.Color.Silver
        Me.lblTitleCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleCategory.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTitleCategory.Location = New System.Drawing.Point(18, 4)
        Me.lblTitleCategory.Name = "lblTitleCategory"
        Me.lblTitleCategory.Size = New System.Drawing.Size(100, 19)
        Me.lblTitleCategory.TabIndex = 1
        Me.lblTitleCategory.Text = "検索種別"
        Me.lblTitleCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleKeyword
        '
        Me.lblTitleKeyword.BackColor = System.Drawing.Color.Silver
        Me.lblTitleKeyword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleKeyword.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTitleKeyword.Location = New System.Drawing.Point(18, 65)
        Me.lblTitleKeyword.Name = "lblTitleKeyword"
        Me.lblTitleKeyword.Size = New System.Drawing.Size(100, 19)
        Me.lblTitleKeyword.TabIndex = 2
        Me.lblTitleKeyword.Text = "名前検索"
        Me.lblTitleKeyword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.txtSearch.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSearch.Location = New System.Drawing.Point(118, 65)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(715, 19)
        Me.txtSearch.TabIndex = 3
        '
        'pnlCategory
        '
        Me.pnlCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCategory.Controls.Add(Me.cmdAllCancel)
        Me.pnlCategory.Controls.Add(Me.cmdAllcheck)
        Me.pnlCategory.Controls.Add(Me.chkKeito)
        Me.pnlCategory.Controls.Add(Me.chkHanShokuba)
        Me.pnlCategory.Controls.Add(Me.chkSeisansha)
        Me.pnlCategory.Controls.Add(Me.chkBanushui)
        Me.pnlCategory.Controls.Add(Me.chkchoukyoushi)
        Me.pnlCategory.Controls.Add(Me.chkKishu)
        Me.pnlCategory.Controls.Add(Me.chkKyousouba)
        Me.pnlCategory.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlCategory.Location = New System.Drawing.Point(18, 22)
        Me.pnlCategory.Name = "pnlCategory"
        Me.pnlCategory.Size = New System.Drawing.Size(815, 37)
        Me.pnlCategory.TabIndex = 0
        '
        'cmdAllCancel
        '
        Me.cmdAllCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdAllCancel.Location = New System.Drawing.Point(732, 7)
        Me.cmdAllCancel.Name = "cmdAllCancel"
        Me.cmdAllCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdAllCancel.TabIndex = 8
        Me.cmdAllCancel.TabStop = False
        Me.cmdAllCancel.Text = "全解除"
        Me.cmdAllCancel.UseVisualStyleBackColor = True
        '
        'cmdAllcheck
        '
        Me.cmdAllcheck.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdAllcheck.Location = New System.Drawing.Point(651, 7)
        Me.cmdAllcheck.Name = "cmdAllcheck"
        Me.cmdAllcheck.Size = New System.Drawing.Size(75, 23)
        Me.cmdAllcheck.TabIndex = 7
        Me.cmdAllcheck.TabStop = False
        Me.cmdAllcheck.Text = "全選択"
        Me.cmdAllcheck.UseVisualStyleBackColor = True
        '
        'chkKeito
        '
        Me.chkKeito.AutoSize = True
        Me.chkKeito.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkKeito.Location = New System.Drawing.Point(467, 10)
        Me.chkKeito.Name = "chkKeito"
        Me.chkKeito.Size = New System.Drawing.Size(72, 16)
        Me.chkKeito.TabIndex = 6
        Me.chkKeito.Text = "系統情報"
        Me.chkKeito.UseVisualStyleBackColor = True
        '
        'chkHanShokuba
        '
        Me.chkHanShokuba.AutoSize = True
        Me.chkHanShokuba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkHanShokuba.Location = New System.Drawing.Point(384, 10)
        Me.chkHanShokuba.Name = "chkHanShokuba"
        Me.chkHanShokuba.Size = New System.Drawing.Size(60, 16)
        Me.chkHanShokuba.TabIndex = 5
        Me.chkHanShokuba.Text = "繁殖馬"
        Me.chkHanShokuba.UseVisualStyleBackColor = True
        '
        'chkSeisansha
        '
        Me.chkSeisansha.AutoSize = True
        Me.chkSeisansha.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkSeisansha.Location = New System.Drawing.Point(304, 10)
        Me.chkSeisansha.Name = "chkSeisansha"
        Me.chkSeisansha.Size = New System.Drawing.Size(60, 16)
        Me.chkSeisansha.TabIndex = 4
        Me.chkSeisansha.Text = "生産者"
        Me.chkSeisansha.UseVisualStyleBackColor = True
        '
        'chkBanushui
        '
        Me.chkBanushui.AutoSize = True
        Me.chkBanushui.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkBanushui.Location = New System.Drawing.Point(236, 10)
        Me.chkBanushui.Name = "chkBanushui"
        Me.chkBanushui.Size = New System.Drawing.Size(48, 16)
        Me.chkBanushui.TabIndex = 3
        Me.chkBanushui.Text = "馬主"
        Me.chkBanushui.UseVisualStyleBackColor = True
        '
        'chkchoukyoushi
        '
        Me.chkchoukyoushi.AutoSize = True
        Me.chkchoukyoushi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkchoukyoushi.Location = New System.Drawing.Point(156, 10)
        Me.chkchoukyoushi.Name = "chkchoukyoushi"
        Me.chkchoukyoushi.Size = New System.Drawing.Size(60, 16)
        Me.chkchoukyoushi.TabIndex = 2
        Me.chkchoukyoushi.Text = "調教師"
        Me.chkchoukyoushi.UseVisualStyleBackColor = True
        '
        'chkKishu
        '
        Me.chkKishu.AutoSize = True
        Me.chkKishu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkKishu.Location = New System.Drawing.Point(88, 10)
        Me.chkKishu.Name = "chkKishu"
        Me.chkKishu.Size = New System.Drawing.Size(48, 16)
        Me.chkKishu.TabIndex = 1
        Me.chkKishu.Text = "騎手"
        Me.chkKishu.UseVisualStyleBackColor = True
        '
        'chkKyousouba
        '
        Me.chkKyousouba.AutoSize = True
        Me.chkKyousouba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.chkKyousouba.Location = New System.Drawing.Point(8, 10)
        Me.chkKyousouba.Name = "chkKyousouba"
        Me.chkKyousouba.Size = New System.Drawing.Size(60, 16)
        Me.chkKyousouba.TabIndex = 0
        Me.chkKyousouba.Text = "競走馬"
        Me.chkKyousouba.UseVisualStyleBackColor = True
        '
        'frmDBS0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlList)
        Me.Controls.Add(Me.cmdHyoji)
        Me.Controls.Add(Me.lblTitleCategory)
        Me.Controls.Add(Me.lblTitleKeyword)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.pnlCategory)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0010"
        Me.Text = "マスタ検索"
        Me.pnlList.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCategory.ResumeLayout(False)
        Me.pnlCategory.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitleCategory As AMSControl.AMSLabel
    Friend WithEvents pnlCategory As AMSControl.AMSPanel
    Friend WithEvents chkKyousouba As AMSControl.AMSCheckBox
    Friend WithEvents chkBanushui As AMSControl.AMSCheckBox
    Friend WithEvents chkchoukyoushi As AMSControl.AMSCheckBox
    Friend WithEvents chkKishu As AMSControl.AMSCheckBox
    Friend WithEvents chkKeito As AMSControl.AMSCheckBox
    Friend WithEvents chkHanShokuba As AMSControl.AMSCheckBox
    Friend WithEvents chkSeisansha As AMSControl.AMSCheckBox
    Friend WithEvents lblTitleKeyword As AMSControl.AMSLabel
    Friend WithEvents txtSearch As AMSControl.AMSTextBox
    Friend WithEvents cmdAllCancel As AMSControl.AMSButton
    Friend WithEvents cmdAllcheck As AMSControl.AMSButton
    Friend WithEvents cmdHyoji As AMSControl.AMSButton
    Friend WithEvents pnlList As AMSControl.AMSPanel
    Friend WithEvents dgvList As AMSControl.AMSGridView
    Friend WithEvents cmdSentaku As AMSControl.AMSButton
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents CATEGORY_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CATEGORY_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MASTER_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MASTER_NM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MASTER_NM2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MASTER_NM_KANA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SORT_KEY As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
