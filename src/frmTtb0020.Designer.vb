<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTTB0020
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
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AmsPanel1 = New AMSControl.AMSPanel(Me.components)
        Me.dgvList = New AMSControl.AMSGridView(Me.components)
        Me.colNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBAMEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUMA_KIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSEIBETSU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSHOZOKU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCHOKYOSHI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFUTAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKORYU_KBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUMA_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCHOKYOSHI_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdSentaku = New AMSControl.AMSButton(Me.components)
        Me.pnlHeader = New AMSControl.AMSPanel(Me.components)
        Me.lblKikan = New AMSControl.AMSLabel(Me.components)
        Me.lblCourse = New AMSControl.AMSLabel(Me.components)
        Me.lblJoken = New AMSControl.AMSLabel(Me.components)
        Me.lblBasho = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblKyori = New AMSControl.AMSLabel(Me.components)
        Me.AmsPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'AmsPanel1
        '
        Me.AmsPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsPanel1.Controls.Add(Me.dgvList)
        Me.AmsPanel1.Controls.Add(Me.cmdSentaku)
        Me.AmsPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AmsPanel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsPanel1.Location = New System.Drawing.Point(0, 42)
        Me.AmsPanel1.Name = "AmsPanel1"
        Me.AmsPanel1.Size = New System.Drawing.Size(1008, 538)
        Me.AmsPanel1.TabIndex = 13
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNo, Me.colBAMEI, Me.colUMA_KIGO, Me.colSEIBETSU, Me.colSHOZOKU, Me.colCHOKYOSHI, Me.colFUTAN, Me.colKORYU_KBN, Me.colUMA_CD, Me.colCHOKYOSHI_CD})
        Me.dgvList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvList.GridColor = System.Drawing.Color.Gray
        Me.dgvList.Location = New System.Drawing.Point(7, 5)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(988, 491)
        Me.dgvList.TabIndex = 2
        '
        'colNo
        '
        Me.colNo.DataPropertyName = "NO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNo.DefaultCellStyle = DataGridViewCellStyle2
        Me.colNo.HeaderText = "№"
        Me.colNo.Name = "colNo"
        Me.colNo.ReadOnly = True
        Me.colNo.Width = 50
        '
        'colBAMEI
        '
        Me.colBAMEI.DataPropertyName = "BAMEI"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colBAMEI.DefaultCellStyle = DataGridViewCellStyle3
        Me.colBAMEI.HeaderText = "馬名"
        Me.colBAMEI.Name = "colBAMEI"
        Me.colBAMEI.ReadOnly = True
        Me.colBAMEI.Width = 250
        '
        'colUMA_KIGO
        '
        Me.colUMA_KIGO.DataPropertyName = "UMA_KIGO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colUMA_KIGO.DefaultCellStyle = DataGridViewCellStyle4
        Me.colUMA_KIGO.HeaderText = "馬記号"
        Me.colUMA_KIGO.Name = "colUMA_KIGO"
        Me.colUMA_KIGO.ReadOnly = True
        '
        'colSEIBETSU
        '
        Me.colSEIBETSU.DataPropertyName = "SEIBETSU"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSEIBETSU.DefaultCellStyle = DataGridViewCellStyle5
        Me.colSEIBETSU.HeaderText = "性別"
        Me.colSEIBETSU.Name = "colSEIBETSU"
        Me.colSEIBETSU.ReadOnly = True
        Me.colSEIBETSU.Width = 80
        '
        'colSHOZOKU
        '
        Me.colSHOZOKU.DataPropertyName = "SHOZOKU"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSHOZOKU.DefaultCellStyle = DataGridViewCellStyle6
        Me.colSHOZOKU.HeaderText = "調教師所属"
        Me.colSHOZOKU.Name = "colSHOZOKU"
        Me.colSHOZOKU.ReadOnly = True
        '
        'colCHOKYOSHI
        '
        Me.colCHOKYOSHI.DataPropertyName = "CHOKYOSHI"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colCHOKYOSHI.DefaultCellStyle = DataGridViewCellStyle7
        Me.colCHOKYOSHI.HeaderText = "調教師名"
        Me.colCHOKYOSHI.Name = "colCHOKYOSHI"
        Me.colCHOKYOSHI.ReadOnly = True
        Me.colCHOKYOSHI.Width = 180
        '
        'colFUTAN
        '
        Me.colFUTAN.DataPropertyName = "FUTAN"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFUTAN.DefaultCellStyle = DataGridViewCellStyle8
        Me.colFUTAN.HeaderText = "負担重量"
        Me.colFUTAN.Name = "colFUTAN"
        Me.colFUTAN.ReadOnly = True
        '
        'colKORYU_KBN
        '
        Me.colKORYU_KBN.DataPropertyName = "KORYU_KBN"
        Me.colKORYU_KBN.HeaderText = "交流区分"
        Me.colKORYU_KBN.Name = "colKORYU_KBN"
        Me.colKORYU_KBN.ReadOnly = True
        Me.colKORYU_KBN.Width = 108
        '
        'colUMA_CD
        '
        Me.colUMA_CD.DataPropertyName = "UMA_CD"
        Me.colUMA_CD.HeaderText = "馬CD"
        Me.colUMA_CD.Name = "colUMA_CD"
        Me.colUMA_CD.ReadOnly = True
        Me.colUMA_CD.Visible = False
        '
        'colCHOKYOSHI_CD
        '
        Me.colCHOKYOSHI_CD.DataPropertyName = "CHOKYOSHI_CD"
        Me.colCHOKYOSHI_CD.HeaderText = "調教師CD"
        Me.colCHOKYOSHI_CD.Name = "colCHOKYOSHI_CD"
        Me.colCHOKYOSHI_CD.ReadOnly = True
        Me.colCHOKYOSHI_CD.Visible = False
        '
        'cmdSentaku
        '
        Me.cmdSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdSentaku.Location = New System.Drawing.Point(7, 502)
        Me.cmdSentaku.Name = "cmdSentaku"
        Me.cmdSentaku.Size = New System.Drawing.Size(75, 23)
        Me.cmdSentaku.TabIndex = 3
        Me.cmdSentaku.TabStop = False
        Me.cmdSentaku.Text = "選択"
        Me.cmdSentaku.UseVisualStyleBackColor = True
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblKikan)
        Me.pnlHeader.Controls.Add(Me.lblCourse)
        Me.pnlHeader.Controls.Add(Me.lblJoken)
        Me.pnlHeader.Controls.Add(Me.lblBasho)
        Me.pnlHeader.Controls.Add(Me.lblGrade)
        Me.pnlHeader.Controls.Add(Me.lblKyori)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 42)
        Me.pnlHeader.TabIndex = 12
        '
        'lblKikan
        '
        Me.lblKikan.BackColor = System.Drawing.SystemColors.Control
        Me.lblKikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblKikan.Location = New System.Drawing.Point(25, 3)
        Me.lblKikan.Name = "lblKikan"
        Me.lblKikan.Size = New System.Drawing.Size(91, 19)
        Me.lblKikan.TabIndex = 1
        Me.lblKikan.Text = "2014/09/06(土)"
        Me.lblKikan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourse
        '
        Me.lblCourse.BackColor = System.Drawing.SystemColors.Control
        Me.lblCourse.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCourse.Location = New System.Drawing.Point(25, 22)
        Me.lblCourse.Name = "lblCourse"
        Me.lblCourse.Size = New System.Drawing.Size(975, 19)
        Me.lblCourse.TabIndex = 1
        Me.lblCourse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJoken
        '
        Me.lblJoken.BackColor = System.Drawing.SystemColors.Control
        Me.lblJoken.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblJoken.Location = New System.Drawing.Point(970, 5)
        Me.lblJoken.Name = "lblJoken"
        Me.lblJoken.Size = New System.Drawing.Size(26, 19)
        Me.lblJoken.TabIndex = 1
        Me.lblJoken.Text = "3歳以上1600万下・ハンデ"
        Me.lblJoken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblJoken.Visible = False
        '
        'lblBasho
        '
        Me.lblBasho.BackColor = System.Drawing.SystemColors.Control
        Me.lblBasho.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBasho.ForeColor = System.Drawing.Color.Blue
        Me.lblBasho.Location = New System.Drawing.Point(196, 3)
        Me.lblBasho.Name = "lblBasho"
        Me.lblBasho.Size = New System.Drawing.Size(231, 19)
        Me.lblBasho.TabIndex = 1
        Me.lblBasho.Text = "2回小倉11日目11R"
        Me.lblBasho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrade.ForeColor = System.Drawing.Color.Red
        Me.lblGrade.Location = New System.Drawing.Point(120, 3)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.Size = New System.Drawing.Size(70, 19)
        Me.lblGrade.TabIndex = 1
        Me.lblGrade.Text = "G1"
        Me.lblGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKyori
        '
        Me.lblKyori.BackColor = System.Drawing.SystemColors.Control
        Me.lblKyori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblKyori.Location = New System.Drawing.Point(430, 3)
        Me.lblKyori.Name = "lblKyori"
        Me.lblKyori.Size = New System.Drawing.Size(138, 19)
        Me.lblKyori.TabIndex = 1
        Me.lblKyori.Text = "芝右1200m"
        Me.lblKyori.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmTTB0020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.AmsPanel1)
        Me.Controls.Add(Me.pnlHeader)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmTTB0020"
        Me.Text = "特別登録馬"
        Me.AmsPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblKikan As AMSControl.AMSLabel
    Friend WithEvents lblBasho As AMSControl.AMSLabel
    Friend WithEvents lblKyori As AMSControl.AMSLabel
    Friend WithEvents lblCourse As AMSControl.AMSLabel
    Friend WithEvents lblJoken As AMSControl.AMSLabel
    Friend WithEvents pnlHeader As AMSControl.AMSPanel
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblGrade As AMSControl.AMSLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AmsPanel1 As AMSControl.AMSPanel
    Friend WithEvents dgvList As AMSControl.AMSGridView
    Friend WithEvents cmdSentaku As AMSControl.AMSButton
    Friend WithEvents colNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBAMEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUMA_KIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSEIBETSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSHOZOKU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCHOKYOSHI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFUTAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKORYU_KBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUMA_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCHOKYOSHI_CD As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
