Partial Class frmDBS0030
    Inherits UmaViewNext.frmUmaBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlBody = New AMSControl.AMSPanel(Me.components)
        Me.pnlSeiseki = New AMSControl.AMSPanel(Me.components)
        Me.btnRui = New AMSControl.AMSButton(Me.components)
        Me.btnZen = New AMSControl.AMSButton(Me.components)
        Me.btnHon = New AMSControl.AMSButton(Me.components)
        Me.pnlKakuSeiseki = New AMSControl.AMSPanel(Me.components)
        Me.pnlHon = New AMSControl.AMSPanel(Me.components)
        Me.spcHon = New System.Windows.Forms.SplitContainer()
        Me.btnHonKyori = New AMSControl.AMSButton(Me.components)
        Me.btnHonShogai = New AMSControl.AMSButton(Me.components)
        Me.btnHonHeichi = New AMSControl.AMSButton(Me.components)
        Me.pnlZen = New AMSControl.AMSPanel(Me.components)
        Me.spcZen = New System.Windows.Forms.SplitContainer()
        Me.btnZenKyori = New AMSControl.AMSButton(Me.components)
        Me.btnZenShogai = New AMSControl.AMSButton(Me.components)
        Me.btnZenHeichi = New AMSControl.AMSButton(Me.components)
        Me.pnlRui = New AMSControl.AMSPanel(Me.components)
        Me.spcRui = New System.Windows.Forms.SplitContainer()
        Me.btnRuiKyori = New AMSControl.AMSButton(Me.components)
        Me.btnRuiShogai = New AMSControl.AMSButton(Me.components)
        Me.btnRuiHeichi = New AMSControl.AMSButton(Me.components)
        Me.pnlHeader = New AMSControl.AMSPanel(Me.components)
        Me.lblDelDate = New AMSControl.AMSLabel(Me.components)
        Me.lblMakeDate = New AMSControl.AMSLabel(Me.components)
        Me.pnlKihon = New AMSControl.AMSPanel(Me.components)
        Me.lblJushoShoriGrade3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriDate3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriGrade2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriDate2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriGrade1 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriDate1 = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriShogaiGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriShogaiDate = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriHeichiGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriHeichiDate = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoShogaiGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoShogaiDate = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoHeichiGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoHeichiDate = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriShogaiUma = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriShogaiChaku = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriShogaiShussou = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriHeichiUma = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriHeichiChaku = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriHeichiShussou = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoShogaiUma = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoShogaiChaku = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoShogaiShussou = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoHeichiUma = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoHeichiChaku = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoHeichiShussou = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriUma3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriChaku3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriShussou3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriUma2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriChaku2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriShussou2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriUma1 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriChaku1 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriShussou1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitle = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHShoriHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriRace3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriRace2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriRace1 = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriShogaiRace = New AMSControl.AMSLabel(Me.components)
        Me.lblHShoriHeichiRace = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHShoriShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHKijoShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoShogaiRace = New AMSControl.AMSLabel(Me.components)
        Me.lblHKijoHeichiRace = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleJushoShori = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHKijoHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblShikaku = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleShikaku = New AMSControl.AMSLabel(Me.components)
        Me.lblSetsumei01 = New AMSControl.AMSLabel(Me.components)
        Me.lblShozoku = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleShozoku = New AMSControl.AMSLabel(Me.components)
        Me.lblChoukyoshi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleChoukyoshi = New AMSControl.AMSLabel(Me.components)
        Me.lblSex = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleSex = New AMSControl.AMSLabel(Me.components)
        Me.lblBirthDate = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleBirthDate = New AMSControl.AMSLabel(Me.components)
        Me.lblNameEng = New AMSControl.AMSLabel(Me.components)
        Me.lblIssueDate = New AMSControl.AMSLabel(Me.components)
        Me.lblName = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleIssueDate = New AMSControl.AMSLabel(Me.components)
        Me.TlpBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlBody.SuspendLayout()
        Me.pnlSeiseki.SuspendLayout()
        Me.pnlKakuSeiseki.SuspendLayout()
        Me.pnlHon.SuspendLayout()
        CType(Me.spcHon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcHon.Panel1.SuspendLayout()
        Me.spcHon.SuspendLayout()
        Me.pnlZen.SuspendLayout()
        CType(Me.spcZen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcZen.Panel1.SuspendLayout()
        Me.spcZen.SuspendLayout()
        Me.pnlRui.SuspendLayout()
        CType(Me.spcRui, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcRui.Panel1.SuspendLayout()
        Me.spcRui.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlKihon.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.pnlSeiseki)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlBody.Location = New System.Drawing.Point(0, 234)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1008, 346)
        Me.pnlBody.TabIndex = 1
        '
        'pnlSeiseki
        '
        Me.pnlSeiseki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeiseki.Controls.Add(Me.btnRui)
        Me.pnlSeiseki.Controls.Add(Me.btnZen)
        Me.pnlSeiseki.Controls.Add(Me.btnHon)
        Me.pnlSeiseki.Controls.Add(Me.pnlKakuSeiseki)
        Me.pnlSeiseki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlSeiseki.Location = New System.Drawing.Point(12, 5)
        Me.pnlSeiseki.Name = "pnlSeiseki"
        Me.pnlSeiseki.Size = New System.Drawing.Size(984, 328)
        Me.pnlSeiseki.TabIndex = 0
        '
        'btnRui
        '
        Me.btnRui.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnRui.Location = New System.Drawing.Point(10, 59)
        Me.btnRui.Name = "btnRui"
        Me.btnRui.Size = New System.Drawing.Size(140, 23)
        Me.btnRui.TabIndex = 2
        Me.btnRui.Text = "累計成績"
        Me.btnRui.UseVisualStyleBackColor = True
        '
        'btnZen
        '
        Me.btnZen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnZen.Location = New System.Drawing.Point(10, 32)
        Me.btnZen.Name = "btnZen"
        Me.btnZen.Size = New System.Drawing.Size(140, 23)
        Me.btnZen.TabIndex = 1
        Me.btnZen.Text = "引退前年成績[YYYY年]"
        Me.btnZen.UseVisualStyleBackColor = True
        '
        'btnHon
        '
        Me.btnHon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnHon.Location = New System.Drawing.Point(10, 5)
        Me.btnHon.Name = "btnHon"
        Me.btnHon.Size = New System.Drawing.Size(140, 23)
        Me.btnHon.TabIndex = 0
        Me.btnHon.Text = "引退年成績[YYYYY年]"
        Me.btnHon.UseVisualStyleBackColor = True
        '
        'pnlKakuSeiseki
        '
        Me.pnlKakuSeiseki.Controls.Add(Me.pnlHon)
        Me.pnlKakuSeiseki.Controls.Add(Me.pnlZen)
        Me.pnlKakuSeiseki.Controls.Add(Me.pnlRui)
        Me.pnlKakuSeiseki.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlKakuSeiseki.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKakuSeiseki.Location = New System.Drawing.Point(156, 0)
        Me.pnlKakuSeiseki.Name = "pnlKakuSeiseki"
        Me.pnlKakuSeiseki.Size = New System.Drawing.Size(826, 326)
        Me.pnlKakuSeiseki.TabIndex = 3
        '
        'pnlHon
        '
        Me.pnlHon.Controls.Add(Me.spcHon)
        Me.pnlHon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlHon.Location = New System.Drawing.Point(5, 5)
        Me.pnlHon.Name = "pnlHon"
        Me.pnlHon.Size = New System.Drawing.Size(260, 200)
        Me.pnlHon.TabIndex = 2
        '
        'spcHon
        '
        Me.spcHon.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcHon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcHon.IsSplitterFixed = True
        Me.spcHon.Location = New System.Drawing.Point(0, 0)
        Me.spcHon.Name = "spcHon"
        Me.spcHon.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcHon.Panel1
        '
        Me.spcHon.Panel1.AutoScroll = True
        Me.spcHon.Panel1.Controls.Add(Me.btnHonKyori)
        Me.spcHon.Panel1.Controls.Add(Me.btnHonShogai)
        Me.spcHon.Panel1.Controls.Add(Me.btnHonHeichi)
        Me.spcHon.Panel1MinSize = 0
        '
        'spcHon.Panel2
        '
        Me.spcHon.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.spcHon.Panel2MinSize = 0
        Me.spcHon.Size = New System.Drawing.Size(260, 180)
        Me.spcHon.SplitterDistance = 28
        Me.spcHon.SplitterWidth = 1
        Me.spcHon.TabIndex = 0
        '
        'btnHonKyori
        '
        Me.btnHonKyori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnHonKyori.Location = New System.Drawing.Point(175, 5)
        Me.btnHonKyori.Name = "btnHonKyori"
        Me.btnHonKyori.Size = New System.Drawing.Size(80, 23)
        Me.btnHonKyori.TabIndex = 2
        Me.btnHonKyori.Text = "距離別"
        Me.btnHonKyori.UseVisualStyleBackColor = True
        '
        'btnHonShogai
        '
        Me.btnHonShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnHonShogai.Location = New System.Drawing.Point(90, 5)
        Me.btnHonShogai.Name = "btnHonShogai"
        Me.btnHonShogai.Size = New System.Drawing.Size(80, 23)
        Me.btnHonShogai.TabIndex = 1
        Me.btnHonShogai.Text = "障害"
        Me.btnHonShogai.UseVisualStyleBackColor = True
        '
        'btnHonHeichi
        '
        Me.btnHonHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnHonHeichi.Location = New System.Drawing.Point(5, 5)
        Me.btnHonHeichi.Name = "btnHonHeichi"
        Me.btnHonHeichi.Size = New System.Drawing.Size(80, 23)
        Me.btnHonHeichi.TabIndex = 0
        Me.btnHonHeichi.Text = "平地"
        Me.btnHonHeichi.UseVisualStyleBackColor = True
        '
        'pnlZen
        '
        Me.pnlZen.Controls.Add(Me.spcZen)
        Me.pnlZen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlZen.Location = New System.Drawing.Point(275, 5)
        Me.pnlZen.Name = "pnlZen"
        Me.pnlZen.Size = New System.Drawing.Size(260, 200)
        Me.pnlZen.TabIndex = 0
        '
        'spcZen
        '
        Me.spcZen.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcZen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcZen.IsSplitterFixed = True
        Me.spcZen.Location = New System.Drawing.Point(0, 0)
        Me.spcZen.Name = "spcZen"
        Me.spcZen.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcZen.Panel1
        '
        Me.spcZen.Panel1.AutoScroll = True
        Me.spcZen.Panel1.Controls.Add(Me.btnZenKyori)
        Me.spcZen.Panel1.Controls.Add(Me.btnZenShogai)
        Me.spcZen.Panel1.Controls.Add(Me.btnZenHeichi)
        Me.spcZen.Panel1MinSize = 0
        Me.spcZen.Panel2MinSize = 0
        Me.spcZen.Size = New System.Drawing.Size(260, 180)
        Me.spcZen.SplitterDistance = 28
        Me.spcZen.SplitterWidth = 1
        Me.spcZen.TabIndex = 0
        '
        'btnZenKyori
        '
        Me.btnZenKyori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnZenKyori.Location = New System.Drawing.Point(175, 5)
        Me.btnZenKyori.Name = "btnZenKyori"
        Me.btnZenKyori.Size = New System.Drawing.Size(80, 23)
        Me.btnZenKyori.TabIndex = 2
        Me.btnZenKyori.Text = "距離別"
        Me.btnZenKyori.UseVisualStyleBackColor = True
        '
        'btnZenShogai
        '
        Me.btnZenShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnZenShogai.Location = New System.Drawing.Point(90, 5)
        Me.btnZenShogai.Name = "btnZenShogai"
        Me.btnZenShogai.Size = New System.Drawing.Size(80, 23)
        Me.btnZenShogai.TabIndex = 1
        Me.btnZenShogai.Text = "障害"
        Me.btnZenShogai.UseVisualStyleBackColor = True
        '
        'btnZenHeichi
        '
        Me.btnZenHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnZenHeichi.Location = New System.Drawing.Point(5, 5)
        Me.btnZenHeichi.Name = "btnZenHeichi"
        Me.btnZenHeichi.Size = New System.Drawing.Size(80, 23)
        Me.btnZenHeichi.TabIndex = 0
        Me.btnZenHeichi.Text = "平地"
        Me.btnZenHeichi.UseVisualStyleBackColor = True
        '
        'pnlRui
        '
        Me.pnlRui.Controls.Add(Me.spcRui)
        Me.pnlRui.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlRui.Location = New System.Drawing.Point(550, 5)
        Me.pnlRui.Name = "pnlRui"
        Me.pnlRui.Size = New System.Drawing.Size(260, 200)
        Me.pnlRui.TabIndex = 1
        '
        'spcRui
        '
        Me.spcRui.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcRui.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcRui.IsSplitterFixed = True
        Me.spcRui.Location = New System.Drawing.Point(0, 0)
        Me.spcRui.Name = "spcRui"
        Me.spcRui.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcRui.Panel1
        '
        Me.spcRui.Panel1.AutoScroll = True
        Me.spcRui.Panel1.Controls.Add(Me.btnRuiKyori)
        Me.spcRui.Panel1.Controls.Add(Me.btnRuiShogai)
        Me.spcRui.Panel1.Controls.Add(Me.btnRuiHeichi)
        Me.spcRui.Panel1MinSize = 0
        Me.spcRui.Panel2MinSize = 0
        Me.spcRui.Size = New System.Drawing.Size(260, 180)
        Me.spcRui.SplitterDistance = 28
        Me.spcRui.SplitterWidth = 1
        Me.spcRui.TabIndex = 0
        '
        'btnRuiKyori
        '
        Me.btnRuiKyori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnRuiKyori.Location = New System.Drawing.Point(175, 5)
        Me.btnRuiKyori.Name = "btnRuiKyori"
        Me.btnRuiKyori.Size = New System.Drawing.Size(80, 23)
        Me.btnRuiKyori.TabIndex = 2
        Me.btnRuiKyori.Text = "距離別"
        Me.btnRuiKyori.UseVisualStyleBackColor = True
        '
        'btnRuiShogai
        '
        Me.btnRuiShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnRuiShogai.Location = New System.Drawing.Point(90, 5)
        Me.btnRuiShogai.Name = "btnRuiShogai"
        Me.btnRuiShogai.Size = New System.Drawing.Size(80, 23)
        Me.btnRuiShogai.TabIndex = 1
        Me.btnRuiShogai.Text = "障害"
        Me.btnRuiShogai.UseVisualStyleBackColor = True
        '
        'btnRuiHeichi
        '
        Me.btnRuiHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnRuiHeichi.Location = New System.Drawing.Point(5, 5)
        Me.btnRuiHeichi.Name = "btnRuiHeichi"
        Me.btnRuiHeichi.Size = New System.Drawing.Size(80, 23)
        Me.btnRuiHeichi.TabIndex = 0
        Me.btnRuiHeichi.Text = "平地"
        Me.btnRuiHeichi.UseVisualStyleBackColor = True
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblDelDate)
        Me.pnlHeader.Controls.Add(Me.lblMakeDate)
        Me.pnlHeader.Controls.Add(Me.pnlKihon)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 234)
        Me.pnlHeader.TabIndex = 0
        '
        'lblDelDate
        '
        Me.lblDelDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDelDate.ForeColor = System.Drawing.Color.Red
        Me.lblDelDate.Location = New System.Drawing.Point(12, 5)
        Me.lblDelDate.Name = "lblDelDate"
        Me.lblDelDate.Size = New System.Drawing.Size(150, 19)
        Me.lblDelDate.TabIndex = 0
        Me.lblDelDate.Text = "抹消日 YYYY/MM/DD"
        Me.lblDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMakeDate
        '
        Me.lblMakeDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblMakeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakeDate.Location = New System.Drawing.Point(894, 5)
        Me.lblMakeDate.Name = "lblMakeDate"
        Me.lblMakeDate.Size = New System.Drawing.Size(100, 19)
        Me.lblMakeDate.TabIndex = 1
        Me.lblMakeDate.Text = "YYYY/MM/DD 時点"
        Me.lblMakeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlKihon
        '
        Me.pnlKihon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriGrade3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriDate3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriGrade2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriDate2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriGrade1)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriDate1)
        Me.pnlKihon.Controls.Add(Me.lblHShoriShogaiGrade)
        Me.pnlKihon.Controls.Add(Me.lblHShoriShogaiDate)
        Me.pnlKihon.Controls.Add(Me.lblHShoriHeichiGrade)
        Me.pnlKihon.Controls.Add(Me.lblHShoriHeichiDate)
        Me.pnlKihon.Controls.Add(Me.lblHKijoShogaiGrade)
        Me.pnlKihon.Controls.Add(Me.lblHKijoShogaiDate)
        Me.pnlKihon.Controls.Add(Me.lblHKijoHeichiGrade)
        Me.pnlKihon.Controls.Add(Me.lblHKijoHeichiDate)
        Me.pnlKihon.Controls.Add(Me.lblHShoriShogaiUma)
        Me.pnlKihon.Controls.Add(Me.lblHShoriShogaiChaku)
        Me.pnlKihon.Controls.Add(Me.lblHShoriShogaiShussou)
        Me.pnlKihon.Controls.Add(Me.lblHShoriHeichiUma)
        Me.pnlKihon.Controls.Add(Me.lblHShoriHeichiChaku)
        Me.pnlKihon.Controls.Add(Me.lblHShoriHeichiShussou)
        Me.pnlKihon.Controls.Add(Me.lblHKijoShogaiUma)
        Me.pnlKihon.Controls.Add(Me.lblHKijoShogaiChaku)
        Me.pnlKihon.Controls.Add(Me.lblHKijoShogaiShussou)
        Me.pnlKihon.Controls.Add(Me.lblHKijoHeichiUma)
        Me.pnlKihon.Controls.Add(Me.lblHKijoHeichiChaku)
        Me.pnlKihon.Controls.Add(Me.lblHKijoHeichiShussou)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriUma3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriChaku3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriShussou3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriUma2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriChaku2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriShussou2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriUma1)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriChaku1)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriShussou1)
        Me.pnlKihon.Controls.Add(Me.lblTitle)
        Me.pnlKihon.Controls.Add(Me.lblTitleHShoriHeichi)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriRace3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriRace2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriRace1)
        Me.pnlKihon.Controls.Add(Me.lblHShoriShogaiRace)
        Me.pnlKihon.Controls.Add(Me.lblHShoriHeichiRace)
        Me.pnlKihon.Controls.Add(Me.lblTitleHShoriShogai)
        Me.pnlKihon.Controls.Add(Me.lblTitleHKijoShogai)
        Me.pnlKihon.Controls.Add(Me.lblHKijoShogaiRace)
        Me.pnlKihon.Controls.Add(Me.lblHKijoHeichiRace)
        Me.pnlKihon.Controls.Add(Me.lblTitleJushoShori)
        Me.pnlKihon.Controls.Add(Me.lblTitleHKijoHeichi)
        Me.pnlKihon.Controls.Add(Me.lblShikaku)
        Me.pnlKihon.Controls.Add(Me.lblTitleShikaku)
        Me.pnlKihon.Controls.Add(Me.lblSetsumei01)
        Me.pnlKihon.Controls.Add(Me.lblShozoku)
        Me.pnlKihon.Controls.Add(Me.lblTitleShozoku)
        Me.pnlKihon.Controls.Add(Me.lblChoukyoshi)
        Me.pnlKihon.Controls.Add(Me.lblTitleChoukyoshi)
        Me.pnlKihon.Controls.Add(Me.lblSex)
        Me.pnlKihon.Controls.Add(Me.lblTitleSex)
        Me.pnlKihon.Controls.Add(Me.lblBirthDate)
        Me.pnlKihon.Controls.Add(Me.lblTitleBirthDate)
        Me.pnlKihon.Controls.Add(Me.lblNameEng)
        Me.pnlKihon.Controls.Add(Me.lblIssueDate)
        Me.pnlKihon.Controls.Add(Me.lblName)
        Me.pnlKihon.Controls.Add(Me.lblTitleIssueDate)
        Me.pnlKihon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKihon.Location = New System.Drawing.Point(12, 25)
        Me.pnlKihon.Name = "pnlKihon"
        Me.pnlKihon.Size = New System.Drawing.Size(984, 209)
        Me.pnlKihon.TabIndex = 2
        '
        'lblJushoShoriGrade3
        '
        Me.lblJushoShoriGrade3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriGrade3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriGrade3.Location = New System.Drawing.Point(186, 186)
        Me.lblJushoShoriGrade3.Name = "lblJushoShoriGrade3"
        Me.lblJushoShoriGrade3.Size = New System.Drawing.Size(43, 18)
        Me.lblJushoShoriGrade3.TabIndex = 68
        Me.lblJushoShoriGrade3.Text = "XXXXXX"
        Me.lblJushoShoriGrade3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriDate3
        '
        Me.lblJushoShoriDate3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriDate3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriDate3.Location = New System.Drawing.Point(116, 186)
        Me.lblJushoShoriDate3.Name = "lblJushoShoriDate3"
        Me.lblJushoShoriDate3.Size = New System.Drawing.Size(67, 18)
        Me.lblJushoShoriDate3.TabIndex = 67
        Me.lblJushoShoriDate3.Text = "YYYY/MM/DD"
        Me.lblJushoShoriDate3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriGrade2
        '
        Me.lblJushoShoriGrade2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriGrade2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriGrade2.Location = New System.Drawing.Point(186, 168)
        Me.lblJushoShoriGrade2.Name = "lblJushoShoriGrade2"
        Me.lblJushoShoriGrade2.Size = New System.Drawing.Size(43, 18)
        Me.lblJushoShoriGrade2.TabIndex = 66
        Me.lblJushoShoriGrade2.Text = "XXXXXX"
        Me.lblJushoShoriGrade2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriDate2
        '
        Me.lblJushoShoriDate2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriDate2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriDate2.Location = New System.Drawing.Point(116, 168)
        Me.lblJushoShoriDate2.Name = "lblJushoShoriDate2"
        Me.lblJushoShoriDate2.Size = New System.Drawing.Size(67, 18)
        Me.lblJushoShoriDate2.TabIndex = 65
        Me.lblJushoShoriDate2.Text = "YYYY/MM/DD"
        Me.lblJushoShoriDate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriGrade1
        '
        Me.lblJushoShoriGrade1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriGrade1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriGrade1.Location = New System.Drawing.Point(186, 150)
        Me.lblJushoShoriGrade1.Name = "lblJushoShoriGrade1"
        Me.lblJushoShoriGrade1.Size = New System.Drawing.Size(43, 18)
        Me.lblJushoShoriGrade1.TabIndex = 64
        Me.lblJushoShoriGrade1.Text = "XXXXXX"
        Me.lblJushoShoriGrade1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriDate1
        '
        Me.lblJushoShoriDate1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriDate1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriDate1.Location = New System.Drawing.Point(116, 150)
        Me.lblJushoShoriDate1.Name = "lblJushoShoriDate1"
        Me.lblJushoShoriDate1.Size = New System.Drawing.Size(67, 18)
        Me.lblJushoShoriDate1.TabIndex = 63
        Me.lblJushoShoriDate1.Text = "YYYY/MM/DD"
        Me.lblJushoShoriDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriShogaiGrade
        '
        Me.lblHShoriShogaiGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriShogaiGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriShogaiGrade.Location = New System.Drawing.Point(186, 130)
        Me.lblHShoriShogaiGrade.Name = "lblHShoriShogaiGrade"
        Me.lblHShoriShogaiGrade.Size = New System.Drawing.Size(43, 18)
        Me.lblHShoriShogaiGrade.TabIndex = 62
        Me.lblHShoriShogaiGrade.Text = "XXXXXX"
        Me.lblHShoriShogaiGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriShogaiDate
        '
        Me.lblHShoriShogaiDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriShogaiDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriShogaiDate.Location = New System.Drawing.Point(116, 130)
        Me.lblHShoriShogaiDate.Name = "lblHShoriShogaiDate"
        Me.lblHShoriShogaiDate.Size = New System.Drawing.Size(67, 18)
        Me.lblHShoriShogaiDate.TabIndex = 61
        Me.lblHShoriShogaiDate.Text = "YYYY/MM/DD"
        Me.lblHShoriShogaiDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriHeichiGrade
        '
        Me.lblHShoriHeichiGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriHeichiGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriHeichiGrade.Location = New System.Drawing.Point(186, 110)
        Me.lblHShoriHeichiGrade.Name = "lblHShoriHeichiGrade"
        Me.lblHShoriHeichiGrade.Size = New System.Drawing.Size(43, 18)
        Me.lblHShoriHeichiGrade.TabIndex = 60
        Me.lblHShoriHeichiGrade.Text = "XXXXXX"
        Me.lblHShoriHeichiGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriHeichiDate
        '
        Me.lblHShoriHeichiDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriHeichiDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriHeichiDate.Location = New System.Drawing.Point(116, 110)
        Me.lblHShoriHeichiDate.Name = "lblHShoriHeichiDate"
        Me.lblHShoriHeichiDate.Size = New System.Drawing.Size(67, 18)
        Me.lblHShoriHeichiDate.TabIndex = 59
        Me.lblHShoriHeichiDate.Text = "YYYY/MM/DD"
        Me.lblHShoriHeichiDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoShogaiGrade
        '
        Me.lblHKijoShogaiGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoShogaiGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoShogaiGrade.Location = New System.Drawing.Point(186, 90)
        Me.lblHKijoShogaiGrade.Name = "lblHKijoShogaiGrade"
        Me.lblHKijoShogaiGrade.Size = New System.Drawing.Size(43, 18)
        Me.lblHKijoShogaiGrade.TabIndex = 58
        Me.lblHKijoShogaiGrade.Text = "XXXXXX"
        Me.lblHKijoShogaiGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoShogaiDate
        '
        Me.lblHKijoShogaiDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoShogaiDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoShogaiDate.Location = New System.Drawing.Point(116, 90)
        Me.lblHKijoShogaiDate.Name = "lblHKijoShogaiDate"
        Me.lblHKijoShogaiDate.Size = New System.Drawing.Size(67, 18)
        Me.lblHKijoShogaiDate.TabIndex = 57
        Me.lblHKijoShogaiDate.Text = "YYYY/MM/DD"
        Me.lblHKijoShogaiDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoHeichiGrade
        '
        Me.lblHKijoHeichiGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoHeichiGrade.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoHeichiGrade.Location = New System.Drawing.Point(186, 70)
        Me.lblHKijoHeichiGrade.Name = "lblHKijoHeichiGrade"
        Me.lblHKijoHeichiGrade.Size = New System.Drawing.Size(43, 18)
        Me.lblHKijoHeichiGrade.TabIndex = 56
        Me.lblHKijoHeichiGrade.Text = "XXXXXX"
        Me.lblHKijoHeichiGrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoHeichiDate
        '
        Me.lblHKijoHeichiDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoHeichiDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoHeichiDate.Location = New System.Drawing.Point(116, 70)
        Me.lblHKijoHeichiDate.Name = "lblHKijoHeichiDate"
        Me.lblHKijoHeichiDate.Size = New System.Drawing.Size(67, 18)
        Me.lblHKijoHeichiDate.TabIndex = 55
        Me.lblHKijoHeichiDate.Text = "YYYY/MM/DD"
        Me.lblHKijoHeichiDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriShogaiUma
        '
        Me.lblHShoriShogaiUma.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriShogaiUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriShogaiUma.Location = New System.Drawing.Point(754, 130)
        Me.lblHShoriShogaiUma.Name = "lblHShoriShogaiUma"
        Me.lblHShoriShogaiUma.Size = New System.Drawing.Size(223, 18)
        Me.lblHShoriShogaiUma.TabIndex = 54
        Me.lblHShoriShogaiUma.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblHShoriShogaiUma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriShogaiChaku
        '
        Me.lblHShoriShogaiChaku.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriShogaiChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriShogaiChaku.Location = New System.Drawing.Point(720, 130)
        Me.lblHShoriShogaiChaku.Name = "lblHShoriShogaiChaku"
        Me.lblHShoriShogaiChaku.Size = New System.Drawing.Size(31, 18)
        Me.lblHShoriShogaiChaku.TabIndex = 53
        Me.lblHShoriShogaiChaku.Text = "99着"
        Me.lblHShoriShogaiChaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriShogaiShussou
        '
        Me.lblHShoriShogaiShussou.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriShogaiShussou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriShogaiShussou.Location = New System.Drawing.Point(662, 130)
        Me.lblHShoriShogaiShussou.Name = "lblHShoriShogaiShussou"
        Me.lblHShoriShogaiShussou.Size = New System.Drawing.Size(55, 18)
        Me.lblHShoriShogaiShussou.TabIndex = 52
        Me.lblHShoriShogaiShussou.Text = "出走99頭"
        Me.lblHShoriShogaiShussou.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriHeichiUma
        '
        Me.lblHShoriHeichiUma.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriHeichiUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriHeichiUma.Location = New System.Drawing.Point(754, 110)
        Me.lblHShoriHeichiUma.Name = "lblHShoriHeichiUma"
        Me.lblHShoriHeichiUma.Size = New System.Drawing.Size(223, 18)
        Me.lblHShoriHeichiUma.TabIndex = 51
        Me.lblHShoriHeichiUma.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblHShoriHeichiUma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriHeichiChaku
        '
        Me.lblHShoriHeichiChaku.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriHeichiChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriHeichiChaku.Location = New System.Drawing.Point(720, 110)
        Me.lblHShoriHeichiChaku.Name = "lblHShoriHeichiChaku"
        Me.lblHShoriHeichiChaku.Size = New System.Drawing.Size(31, 18)
        Me.lblHShoriHeichiChaku.TabIndex = 50
        Me.lblHShoriHeichiChaku.Text = "99着"
        Me.lblHShoriHeichiChaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriHeichiShussou
        '
        Me.lblHShoriHeichiShussou.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriHeichiShussou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriHeichiShussou.Location = New System.Drawing.Point(662, 110)
        Me.lblHShoriHeichiShussou.Name = "lblHShoriHeichiShussou"
        Me.lblHShoriHeichiShussou.Size = New System.Drawing.Size(55, 18)
        Me.lblHShoriHeichiShussou.TabIndex = 49
        Me.lblHShoriHeichiShussou.Text = "出走99頭"
        Me.lblHShoriHeichiShussou.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoShogaiUma
        '
        Me.lblHKijoShogaiUma.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoShogaiUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoShogaiUma.Location = New System.Drawing.Point(754, 90)
        Me.lblHKijoShogaiUma.Name = "lblHKijoShogaiUma"
        Me.lblHKijoShogaiUma.Size = New System.Drawing.Size(223, 18)
        Me.lblHKijoShogaiUma.TabIndex = 48
        Me.lblHKijoShogaiUma.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblHKijoShogaiUma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoShogaiChaku
        '
        Me.lblHKijoShogaiChaku.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoShogaiChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoShogaiChaku.Location = New System.Drawing.Point(720, 90)
        Me.lblHKijoShogaiChaku.Name = "lblHKijoShogaiChaku"
        Me.lblHKijoShogaiChaku.Size = New System.Drawing.Size(31, 18)
        Me.lblHKijoShogaiChaku.TabIndex = 47
        Me.lblHKijoShogaiChaku.Text = "99着"
        Me.lblHKijoShogaiChaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoShogaiShussou
        '
        Me.lblHKijoShogaiShussou.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoShogaiShussou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoShogaiShussou.Location = New System.Drawing.Point(662, 90)
        Me.lblHKijoShogaiShussou.Name = "lblHKijoShogaiShussou"
        Me.lblHKijoShogaiShussou.Size = New System.Drawing.Size(55, 18)
        Me.lblHKijoShogaiShussou.TabIndex = 46
        Me.lblHKijoShogaiShussou.Text = "出走99頭"
        Me.lblHKijoShogaiShussou.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoHeichiUma
        '
        Me.lblHKijoHeichiUma.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoHeichiUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoHeichiUma.Location = New System.Drawing.Point(754, 70)
        Me.lblHKijoHeichiUma.Name = "lblHKijoHeichiUma"
        Me.lblHKijoHeichiUma.Size = New System.Drawing.Size(223, 18)
        Me.lblHKijoHeichiUma.TabIndex = 45
        Me.lblHKijoHeichiUma.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblHKijoHeichiUma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoHeichiChaku
        '
        Me.lblHKijoHeichiChaku.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoHeichiChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoHeichiChaku.Location = New System.Drawing.Point(720, 70)
        Me.lblHKijoHeichiChaku.Name = "lblHKijoHeichiChaku"
        Me.lblHKijoHeichiChaku.Size = New System.Drawing.Size(31, 18)
        Me.lblHKijoHeichiChaku.TabIndex = 44
        Me.lblHKijoHeichiChaku.Text = "99着"
        Me.lblHKijoHeichiChaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoHeichiShussou
        '
        Me.lblHKijoHeichiShussou.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoHeichiShussou.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoHeichiShussou.Location = New System.Drawing.Point(662, 70)
        Me.lblHKijoHeichiShussou.Name = "lblHKijoHeichiShussou"
        Me.lblHKijoHeichiShussou.Size = New System.Drawing.Size(55, 18)
        Me.lblHKijoHeichiShussou.TabIndex = 43
        Me.lblHKijoHeichiShussou.Text = "出走99頭"
        Me.lblHKijoHeichiShussou.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriUma3
        '
        Me.lblJushoShoriUma3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriUma3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriUma3.Location = New System.Drawing.Point(754, 186)
        Me.lblJushoShoriUma3.Name = "lblJushoShoriUma3"
        Me.lblJushoShoriUma3.Size = New System.Drawing.Size(223, 18)
        Me.lblJushoShoriUma3.TabIndex = 42
        Me.lblJushoShoriUma3.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblJushoShoriUma3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriChaku3
        '
        Me.lblJushoShoriChaku3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriChaku3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriChaku3.Location = New System.Drawing.Point(720, 186)
        Me.lblJushoShoriChaku3.Name = "lblJushoShoriChaku3"
        Me.lblJushoShoriChaku3.Size = New System.Drawing.Size(31, 18)
        Me.lblJushoShoriChaku3.TabIndex = 41
        Me.lblJushoShoriChaku3.Text = "99着"
        Me.lblJushoShoriChaku3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriShussou3
        '
        Me.lblJushoShoriShussou3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriShussou3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriShussou3.Location = New System.Drawing.Point(662, 186)
        Me.lblJushoShoriShussou3.Name = "lblJushoShoriShussou3"
        Me.lblJushoShoriShussou3.Size = New System.Drawing.Size(55, 18)
        Me.lblJushoShoriShussou3.TabIndex = 40
        Me.lblJushoShoriShussou3.Text = "出走99頭"
        Me.lblJushoShoriShussou3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriUma2
        '
        Me.lblJushoShoriUma2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriUma2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriUma2.Location = New System.Drawing.Point(754, 168)
        Me.lblJushoShoriUma2.Name = "lblJushoShoriUma2"
        Me.lblJushoShoriUma2.Size = New System.Drawing.Size(223, 18)
        Me.lblJushoShoriUma2.TabIndex = 39
        Me.lblJushoShoriUma2.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblJushoShoriUma2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriChaku2
        '
        Me.lblJushoShoriChaku2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriChaku2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriChaku2.Location = New System.Drawing.Point(720, 168)
        Me.lblJushoShoriChaku2.Name = "lblJushoShoriChaku2"
        Me.lblJushoShoriChaku2.Size = New System.Drawing.Size(31, 18)
        Me.lblJushoShoriChaku2.TabIndex = 38
        Me.lblJushoShoriChaku2.Text = "99着"
        Me.lblJushoShoriChaku2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriShussou2
        '
        Me.lblJushoShoriShussou2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriShussou2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriShussou2.Location = New System.Drawing.Point(662, 168)
        Me.lblJushoShoriShussou2.Name = "lblJushoShoriShussou2"
        Me.lblJushoShoriShussou2.Size = New System.Drawing.Size(55, 18)
        Me.lblJushoShoriShussou2.TabIndex = 37
        Me.lblJushoShoriShussou2.Text = "出走99頭"
        Me.lblJushoShoriShussou2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriUma1
        '
        Me.lblJushoShoriUma1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriUma1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriUma1.Location = New System.Drawing.Point(754, 150)
        Me.lblJushoShoriUma1.Name = "lblJushoShoriUma1"
        Me.lblJushoShoriUma1.Size = New System.Drawing.Size(223, 18)
        Me.lblJushoShoriUma1.TabIndex = 36
        Me.lblJushoShoriUma1.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblJushoShoriUma1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriChaku1
        '
        Me.lblJushoShoriChaku1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriChaku1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriChaku1.Location = New System.Drawing.Point(720, 150)
        Me.lblJushoShoriChaku1.Name = "lblJushoShoriChaku1"
        Me.lblJushoShoriChaku1.Size = New System.Drawing.Size(31, 18)
        Me.lblJushoShoriChaku1.TabIndex = 35
        Me.lblJushoShoriChaku1.Text = "99着"
        Me.lblJushoShoriChaku1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriShussou1
        '
        Me.lblJushoShoriShussou1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriShussou1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriShussou1.Location = New System.Drawing.Point(662, 150)
        Me.lblJushoShoriShussou1.Name = "lblJushoShoriShussou1"
        Me.lblJushoShoriShussou1.Size = New System.Drawing.Size(55, 18)
        Me.lblJushoShoriShussou1.TabIndex = 34
        Me.lblJushoShoriShussou1.Text = "出走99頭"
        Me.lblJushoShoriShussou1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(110, 42)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "[騎手]"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleHShoriHeichi
        '
        Me.lblTitleHShoriHeichi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHShoriHeichi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHShoriHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHShoriHeichi.Location = New System.Drawing.Point(10, 110)
        Me.lblTitleHShoriHeichi.Name = "lblTitleHShoriHeichi"
        Me.lblTitleHShoriHeichi.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleHShoriHeichi.TabIndex = 22
        Me.lblTitleHShoriHeichi.Text = "初勝利[平地]"
        Me.lblTitleHShoriHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriRace3
        '
        Me.lblJushoShoriRace3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriRace3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriRace3.Location = New System.Drawing.Point(232, 186)
        Me.lblJushoShoriRace3.Name = "lblJushoShoriRace3"
        Me.lblJushoShoriRace3.Size = New System.Drawing.Size(427, 18)
        Me.lblJushoShoriRace3.TabIndex = 33
        Me.lblJushoShoriRace3.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblJushoShoriRace3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriRace2
        '
        Me.lblJushoShoriRace2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriRace2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriRace2.Location = New System.Drawing.Point(232, 168)
        Me.lblJushoShoriRace2.Name = "lblJushoShoriRace2"
        Me.lblJushoShoriRace2.Size = New System.Drawing.Size(427, 18)
        Me.lblJushoShoriRace2.TabIndex = 31
        Me.lblJushoShoriRace2.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblJushoShoriRace2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriRace1
        '
        Me.lblJushoShoriRace1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriRace1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriRace1.Location = New System.Drawing.Point(232, 150)
        Me.lblJushoShoriRace1.Name = "lblJushoShoriRace1"
        Me.lblJushoShoriRace1.Size = New System.Drawing.Size(427, 18)
        Me.lblJushoShoriRace1.TabIndex = 29
        Me.lblJushoShoriRace1.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblJushoShoriRace1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriShogaiRace
        '
        Me.lblHShoriShogaiRace.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriShogaiRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriShogaiRace.Location = New System.Drawing.Point(232, 130)
        Me.lblHShoriShogaiRace.Name = "lblHShoriShogaiRace"
        Me.lblHShoriShogaiRace.Size = New System.Drawing.Size(427, 18)
        Me.lblHShoriShogaiRace.TabIndex = 26
        Me.lblHShoriShogaiRace.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblHShoriShogaiRace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHShoriHeichiRace
        '
        Me.lblHShoriHeichiRace.BackColor = System.Drawing.SystemColors.Control
        Me.lblHShoriHeichiRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHShoriHeichiRace.Location = New System.Drawing.Point(232, 110)
        Me.lblHShoriHeichiRace.Name = "lblHShoriHeichiRace"
        Me.lblHShoriHeichiRace.Size = New System.Drawing.Size(427, 18)
        Me.lblHShoriHeichiRace.TabIndex = 23
        Me.lblHShoriHeichiRace.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblHShoriHeichiRace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHShoriShogai
        '
        Me.lblTitleHShoriShogai.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHShoriShogai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHShoriShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHShoriShogai.Location = New System.Drawing.Point(10, 130)
        Me.lblTitleHShoriShogai.Name = "lblTitleHShoriShogai"
        Me.lblTitleHShoriShogai.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleHShoriShogai.TabIndex = 25
        Me.lblTitleHShoriShogai.Text = "　　　[障害]"
        Me.lblTitleHShoriShogai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHKijoShogai
        '
        Me.lblTitleHKijoShogai.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHKijoShogai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHKijoShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHKijoShogai.Location = New System.Drawing.Point(10, 90)
        Me.lblTitleHKijoShogai.Name = "lblTitleHKijoShogai"
        Me.lblTitleHKijoShogai.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleHKijoShogai.TabIndex = 19
        Me.lblTitleHKijoShogai.Text = "　　　[障害]"
        Me.lblTitleHKijoShogai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoShogaiRace
        '
        Me.lblHKijoShogaiRace.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoShogaiRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoShogaiRace.Location = New System.Drawing.Point(232, 90)
        Me.lblHKijoShogaiRace.Name = "lblHKijoShogaiRace"
        Me.lblHKijoShogaiRace.Size = New System.Drawing.Size(427, 18)
        Me.lblHKijoShogaiRace.TabIndex = 20
        Me.lblHKijoShogaiRace.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblHKijoShogaiRace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHKijoHeichiRace
        '
        Me.lblHKijoHeichiRace.BackColor = System.Drawing.SystemColors.Control
        Me.lblHKijoHeichiRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHKijoHeichiRace.Location = New System.Drawing.Point(232, 70)
        Me.lblHKijoHeichiRace.Name = "lblHKijoHeichiRace"
        Me.lblHKijoHeichiRace.Size = New System.Drawing.Size(427, 18)
        Me.lblHKijoHeichiRace.TabIndex = 17
        Me.lblHKijoHeichiRace.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblHKijoHeichiRace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleJushoShori
        '
        Me.lblTitleJushoShori.BackColor = System.Drawing.Color.Silver
        Me.lblTitleJushoShori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleJushoShori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleJushoShori.Location = New System.Drawing.Point(10, 150)
        Me.lblTitleJushoShori.Name = "lblTitleJushoShori"
        Me.lblTitleJushoShori.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleJushoShori.TabIndex = 28
        Me.lblTitleJushoShori.Text = "最近の重賞勝利"
        Me.lblTitleJushoShori.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHKijoHeichi
        '
        Me.lblTitleHKijoHeichi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHKijoHeichi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHKijoHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHKijoHeichi.Location = New System.Drawing.Point(10, 70)
        Me.lblTitleHKijoHeichi.Name = "lblTitleHKijoHeichi"
        Me.lblTitleHKijoHeichi.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleHKijoHeichi.TabIndex = 16
        Me.lblTitleHKijoHeichi.Text = "初騎乗[平地]"
        Me.lblTitleHKijoHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShikaku
        '
        Me.lblShikaku.BackColor = System.Drawing.SystemColors.Control
        Me.lblShikaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShikaku.Location = New System.Drawing.Point(893, 50)
        Me.lblShikaku.Name = "lblShikaku"
        Me.lblShikaku.Size = New System.Drawing.Size(53, 18)
        Me.lblShikaku.TabIndex = 15
        Me.lblShikaku.Text = "平・障"
        Me.lblShikaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleShikaku
        '
        Me.lblTitleShikaku.BackColor = System.Drawing.Color.Silver
        Me.lblTitleShikaku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleShikaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleShikaku.Location = New System.Drawing.Point(823, 50)
        Me.lblTitleShikaku.Name = "lblTitleShikaku"
        Me.lblTitleShikaku.Size = New System.Drawing.Size(67, 18)
        Me.lblTitleShikaku.TabIndex = 14
        Me.lblTitleShikaku.Text = "騎乗資格"
        Me.lblTitleShikaku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSetsumei01
        '
        Me.lblSetsumei01.BackColor = System.Drawing.SystemColors.Control
        Me.lblSetsumei01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblSetsumei01.Location = New System.Drawing.Point(626, 5)
        Me.lblSetsumei01.Name = "lblSetsumei01"
        Me.lblSetsumei01.Size = New System.Drawing.Size(354, 19)
        Me.lblSetsumei01.TabIndex = 3
        Me.lblSetsumei01.Text = "※騎手名の（）内は[☆:1Kg減 △◇:2Kg減 ▲:3Kg減 ★:4Kg減 ]"
        Me.lblSetsumei01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShozoku
        '
        Me.lblShozoku.BackColor = System.Drawing.SystemColors.Control
        Me.lblShozoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShozoku.Location = New System.Drawing.Point(497, 50)
        Me.lblShozoku.Name = "lblShozoku"
        Me.lblShozoku.Size = New System.Drawing.Size(137, 18)
        Me.lblShozoku.TabIndex = 11
        Me.lblShozoku.Text = "美浦"
        Me.lblShozoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleShozoku
        '
        Me.lblTitleShozoku.BackColor = System.Drawing.Color.Silver
        Me.lblTitleShozoku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleShozoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleShozoku.Location = New System.Drawing.Point(427, 50)
        Me.lblTitleShozoku.Name = "lblTitleShozoku"
        Me.lblTitleShozoku.Size = New System.Drawing.Size(67, 18)
        Me.lblTitleShozoku.TabIndex = 10
        Me.lblTitleShozoku.Text = "所属"
        Me.lblTitleShozoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChoukyoshi
        '
        Me.lblChoukyoshi.BackColor = System.Drawing.SystemColors.Control
        Me.lblChoukyoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChoukyoshi.Location = New System.Drawing.Point(755, 50)
        Me.lblChoukyoshi.Name = "lblChoukyoshi"
        Me.lblChoukyoshi.Size = New System.Drawing.Size(65, 18)
        Me.lblChoukyoshi.TabIndex = 13
        Me.lblChoukyoshi.Text = "調教師名"
        Me.lblChoukyoshi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleChoukyoshi
        '
        Me.lblTitleChoukyoshi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleChoukyoshi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleChoukyoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleChoukyoshi.Location = New System.Drawing.Point(637, 50)
        Me.lblTitleChoukyoshi.Name = "lblTitleChoukyoshi"
        Me.lblTitleChoukyoshi.Size = New System.Drawing.Size(115, 18)
        Me.lblTitleChoukyoshi.TabIndex = 12
        Me.lblTitleChoukyoshi.Text = "所属調教師[略称]"
        Me.lblTitleChoukyoshi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSex
        '
        Me.lblSex.BackColor = System.Drawing.SystemColors.Control
        Me.lblSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSex.Location = New System.Drawing.Point(395, 50)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(29, 18)
        Me.lblSex.TabIndex = 9
        Me.lblSex.Text = "男"
        Me.lblSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleSex
        '
        Me.lblTitleSex.BackColor = System.Drawing.Color.Silver
        Me.lblTitleSex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleSex.Location = New System.Drawing.Point(349, 50)
        Me.lblTitleSex.Name = "lblTitleSex"
        Me.lblTitleSex.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleSex.TabIndex = 8
        Me.lblTitleSex.Text = "性別"
        Me.lblTitleSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBirthDate
        '
        Me.lblBirthDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblBirthDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBirthDate.Location = New System.Drawing.Point(269, 50)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Size = New System.Drawing.Size(77, 18)
        Me.lblBirthDate.TabIndex = 7
        Me.lblBirthDate.Text = "YYYY/MM/DD"
        Me.lblBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleBirthDate
        '
        Me.lblTitleBirthDate.BackColor = System.Drawing.Color.Silver
        Me.lblTitleBirthDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleBirthDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleBirthDate.Location = New System.Drawing.Point(199, 50)
        Me.lblTitleBirthDate.Name = "lblTitleBirthDate"
        Me.lblTitleBirthDate.Size = New System.Drawing.Size(67, 18)
        Me.lblTitleBirthDate.TabIndex = 6
        Me.lblTitleBirthDate.Text = "生年月日"
        Me.lblTitleBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNameEng
        '
        Me.lblNameEng.BackColor = System.Drawing.SystemColors.Control
        Me.lblNameEng.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNameEng.Location = New System.Drawing.Point(118, 29)
        Me.lblNameEng.Name = "lblNameEng"
        Me.lblNameEng.Size = New System.Drawing.Size(497, 18)
        Me.lblNameEng.TabIndex = 2
        Me.lblNameEng.Text = "KishuNameXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblNameEng.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssueDate
        '
        Me.lblIssueDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblIssueDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIssueDate.Location = New System.Drawing.Point(116, 50)
        Me.lblIssueDate.Name = "lblIssueDate"
        Me.lblIssueDate.Size = New System.Drawing.Size(80, 18)
        Me.lblIssueDate.TabIndex = 5
        Me.lblIssueDate.Text = "YYYY/MM/DD"
        Me.lblIssueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(113, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(493, 21)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "騎手名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮ（☆）"
        '
        'lblTitleIssueDate
        '
        Me.lblTitleIssueDate.BackColor = System.Drawing.Color.Silver
        Me.lblTitleIssueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleIssueDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleIssueDate.Location = New System.Drawing.Point(10, 50)
        Me.lblTitleIssueDate.Name = "lblTitleIssueDate"
        Me.lblTitleIssueDate.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleIssueDate.TabIndex = 4
        Me.lblTitleIssueDate.Text = "騎手免許交付"
        Me.lblTitleIssueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDBS0030
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlHeader)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0030"
        Me.Text = "騎手"
        Me.pnlBody.ResumeLayout(False)
        Me.pnlSeiseki.ResumeLayout(False)
        Me.pnlKakuSeiseki.ResumeLayout(False)
        Me.pnlHon.ResumeLayout(False)
        Me.spcHon.Panel1.ResumeLayout(False)
        CType(Me.spcHon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcHon.ResumeLayout(False)
        Me.pnlZen.ResumeLayout(False)
        Me.spcZen.Panel1.ResumeLayout(False)
        CType(Me.spcZen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcZen.ResumeLayout(False)
        Me.pnlRui.ResumeLayout(False)
        Me.spcRui.Panel1.ResumeLayout(False)
        CType(Me.spcRui, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcRui.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlKihon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
