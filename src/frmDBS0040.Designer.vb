<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0040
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
        Me.TlpBtn = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.lblJushoShoriUma3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriUma2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriUma1 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriChaku3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriChaku2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriChaku1 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriShussou3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriShussou2 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitle = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriRace3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriRace2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriShussou1 = New AMSControl.AMSLabel(Me.components)
        Me.lblJushoShoriRace1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleJushoShori = New AMSControl.AMSLabel(Me.components)
        Me.lblShozoku = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleShozoku = New AMSControl.AMSLabel(Me.components)
        Me.lblSex = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleSex = New AMSControl.AMSLabel(Me.components)
        Me.lblBirthDate = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleBirthDate = New AMSControl.AMSLabel(Me.components)
        Me.lblNameEng = New AMSControl.AMSLabel(Me.components)
        Me.lblIssueDate = New AMSControl.AMSLabel(Me.components)
        Me.lblName = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleIssueDate = New AMSControl.AMSLabel(Me.components)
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
        Me.pnlBody.Location = New System.Drawing.Point(0, 156)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1008, 424)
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
        Me.pnlHon.TabIndex = 1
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
        Me.pnlZen.TabIndex = 2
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
        Me.pnlRui.Location = New System.Drawing.Point(545, 5)
        Me.pnlRui.Name = "pnlRui"
        Me.pnlRui.Size = New System.Drawing.Size(260, 200)
        Me.pnlRui.TabIndex = 0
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
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 156)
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
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriUma3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriUma2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriUma1)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriChaku3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriChaku2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriChaku1)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriShussou3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriShussou2)
        Me.pnlKihon.Controls.Add(Me.lblTitle)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriRace3)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriRace2)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriShussou1)
        Me.pnlKihon.Controls.Add(Me.lblJushoShoriRace1)
        Me.pnlKihon.Controls.Add(Me.lblTitleJushoShori)
        Me.pnlKihon.Controls.Add(Me.lblShozoku)
        Me.pnlKihon.Controls.Add(Me.lblTitleShozoku)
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
        Me.pnlKihon.Size = New System.Drawing.Size(984, 131)
        Me.pnlKihon.TabIndex = 2
        '
        'lblJushoShoriGrade3
        '
        Me.lblJushoShoriGrade3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriGrade3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriGrade3.Location = New System.Drawing.Point(186, 106)
        Me.lblJushoShoriGrade3.Name = "lblJushoShoriGrade3"
        Me.lblJushoShoriGrade3.Size = New System.Drawing.Size(43, 18)
        Me.lblJushoShoriGrade3.TabIndex = 25
        Me.lblJushoShoriGrade3.Text = "XXXXXX"
        Me.lblJushoShoriGrade3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriDate3
        '
        Me.lblJushoShoriDate3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriDate3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriDate3.Location = New System.Drawing.Point(116, 106)
        Me.lblJushoShoriDate3.Name = "lblJushoShoriDate3"
        Me.lblJushoShoriDate3.Size = New System.Drawing.Size(67, 18)
        Me.lblJushoShoriDate3.TabIndex = 24
        Me.lblJushoShoriDate3.Text = "YYYY/MM/DD"
        Me.lblJushoShoriDate3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriGrade2
        '
        Me.lblJushoShoriGrade2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriGrade2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriGrade2.Location = New System.Drawing.Point(186, 88)
        Me.lblJushoShoriGrade2.Name = "lblJushoShoriGrade2"
        Me.lblJushoShoriGrade2.Size = New System.Drawing.Size(43, 18)
        Me.lblJushoShoriGrade2.TabIndex = 19
        Me.lblJushoShoriGrade2.Text = "XXXXXX"
        Me.lblJushoShoriGrade2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriDate2
        '
        Me.lblJushoShoriDate2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriDate2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriDate2.Location = New System.Drawing.Point(116, 88)
        Me.lblJushoShoriDate2.Name = "lblJushoShoriDate2"
        Me.lblJushoShoriDate2.Size = New System.Drawing.Size(67, 18)
        Me.lblJushoShoriDate2.TabIndex = 18
        Me.lblJushoShoriDate2.Text = "YYYY/MM/DD"
        Me.lblJushoShoriDate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriGrade1
        '
        Me.lblJushoShoriGrade1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriGrade1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriGrade1.Location = New System.Drawing.Point(186, 70)
        Me.lblJushoShoriGrade1.Name = "lblJushoShoriGrade1"
        Me.lblJushoShoriGrade1.Size = New System.Drawing.Size(43, 18)
        Me.lblJushoShoriGrade1.TabIndex = 13
        Me.lblJushoShoriGrade1.Text = "XXXXXX"
        Me.lblJushoShoriGrade1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriDate1
        '
        Me.lblJushoShoriDate1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriDate1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriDate1.Location = New System.Drawing.Point(116, 70)
        Me.lblJushoShoriDate1.Name = "lblJushoShoriDate1"
        Me.lblJushoShoriDate1.Size = New System.Drawing.Size(67, 18)
        Me.lblJushoShoriDate1.TabIndex = 12
        Me.lblJushoShoriDate1.Text = "YYYY/MM/DD"
        Me.lblJushoShoriDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriUma3
        '
        Me.lblJushoShoriUma3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriUma3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriUma3.Location = New System.Drawing.Point(754, 106)
        Me.lblJushoShoriUma3.Name = "lblJushoShoriUma3"
        Me.lblJushoShoriUma3.Size = New System.Drawing.Size(223, 18)
        Me.lblJushoShoriUma3.TabIndex = 29
        Me.lblJushoShoriUma3.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblJushoShoriUma3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriUma2
        '
        Me.lblJushoShoriUma2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriUma2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriUma2.Location = New System.Drawing.Point(754, 88)
        Me.lblJushoShoriUma2.Name = "lblJushoShoriUma2"
        Me.lblJushoShoriUma2.Size = New System.Drawing.Size(223, 18)
        Me.lblJushoShoriUma2.TabIndex = 23
        Me.lblJushoShoriUma2.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblJushoShoriUma2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriUma1
        '
        Me.lblJushoShoriUma1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriUma1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriUma1.Location = New System.Drawing.Point(754, 70)
        Me.lblJushoShoriUma1.Name = "lblJushoShoriUma1"
        Me.lblJushoShoriUma1.Size = New System.Drawing.Size(223, 18)
        Me.lblJushoShoriUma1.TabIndex = 17
        Me.lblJushoShoriUma1.Text = "馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblJushoShoriUma1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriChaku3
        '
        Me.lblJushoShoriChaku3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriChaku3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriChaku3.Location = New System.Drawing.Point(720, 106)
        Me.lblJushoShoriChaku3.Name = "lblJushoShoriChaku3"
        Me.lblJushoShoriChaku3.Size = New System.Drawing.Size(31, 18)
        Me.lblJushoShoriChaku3.TabIndex = 28
        Me.lblJushoShoriChaku3.Text = "99着"
        Me.lblJushoShoriChaku3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriChaku2
        '
        Me.lblJushoShoriChaku2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriChaku2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriChaku2.Location = New System.Drawing.Point(720, 88)
        Me.lblJushoShoriChaku2.Name = "lblJushoShoriChaku2"
        Me.lblJushoShoriChaku2.Size = New System.Drawing.Size(31, 18)
        Me.lblJushoShoriChaku2.TabIndex = 22
        Me.lblJushoShoriChaku2.Text = "99着"
        Me.lblJushoShoriChaku2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriChaku1
        '
        Me.lblJushoShoriChaku1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriChaku1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriChaku1.Location = New System.Drawing.Point(720, 70)
        Me.lblJushoShoriChaku1.Name = "lblJushoShoriChaku1"
        Me.lblJushoShoriChaku1.Size = New System.Drawing.Size(31, 18)
        Me.lblJushoShoriChaku1.TabIndex = 16
        Me.lblJushoShoriChaku1.Text = "99着"
        Me.lblJushoShoriChaku1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriShussou3
        '
        Me.lblJushoShoriShussou3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriShussou3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriShussou3.Location = New System.Drawing.Point(662, 106)
        Me.lblJushoShoriShussou3.Name = "lblJushoShoriShussou3"
        Me.lblJushoShoriShussou3.Size = New System.Drawing.Size(55, 18)
        Me.lblJushoShoriShussou3.TabIndex = 27
        Me.lblJushoShoriShussou3.Text = "出走99頭"
        Me.lblJushoShoriShussou3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriShussou2
        '
        Me.lblJushoShoriShussou2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriShussou2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriShussou2.Location = New System.Drawing.Point(662, 88)
        Me.lblJushoShoriShussou2.Name = "lblJushoShoriShussou2"
        Me.lblJushoShoriShussou2.Size = New System.Drawing.Size(55, 18)
        Me.lblJushoShoriShussou2.TabIndex = 21
        Me.lblJushoShoriShussou2.Text = "出走99頭"
        Me.lblJushoShoriShussou2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(110, 42)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "[調教師]"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJushoShoriRace3
        '
        Me.lblJushoShoriRace3.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriRace3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriRace3.Location = New System.Drawing.Point(232, 106)
        Me.lblJushoShoriRace3.Name = "lblJushoShoriRace3"
        Me.lblJushoShoriRace3.Size = New System.Drawing.Size(427, 18)
        Me.lblJushoShoriRace3.TabIndex = 26
        Me.lblJushoShoriRace3.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblJushoShoriRace3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriRace2
        '
        Me.lblJushoShoriRace2.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriRace2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriRace2.Location = New System.Drawing.Point(232, 88)
        Me.lblJushoShoriRace2.Name = "lblJushoShoriRace2"
        Me.lblJushoShoriRace2.Size = New System.Drawing.Size(427, 18)
        Me.lblJushoShoriRace2.TabIndex = 20
        Me.lblJushoShoriRace2.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblJushoShoriRace2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriShussou1
        '
        Me.lblJushoShoriShussou1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriShussou1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriShussou1.Location = New System.Drawing.Point(662, 70)
        Me.lblJushoShoriShussou1.Name = "lblJushoShoriShussou1"
        Me.lblJushoShoriShussou1.Size = New System.Drawing.Size(55, 18)
        Me.lblJushoShoriShussou1.TabIndex = 15
        Me.lblJushoShoriShussou1.Text = "出走99頭"
        Me.lblJushoShoriShussou1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJushoShoriRace1
        '
        Me.lblJushoShoriRace1.BackColor = System.Drawing.SystemColors.Control
        Me.lblJushoShoriRace1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJushoShoriRace1.Location = New System.Drawing.Point(232, 70)
        Me.lblJushoShoriRace1.Name = "lblJushoShoriRace1"
        Me.lblJushoShoriRace1.Size = New System.Drawing.Size(427, 18)
        Me.lblJushoShoriRace1.TabIndex = 14
        Me.lblJushoShoriRace1.Text = "99R 第99回 ＮＮ 99日目 レース名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ."
        Me.lblJushoShoriRace1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleJushoShori
        '
        Me.lblTitleJushoShori.BackColor = System.Drawing.Color.Silver
        Me.lblTitleJushoShori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleJushoShori.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleJushoShori.Location = New System.Drawing.Point(10, 70)
        Me.lblTitleJushoShori.Name = "lblTitleJushoShori"
        Me.lblTitleJushoShori.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleJushoShori.TabIndex = 11
        Me.lblTitleJushoShori.Text = "最近の重賞勝利"
        Me.lblTitleJushoShori.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShozoku
        '
        Me.lblShozoku.BackColor = System.Drawing.SystemColors.Control
        Me.lblShozoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShozoku.Location = New System.Drawing.Point(497, 50)
        Me.lblShozoku.Name = "lblShozoku"
        Me.lblShozoku.Size = New System.Drawing.Size(137, 18)
        Me.lblShozoku.TabIndex = 10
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
        Me.lblTitleShozoku.TabIndex = 9
        Me.lblTitleShozoku.Text = "所属"
        Me.lblTitleShozoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSex
        '
        Me.lblSex.BackColor = System.Drawing.SystemColors.Control
        Me.lblSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSex.Location = New System.Drawing.Point(395, 50)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(29, 18)
        Me.lblSex.TabIndex = 8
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
        Me.lblTitleSex.TabIndex = 7
        Me.lblTitleSex.Text = "性別"
        Me.lblTitleSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBirthDate
        '
        Me.lblBirthDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblBirthDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBirthDate.Location = New System.Drawing.Point(269, 50)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Size = New System.Drawing.Size(80, 18)
        Me.lblBirthDate.TabIndex = 6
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
        Me.lblTitleBirthDate.TabIndex = 5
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
        Me.lblNameEng.Text = "ChokyoshiNameXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblNameEng.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssueDate
        '
        Me.lblIssueDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblIssueDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIssueDate.Location = New System.Drawing.Point(116, 50)
        Me.lblIssueDate.Name = "lblIssueDate"
        Me.lblIssueDate.Size = New System.Drawing.Size(80, 18)
        Me.lblIssueDate.TabIndex = 4
        Me.lblIssueDate.Text = "YYYY/MM/DD"
        Me.lblIssueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(113, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(424, 21)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "調教師名ＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        '
        'lblTitleIssueDate
        '
        Me.lblTitleIssueDate.BackColor = System.Drawing.Color.Silver
        Me.lblTitleIssueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleIssueDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleIssueDate.Location = New System.Drawing.Point(10, 50)
        Me.lblTitleIssueDate.Name = "lblTitleIssueDate"
        Me.lblTitleIssueDate.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleIssueDate.TabIndex = 3
        Me.lblTitleIssueDate.Text = "調教師免許交付"
        Me.lblTitleIssueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDBS0040
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlHeader)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0040"
        Me.Text = "調教師"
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
    Friend WithEvents pnlHeader As AMSControl.AMSPanel
    Friend WithEvents pnlKihon As AMSControl.AMSPanel
    Friend WithEvents lblBirthDate As AMSControl.AMSLabel
    Friend WithEvents lblTitleBirthDate As AMSControl.AMSLabel
    Friend WithEvents lblNameEng As AMSControl.AMSLabel
    Friend WithEvents lblIssueDate As AMSControl.AMSLabel
    Friend WithEvents lblName As AMSControl.AMSLabel
    Friend WithEvents lblTitleIssueDate As AMSControl.AMSLabel
    Friend WithEvents pnlBody As AMSControl.AMSPanel
    Friend WithEvents lblMakeDate As AMSControl.AMSLabel
    Friend WithEvents lblTitleSex As AMSControl.AMSLabel
    Friend WithEvents lblTitleShozoku As AMSControl.AMSLabel
    Friend WithEvents lblSex As AMSControl.AMSLabel
    Friend WithEvents lblShozoku As AMSControl.AMSLabel
    Friend WithEvents lblDelDate As AMSControl.AMSLabel
    Friend WithEvents pnlSeiseki As AMSControl.AMSPanel
    Friend WithEvents pnlKakuSeiseki As AMSControl.AMSPanel
    Friend WithEvents pnlHon As AMSControl.AMSPanel
    Friend WithEvents spcHon As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlZen As AMSControl.AMSPanel
    Friend WithEvents spcZen As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlRui As AMSControl.AMSPanel
    Friend WithEvents spcRui As System.Windows.Forms.SplitContainer
    Friend WithEvents lblJushoShoriRace3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriRace2 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriShussou1 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriRace1 As AMSControl.AMSLabel
    Friend WithEvents lblTitleJushoShori As AMSControl.AMSLabel
    Friend WithEvents lblTitle As AMSControl.AMSLabel
    Friend WithEvents TlpBtn As System.Windows.Forms.ToolTip
    Friend WithEvents btnHon As AMSControl.AMSButton
    Friend WithEvents btnZen As AMSControl.AMSButton
    Friend WithEvents btnRui As AMSControl.AMSButton
    Friend WithEvents btnHonHeichi As AMSControl.AMSButton
    Friend WithEvents btnHonShogai As AMSControl.AMSButton
    Friend WithEvents btnHonKyori As AMSControl.AMSButton
    Friend WithEvents btnZenHeichi As AMSControl.AMSButton
    Friend WithEvents btnZenShogai As AMSControl.AMSButton
    Friend WithEvents btnZenKyori As AMSControl.AMSButton
    Friend WithEvents btnRuiHeichi As AMSControl.AMSButton
    Friend WithEvents btnRuiShogai As AMSControl.AMSButton
    Friend WithEvents btnRuiKyori As AMSControl.AMSButton
    Friend WithEvents lblJushoShoriChaku1 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriUma1 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriUma2 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriChaku2 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriShussou2 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriUma3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriChaku3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriShussou3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriDate1 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriGrade1 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriGrade3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriDate3 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriGrade2 As AMSControl.AMSLabel
    Friend WithEvents lblJushoShoriDate2 As AMSControl.AMSLabel
End Class
