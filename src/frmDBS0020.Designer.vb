<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0020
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
        Me.pnlBody = New AMSControl.AMSPanel(Me.components)
        Me.pnlJoho = New AMSControl.AMSPanel(Me.components)
        Me.btnRace = New AMSControl.AMSButton(Me.components)
        Me.btnChakuJotai = New AMSControl.AMSButton(Me.components)
        Me.btnChakuBaba = New AMSControl.AMSButton(Me.components)
        Me.btnChaku = New AMSControl.AMSButton(Me.components)
        Me.btnKetto = New AMSControl.AMSButton(Me.components)
        Me.pnlKakuJoho = New AMSControl.AMSPanel(Me.components)
        Me.pnlRace = New AMSControl.AMSPanel(Me.components)
        Me.spcRace = New System.Windows.Forms.SplitContainer()
        Me.pnlChakuJotai = New AMSControl.AMSPanel(Me.components)
        Me.spcChakuJotai = New System.Windows.Forms.SplitContainer()
        Me.pnlChakuBaba = New AMSControl.AMSPanel(Me.components)
        Me.spcChakuBaba = New System.Windows.Forms.SplitContainer()
        Me.pnlChaku = New AMSControl.AMSPanel(Me.components)
        Me.spcChaku = New System.Windows.Forms.SplitContainer()
        Me.pnlKetto = New AMSControl.AMSPanel(Me.components)
        Me.spcKetto = New System.Windows.Forms.SplitContainer()
        Me.pnlHeader = New AMSControl.AMSPanel(Me.components)
        Me.lblMakeDate = New AMSControl.AMSLabel(Me.components)
        Me.lblDelDate = New AMSControl.AMSLabel(Me.components)
        Me.pnlKihon = New AMSControl.AMSPanel(Me.components)
        Me.lblTitle = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel2 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleShokinShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblTokuShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleTokuShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshouShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblFukaShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleFukaShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHonshouShogai = New AMSControl.AMSLabel(Me.components)
        Me.lblTokuHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleTokuHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblHonshouHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblFukaHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleFukaHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHonshouHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleShokinHeichi = New AMSControl.AMSLabel(Me.components)
        Me.lblOrigin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleOrigin = New AMSControl.AMSLabel(Me.components)
        Me.lblSanchi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleSanchi = New AMSControl.AMSLabel(Me.components)
        Me.lblBreeder = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleBreeder = New AMSControl.AMSLabel(Me.components)
        Me.lblShozoku = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleShozoku = New AMSControl.AMSLabel(Me.components)
        Me.lblKeiro = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleKeiro = New AMSControl.AMSLabel(Me.components)
        Me.lblChoukyoshi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleChoukyoshi = New AMSControl.AMSLabel(Me.components)
        Me.lblHinsyu = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHinsyu = New AMSControl.AMSLabel(Me.components)
        Me.lblSex = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleSex = New AMSControl.AMSLabel(Me.components)
        Me.lblBirthDate = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleBirthDate = New AMSControl.AMSLabel(Me.components)
        Me.lblIssueDate = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleIssueDate = New AMSControl.AMSLabel(Me.components)
        Me.lblBanushi = New AMSControl.AMSLabel(Me.components)
        Me.lblNameEng = New AMSControl.AMSLabel(Me.components)
        Me.lblName = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleBanushi = New AMSControl.AMSLabel(Me.components)
        Me.pnlBody.SuspendLayout()
        Me.pnlJoho.SuspendLayout()
        Me.pnlKakuJoho.SuspendLayout()
        Me.pnlRace.SuspendLayout()
        CType(Me.spcRace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcRace.SuspendLayout()
        Me.pnlChakuJotai.SuspendLayout()
        CType(Me.spcChakuJotai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcChakuJotai.SuspendLayout()
        Me.pnlChakuBaba.SuspendLayout()
        CType(Me.spcChakuBaba, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcChakuBaba.SuspendLayout()
        Me.pnlChaku.SuspendLayout()
        CType(Me.spcChaku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcChaku.SuspendLayout()
        Me.pnlKetto.SuspendLayout()
        CType(Me.spcKetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcKetto.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlKihon.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.pnlJoho)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlBody.Location = New System.Drawing.Point(0, 199)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1008, 381)
        Me.pnlBody.TabIndex = 1
        '
        'pnlJoho
        '
        Me.pnlJoho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlJoho.Controls.Add(Me.btnRace)
        Me.pnlJoho.Controls.Add(Me.btnChakuJotai)
        Me.pnlJoho.Controls.Add(Me.btnChakuBaba)
        Me.pnlJoho.Controls.Add(Me.btnChaku)
        Me.pnlJoho.Controls.Add(Me.btnKetto)
        Me.pnlJoho.Controls.Add(Me.pnlKakuJoho)
        Me.pnlJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlJoho.Location = New System.Drawing.Point(12, 6)
        Me.pnlJoho.Name = "pnlJoho"
        Me.pnlJoho.Size = New System.Drawing.Size(984, 363)
        Me.pnlJoho.TabIndex = 0
        '
        'btnRace
        '
        Me.btnRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnRace.Location = New System.Drawing.Point(10, 113)
        Me.btnRace.Name = "btnRace"
        Me.btnRace.Size = New System.Drawing.Size(115, 23)
        Me.btnRace.TabIndex = 4
        Me.btnRace.Text = "競走結果"
        Me.btnRace.UseVisualStyleBackColor = True
        '
        'btnChakuJotai
        '
        Me.btnChakuJotai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnChakuJotai.Location = New System.Drawing.Point(10, 86)
        Me.btnChakuJotai.Name = "btnChakuJotai"
        Me.btnChakuJotai.Size = New System.Drawing.Size(115, 23)
        Me.btnChakuJotai.TabIndex = 3
        Me.btnChakuJotai.Text = "馬場状態別着回数"
        Me.btnChakuJotai.UseVisualStyleBackColor = True
        '
        'btnChakuBaba
        '
        Me.btnChakuBaba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnChakuBaba.Location = New System.Drawing.Point(10, 59)
        Me.btnChakuBaba.Name = "btnChakuBaba"
        Me.btnChakuBaba.Size = New System.Drawing.Size(115, 23)
        Me.btnChakuBaba.TabIndex = 2
        Me.btnChakuBaba.Text = "馬場別着回数"
        Me.btnChakuBaba.UseVisualStyleBackColor = True
        '
        'btnChaku
        '
        Me.btnChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnChaku.Location = New System.Drawing.Point(10, 32)
        Me.btnChaku.Name = "btnChaku"
        Me.btnChaku.Size = New System.Drawing.Size(115, 23)
        Me.btnChaku.TabIndex = 1
        Me.btnChaku.Text = "着回数"
        Me.btnChaku.UseVisualStyleBackColor = True
        '
        'btnKetto
        '
        Me.btnKetto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnKetto.Location = New System.Drawing.Point(10, 5)
        Me.btnKetto.Name = "btnKetto"
        Me.btnKetto.Size = New System.Drawing.Size(115, 23)
        Me.btnKetto.TabIndex = 0
        Me.btnKetto.Text = "３代血統情報"
        Me.btnKetto.UseVisualStyleBackColor = True
        '
        'pnlKakuJoho
        '
        Me.pnlKakuJoho.Controls.Add(Me.pnlRace)
        Me.pnlKakuJoho.Controls.Add(Me.pnlChakuJotai)
        Me.pnlKakuJoho.Controls.Add(Me.pnlChakuBaba)
        Me.pnlKakuJoho.Controls.Add(Me.pnlChaku)
        Me.pnlKakuJoho.Controls.Add(Me.pnlKetto)
        Me.pnlKakuJoho.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlKakuJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKakuJoho.Location = New System.Drawing.Point(134, 0)
        Me.pnlKakuJoho.Name = "pnlKakuJoho"
        Me.pnlKakuJoho.Size = New System.Drawing.Size(848, 361)
        Me.pnlKakuJoho.TabIndex = 5
        '
        'pnlRace
        '
        Me.pnlRace.Controls.Add(Me.spcRace)
        Me.pnlRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlRace.Location = New System.Drawing.Point(680, 5)
        Me.pnlRace.Name = "pnlRace"
        Me.pnlRace.Size = New System.Drawing.Size(150, 200)
        Me.pnlRace.TabIndex = 4
        '
        'spcRace
        '
        Me.spcRace.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcRace.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcRace.Location = New System.Drawing.Point(0, 0)
        Me.spcRace.Name = "spcRace"
        Me.spcRace.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcRace.Panel1
        '
        Me.spcRace.Panel1.AutoScroll = True
        Me.spcRace.Panel1Collapsed = True
        Me.spcRace.Panel1MinSize = 0
        '
        'spcRace.Panel2
        '
        Me.spcRace.Panel2MinSize = 0
        Me.spcRace.Size = New System.Drawing.Size(148, 180)
        Me.spcRace.SplitterDistance = 30
        Me.spcRace.SplitterWidth = 1
        Me.spcRace.TabIndex = 0
        '
        'pnlChakuJotai
        '
        Me.pnlChakuJotai.Controls.Add(Me.spcChakuJotai)
        Me.pnlChakuJotai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlChakuJotai.Location = New System.Drawing.Point(510, 5)
        Me.pnlChakuJotai.Name = "pnlChakuJotai"
        Me.pnlChakuJotai.Size = New System.Drawing.Size(150, 200)
        Me.pnlChakuJotai.TabIndex = 3
        '
        'spcChakuJotai
        '
        Me.spcChakuJotai.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcChakuJotai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcChakuJotai.Location = New System.Drawing.Point(0, 0)
        Me.spcChakuJotai.Name = "spcChakuJotai"
        Me.spcChakuJotai.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcChakuJotai.Panel1
        '
        Me.spcChakuJotai.Panel1.AutoScroll = True
        Me.spcChakuJotai.Panel1Collapsed = True
        Me.spcChakuJotai.Panel1MinSize = 0
        '
        'spcChakuJotai.Panel2
        '
        Me.spcChakuJotai.Panel2MinSize = 0
        Me.spcChakuJotai.Size = New System.Drawing.Size(148, 180)
        Me.spcChakuJotai.SplitterDistance = 30
        Me.spcChakuJotai.SplitterWidth = 1
        Me.spcChakuJotai.TabIndex = 0
        '
        'pnlChakuBaba
        '
        Me.pnlChakuBaba.Controls.Add(Me.spcChakuBaba)
        Me.pnlChakuBaba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlChakuBaba.Location = New System.Drawing.Point(340, 5)
        Me.pnlChakuBaba.Name = "pnlChakuBaba"
        Me.pnlChakuBaba.Size = New System.Drawing.Size(150, 200)
        Me.pnlChakuBaba.TabIndex = 2
        '
        'spcChakuBaba
        '
        Me.spcChakuBaba.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcChakuBaba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcChakuBaba.Location = New System.Drawing.Point(0, 0)
        Me.spcChakuBaba.Name = "spcChakuBaba"
        Me.spcChakuBaba.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcChakuBaba.Panel1
        '
        Me.spcChakuBaba.Panel1.AutoScroll = True
        Me.spcChakuBaba.Panel1Collapsed = True
        Me.spcChakuBaba.Panel1MinSize = 0
        '
        'spcChakuBaba.Panel2
        '
        Me.spcChakuBaba.Panel2MinSize = 0
        Me.spcChakuBaba.Size = New System.Drawing.Size(148, 180)
        Me.spcChakuBaba.SplitterDistance = 30
        Me.spcChakuBaba.SplitterWidth = 1
        Me.spcChakuBaba.TabIndex = 0
        '
        'pnlChaku
        '
        Me.pnlChaku.Controls.Add(Me.spcChaku)
        Me.pnlChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlChaku.Location = New System.Drawing.Point(170, 5)
        Me.pnlChaku.Name = "pnlChaku"
        Me.pnlChaku.Size = New System.Drawing.Size(150, 200)
        Me.pnlChaku.TabIndex = 1
        '
        'spcChaku
        '
        Me.spcChaku.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcChaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcChaku.Location = New System.Drawing.Point(0, 0)
        Me.spcChaku.Name = "spcChaku"
        Me.spcChaku.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcChaku.Panel1
        '
        Me.spcChaku.Panel1.AutoScroll = True
        Me.spcChaku.Panel1Collapsed = True
        Me.spcChaku.Panel1MinSize = 0
        '
        'spcChaku.Panel2
        '
        Me.spcChaku.Panel2MinSize = 0
        Me.spcChaku.Size = New System.Drawing.Size(148, 180)
        Me.spcChaku.SplitterDistance = 30
        Me.spcChaku.SplitterWidth = 1
        Me.spcChaku.TabIndex = 0
        '
        'pnlKetto
        '
        Me.pnlKetto.Controls.Add(Me.spcKetto)
        Me.pnlKetto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKetto.Location = New System.Drawing.Point(5, 5)
        Me.pnlKetto.Name = "pnlKetto"
        Me.pnlKetto.Size = New System.Drawing.Size(150, 200)
        Me.pnlKetto.TabIndex = 0
        '
        'spcKetto
        '
        Me.spcKetto.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcKetto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.spcKetto.Location = New System.Drawing.Point(0, 0)
        Me.spcKetto.Name = "spcKetto"
        Me.spcKetto.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcKetto.Panel1
        '
        Me.spcKetto.Panel1.AutoScroll = True
        Me.spcKetto.Panel1Collapsed = True
        Me.spcKetto.Panel1MinSize = 0
        '
        'spcKetto.Panel2
        '
        Me.spcKetto.Panel2MinSize = 0
        Me.spcKetto.Size = New System.Drawing.Size(148, 180)
        Me.spcKetto.SplitterDistance = 30
        Me.spcKetto.SplitterWidth = 1
        Me.spcKetto.TabIndex = 0
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblMakeDate)
        Me.pnlHeader.Controls.Add(Me.lblDelDate)
        Me.pnlHeader.Controls.Add(Me.pnlKihon)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 199)
        Me.pnlHeader.TabIndex = 0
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
        'pnlKihon
        '
        Me.pnlKihon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKihon.Controls.Add(Me.lblTitle)
        Me.pnlKihon.Controls.Add(Me.AmsLabel2)
        Me.pnlKihon.Controls.Add(Me.AmsLabel1)
        Me.pnlKihon.Controls.Add(Me.lblTitleShokinShogai)
        Me.pnlKihon.Controls.Add(Me.lblTokuShogai)
        Me.pnlKihon.Controls.Add(Me.lblTitleTokuShogai)
        Me.pnlKihon.Controls.Add(Me.lblHonshouShogai)
        Me.pnlKihon.Controls.Add(Me.lblFukaShogai)
        Me.pnlKihon.Controls.Add(Me.lblTitleFukaShogai)
        Me.pnlKihon.Controls.Add(Me.lblTitleHonshouShogai)
        Me.pnlKihon.Controls.Add(Me.lblTokuHeichi)
        Me.pnlKihon.Controls.Add(Me.lblTitleTokuHeichi)
        Me.pnlKihon.Controls.Add(Me.lblHonshouHeichi)
        Me.pnlKihon.Controls.Add(Me.lblFukaHeichi)
        Me.pnlKihon.Controls.Add(Me.lblTitleFukaHeichi)
        Me.pnlKihon.Controls.Add(Me.lblTitleHonshouHeichi)
        Me.pnlKihon.Controls.Add(Me.lblTitleShokinHeichi)
        Me.pnlKihon.Controls.Add(Me.lblOrigin)
        Me.pnlKihon.Controls.Add(Me.lblTitleOrigin)
        Me.pnlKihon.Controls.Add(Me.lblSanchi)
        Me.pnlKihon.Controls.Add(Me.lblTitleSanchi)
        Me.pnlKihon.Controls.Add(Me.lblBreeder)
        Me.pnlKihon.Controls.Add(Me.lblTitleBreeder)
        Me.pnlKihon.Controls.Add(Me.lblShozoku)
        Me.pnlKihon.Controls.Add(Me.lblTitleShozoku)
        Me.pnlKihon.Controls.Add(Me.lblKeiro)
        Me.pnlKihon.Controls.Add(Me.lblTitleKeiro)
        Me.pnlKihon.Controls.Add(Me.lblChoukyoshi)
        Me.pnlKihon.Controls.Add(Me.lblTitleChoukyoshi)
        Me.pnlKihon.Controls.Add(Me.lblHinsyu)
        Me.pnlKihon.Controls.Add(Me.lblTitleHinsyu)
        Me.pnlKihon.Controls.Add(Me.lblSex)
        Me.pnlKihon.Controls.Add(Me.lblTitleSex)
        Me.pnlKihon.Controls.Add(Me.lblBirthDate)
        Me.pnlKihon.Controls.Add(Me.lblTitleBirthDate)
        Me.pnlKihon.Controls.Add(Me.lblIssueDate)
        Me.pnlKihon.Controls.Add(Me.lblTitleIssueDate)
        Me.pnlKihon.Controls.Add(Me.lblBanushi)
        Me.pnlKihon.Controls.Add(Me.lblNameEng)
        Me.pnlKihon.Controls.Add(Me.lblName)
        Me.pnlKihon.Controls.Add(Me.lblTitleBanushi)
        Me.pnlKihon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKihon.Location = New System.Drawing.Point(12, 25)
        Me.pnlKihon.Name = "pnlKihon"
        Me.pnlKihon.Size = New System.Drawing.Size(984, 174)
        Me.pnlKihon.TabIndex = 2
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(110, 42)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "[競走馬]"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AmsLabel2
        '
        Me.AmsLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel2.Location = New System.Drawing.Point(798, 5)
        Me.AmsLabel2.Name = "AmsLabel2"
        Me.AmsLabel2.Size = New System.Drawing.Size(178, 18)
        Me.AmsLabel2.TabIndex = 3
        Me.AmsLabel2.Text = "※競走馬名の後ろは馬記号"
        Me.AmsLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel1
        '
        Me.AmsLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel1.Location = New System.Drawing.Point(798, 26)
        Me.AmsLabel1.Name = "AmsLabel1"
        Me.AmsLabel1.Size = New System.Drawing.Size(178, 18)
        Me.AmsLabel1.TabIndex = 4
        Me.AmsLabel1.Text = "※競走馬欧名の () 内は生産国"
        Me.AmsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleShokinShogai
        '
        Me.lblTitleShokinShogai.BackColor = System.Drawing.Color.Silver
        Me.lblTitleShokinShogai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleShokinShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleShokinShogai.Location = New System.Drawing.Point(10, 150)
        Me.lblTitleShokinShogai.Name = "lblTitleShokinShogai"
        Me.lblTitleShokinShogai.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleShokinShogai.TabIndex = 34
        Me.lblTitleShokinShogai.Text = "　　　　[障害]"
        Me.lblTitleShokinShogai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTokuShogai
        '
        Me.lblTokuShogai.BackColor = System.Drawing.SystemColors.Control
        Me.lblTokuShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTokuShogai.Location = New System.Drawing.Point(581, 150)
        Me.lblTokuShogai.Name = "lblTokuShogai"
        Me.lblTokuShogai.Size = New System.Drawing.Size(119, 18)
        Me.lblTokuShogai.TabIndex = 40
        Me.lblTokuShogai.Text = "999,999,999,900円"
        Me.lblTokuShogai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleTokuShogai
        '
        Me.lblTitleTokuShogai.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleTokuShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleTokuShogai.Location = New System.Drawing.Point(526, 150)
        Me.lblTitleTokuShogai.Name = "lblTitleTokuShogai"
        Me.lblTitleTokuShogai.Size = New System.Drawing.Size(65, 18)
        Me.lblTitleTokuShogai.TabIndex = 39
        Me.lblTitleTokuShogai.Text = "収得賞金"
        Me.lblTitleTokuShogai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHonshouShogai
        '
        Me.lblHonshouShogai.BackColor = System.Drawing.SystemColors.Control
        Me.lblHonshouShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHonshouShogai.Location = New System.Drawing.Point(161, 150)
        Me.lblHonshouShogai.Name = "lblHonshouShogai"
        Me.lblHonshouShogai.Size = New System.Drawing.Size(119, 18)
        Me.lblHonshouShogai.TabIndex = 36
        Me.lblHonshouShogai.Text = "999,999,999,900円"
        Me.lblHonshouShogai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukaShogai
        '
        Me.lblFukaShogai.BackColor = System.Drawing.SystemColors.Control
        Me.lblFukaShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukaShogai.Location = New System.Drawing.Point(371, 150)
        Me.lblFukaShogai.Name = "lblFukaShogai"
        Me.lblFukaShogai.Size = New System.Drawing.Size(119, 18)
        Me.lblFukaShogai.TabIndex = 38
        Me.lblFukaShogai.Text = "999,999,999,900円"
        Me.lblFukaShogai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleFukaShogai
        '
        Me.lblTitleFukaShogai.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleFukaShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleFukaShogai.Location = New System.Drawing.Point(316, 150)
        Me.lblTitleFukaShogai.Name = "lblTitleFukaShogai"
        Me.lblTitleFukaShogai.Size = New System.Drawing.Size(65, 18)
        Me.lblTitleFukaShogai.TabIndex = 37
        Me.lblTitleFukaShogai.Text = "付加賞金"
        Me.lblTitleFukaShogai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHonshouShogai
        '
        Me.lblTitleHonshouShogai.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleHonshouShogai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHonshouShogai.Location = New System.Drawing.Point(116, 150)
        Me.lblTitleHonshouShogai.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTitleHonshouShogai.Name = "lblTitleHonshouShogai"
        Me.lblTitleHonshouShogai.Size = New System.Drawing.Size(53, 18)
        Me.lblTitleHonshouShogai.TabIndex = 35
        Me.lblTitleHonshouShogai.Text = "本賞金"
        Me.lblTitleHonshouShogai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTokuHeichi
        '
        Me.lblTokuHeichi.BackColor = System.Drawing.SystemColors.Control
        Me.lblTokuHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTokuHeichi.Location = New System.Drawing.Point(581, 130)
        Me.lblTokuHeichi.Name = "lblTokuHeichi"
        Me.lblTokuHeichi.Size = New System.Drawing.Size(119, 18)
        Me.lblTokuHeichi.TabIndex = 33
        Me.lblTokuHeichi.Text = "999,999,999,900円"
        Me.lblTokuHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleTokuHeichi
        '
        Me.lblTitleTokuHeichi.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleTokuHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleTokuHeichi.Location = New System.Drawing.Point(526, 130)
        Me.lblTitleTokuHeichi.Name = "lblTitleTokuHeichi"
        Me.lblTitleTokuHeichi.Size = New System.Drawing.Size(65, 18)
        Me.lblTitleTokuHeichi.TabIndex = 32
        Me.lblTitleTokuHeichi.Text = "収得賞金"
        Me.lblTitleTokuHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHonshouHeichi
        '
        Me.lblHonshouHeichi.BackColor = System.Drawing.SystemColors.Control
        Me.lblHonshouHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHonshouHeichi.Location = New System.Drawing.Point(161, 130)
        Me.lblHonshouHeichi.Name = "lblHonshouHeichi"
        Me.lblHonshouHeichi.Size = New System.Drawing.Size(119, 18)
        Me.lblHonshouHeichi.TabIndex = 29
        Me.lblHonshouHeichi.Text = "999,999,999,900円"
        Me.lblHonshouHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFukaHeichi
        '
        Me.lblFukaHeichi.BackColor = System.Drawing.SystemColors.Control
        Me.lblFukaHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFukaHeichi.Location = New System.Drawing.Point(371, 130)
        Me.lblFukaHeichi.Name = "lblFukaHeichi"
        Me.lblFukaHeichi.Size = New System.Drawing.Size(119, 18)
        Me.lblFukaHeichi.TabIndex = 31
        Me.lblFukaHeichi.Text = "999,999,999,900円"
        Me.lblFukaHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitleFukaHeichi
        '
        Me.lblTitleFukaHeichi.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleFukaHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleFukaHeichi.Location = New System.Drawing.Point(316, 130)
        Me.lblTitleFukaHeichi.Name = "lblTitleFukaHeichi"
        Me.lblTitleFukaHeichi.Size = New System.Drawing.Size(65, 18)
        Me.lblTitleFukaHeichi.TabIndex = 30
        Me.lblTitleFukaHeichi.Text = "付加賞金"
        Me.lblTitleFukaHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHonshouHeichi
        '
        Me.lblTitleHonshouHeichi.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitleHonshouHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHonshouHeichi.Location = New System.Drawing.Point(116, 130)
        Me.lblTitleHonshouHeichi.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTitleHonshouHeichi.Name = "lblTitleHonshouHeichi"
        Me.lblTitleHonshouHeichi.Size = New System.Drawing.Size(53, 18)
        Me.lblTitleHonshouHeichi.TabIndex = 28
        Me.lblTitleHonshouHeichi.Text = "本賞金"
        Me.lblTitleHonshouHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleShokinHeichi
        '
        Me.lblTitleShokinHeichi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleShokinHeichi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleShokinHeichi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleShokinHeichi.Location = New System.Drawing.Point(10, 130)
        Me.lblTitleShokinHeichi.Name = "lblTitleShokinHeichi"
        Me.lblTitleShokinHeichi.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleShokinHeichi.TabIndex = 27
        Me.lblTitleShokinHeichi.Text = "獲得賞金[平地]"
        Me.lblTitleShokinHeichi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrigin
        '
        Me.lblOrigin.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrigin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOrigin.Location = New System.Drawing.Point(116, 110)
        Me.lblOrigin.Name = "lblOrigin"
        Me.lblOrigin.Size = New System.Drawing.Size(401, 18)
        Me.lblOrigin.TabIndex = 26
        Me.lblOrigin.Text = "由来・・・ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblOrigin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleOrigin
        '
        Me.lblTitleOrigin.BackColor = System.Drawing.Color.Silver
        Me.lblTitleOrigin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleOrigin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleOrigin.Location = New System.Drawing.Point(10, 110)
        Me.lblTitleOrigin.Name = "lblTitleOrigin"
        Me.lblTitleOrigin.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleOrigin.TabIndex = 25
        Me.lblTitleOrigin.Text = "馬名の意味由来"
        Me.lblTitleOrigin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSanchi
        '
        Me.lblSanchi.BackColor = System.Drawing.SystemColors.Control
        Me.lblSanchi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSanchi.Location = New System.Drawing.Point(788, 70)
        Me.lblSanchi.Name = "lblSanchi"
        Me.lblSanchi.Size = New System.Drawing.Size(125, 18)
        Me.lblSanchi.TabIndex = 22
        Me.lblSanchi.Text = "産地名ＮＮＮＮＮＮ"
        Me.lblSanchi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleSanchi
        '
        Me.lblTitleSanchi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleSanchi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleSanchi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleSanchi.Location = New System.Drawing.Point(718, 70)
        Me.lblTitleSanchi.Name = "lblTitleSanchi"
        Me.lblTitleSanchi.Size = New System.Drawing.Size(67, 18)
        Me.lblTitleSanchi.TabIndex = 21
        Me.lblTitleSanchi.Text = "産地"
        Me.lblTitleSanchi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBreeder
        '
        Me.lblBreeder.BackColor = System.Drawing.SystemColors.Control
        Me.lblBreeder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBreeder.Location = New System.Drawing.Point(269, 70)
        Me.lblBreeder.Name = "lblBreeder"
        Me.lblBreeder.Size = New System.Drawing.Size(437, 18)
        Me.lblBreeder.TabIndex = 20
        Me.lblBreeder.Text = "生産者名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblBreeder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleBreeder
        '
        Me.lblTitleBreeder.BackColor = System.Drawing.Color.Silver
        Me.lblTitleBreeder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleBreeder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleBreeder.Location = New System.Drawing.Point(199, 70)
        Me.lblTitleBreeder.Name = "lblTitleBreeder"
        Me.lblTitleBreeder.Size = New System.Drawing.Size(67, 18)
        Me.lblTitleBreeder.TabIndex = 19
        Me.lblTitleBreeder.Text = "生産者"
        Me.lblTitleBreeder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShozoku
        '
        Me.lblShozoku.BackColor = System.Drawing.SystemColors.Control
        Me.lblShozoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShozoku.Location = New System.Drawing.Point(788, 50)
        Me.lblShozoku.Name = "lblShozoku"
        Me.lblShozoku.Size = New System.Drawing.Size(137, 18)
        Me.lblShozoku.TabIndex = 16
        Me.lblShozoku.Text = "美浦"
        Me.lblShozoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleShozoku
        '
        Me.lblTitleShozoku.BackColor = System.Drawing.Color.Silver
        Me.lblTitleShozoku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleShozoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleShozoku.Location = New System.Drawing.Point(718, 50)
        Me.lblTitleShozoku.Name = "lblTitleShozoku"
        Me.lblTitleShozoku.Size = New System.Drawing.Size(67, 18)
        Me.lblTitleShozoku.TabIndex = 15
        Me.lblTitleShozoku.Text = "所属"
        Me.lblTitleShozoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKeiro
        '
        Me.lblKeiro.BackColor = System.Drawing.SystemColors.Control
        Me.lblKeiro.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKeiro.Location = New System.Drawing.Point(662, 50)
        Me.lblKeiro.Name = "lblKeiro"
        Me.lblKeiro.Size = New System.Drawing.Size(53, 18)
        Me.lblKeiro.TabIndex = 14
        Me.lblKeiro.Text = "栃栗毛"
        Me.lblKeiro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleKeiro
        '
        Me.lblTitleKeiro.BackColor = System.Drawing.Color.Silver
        Me.lblTitleKeiro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleKeiro.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleKeiro.Location = New System.Drawing.Point(616, 50)
        Me.lblTitleKeiro.Name = "lblTitleKeiro"
        Me.lblTitleKeiro.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleKeiro.TabIndex = 13
        Me.lblTitleKeiro.Text = "毛色"
        Me.lblTitleKeiro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChoukyoshi
        '
        Me.lblChoukyoshi.BackColor = System.Drawing.SystemColors.Control
        Me.lblChoukyoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChoukyoshi.Location = New System.Drawing.Point(116, 70)
        Me.lblChoukyoshi.Name = "lblChoukyoshi"
        Me.lblChoukyoshi.Size = New System.Drawing.Size(65, 18)
        Me.lblChoukyoshi.TabIndex = 18
        Me.lblChoukyoshi.Text = "調教師名"
        Me.lblChoukyoshi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleChoukyoshi
        '
        Me.lblTitleChoukyoshi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleChoukyoshi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleChoukyoshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleChoukyoshi.Location = New System.Drawing.Point(10, 70)
        Me.lblTitleChoukyoshi.Name = "lblTitleChoukyoshi"
        Me.lblTitleChoukyoshi.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleChoukyoshi.TabIndex = 17
        Me.lblTitleChoukyoshi.Text = "調教師[略称]"
        Me.lblTitleChoukyoshi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinsyu
        '
        Me.lblHinsyu.BackColor = System.Drawing.SystemColors.Control
        Me.lblHinsyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHinsyu.Location = New System.Drawing.Point(398, 50)
        Me.lblHinsyu.Name = "lblHinsyu"
        Me.lblHinsyu.Size = New System.Drawing.Size(113, 18)
        Me.lblHinsyu.TabIndex = 10
        Me.lblHinsyu.Text = "サラブレッド系種"
        Me.lblHinsyu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHinsyu
        '
        Me.lblTitleHinsyu.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHinsyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHinsyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHinsyu.Location = New System.Drawing.Point(352, 50)
        Me.lblTitleHinsyu.Name = "lblTitleHinsyu"
        Me.lblTitleHinsyu.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleHinsyu.TabIndex = 9
        Me.lblTitleHinsyu.Text = "品種"
        Me.lblTitleHinsyu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSex
        '
        Me.lblSex.BackColor = System.Drawing.SystemColors.Control
        Me.lblSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSex.Location = New System.Drawing.Point(560, 50)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(53, 18)
        Me.lblSex.TabIndex = 12
        Me.lblSex.Text = "セン馬"
        Me.lblSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleSex
        '
        Me.lblTitleSex.BackColor = System.Drawing.Color.Silver
        Me.lblTitleSex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleSex.Location = New System.Drawing.Point(514, 50)
        Me.lblTitleSex.Name = "lblTitleSex"
        Me.lblTitleSex.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleSex.TabIndex = 11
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
        Me.lblBirthDate.TabIndex = 8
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
        Me.lblTitleBirthDate.TabIndex = 7
        Me.lblTitleBirthDate.Text = "生年月日"
        Me.lblTitleBirthDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssueDate
        '
        Me.lblIssueDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblIssueDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIssueDate.Location = New System.Drawing.Point(116, 50)
        Me.lblIssueDate.Name = "lblIssueDate"
        Me.lblIssueDate.Size = New System.Drawing.Size(80, 18)
        Me.lblIssueDate.TabIndex = 6
        Me.lblIssueDate.Text = "YYYY/MM/DD"
        Me.lblIssueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleIssueDate
        '
        Me.lblTitleIssueDate.BackColor = System.Drawing.Color.Silver
        Me.lblTitleIssueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleIssueDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleIssueDate.Location = New System.Drawing.Point(10, 50)
        Me.lblTitleIssueDate.Name = "lblTitleIssueDate"
        Me.lblTitleIssueDate.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleIssueDate.TabIndex = 5
        Me.lblTitleIssueDate.Text = "競走馬登録"
        Me.lblTitleIssueDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBanushi
        '
        Me.lblBanushi.BackColor = System.Drawing.SystemColors.Control
        Me.lblBanushi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBanushi.Location = New System.Drawing.Point(116, 90)
        Me.lblBanushi.Name = "lblBanushi"
        Me.lblBanushi.Size = New System.Drawing.Size(401, 18)
        Me.lblBanushi.TabIndex = 24
        Me.lblBanushi.Text = "馬主名（法人各なし）ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblBanushi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNameEng
        '
        Me.lblNameEng.BackColor = System.Drawing.SystemColors.Control
        Me.lblNameEng.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNameEng.Location = New System.Drawing.Point(118, 29)
        Me.lblNameEng.Name = "lblNameEng"
        Me.lblNameEng.Size = New System.Drawing.Size(377, 18)
        Me.lblNameEng.TabIndex = 2
        Me.lblNameEng.Text = "KyousoubaNameXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblNameEng.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(113, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(588, 21)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "競走馬名ＮＮＮＮＮＮＮＮＮＮＮＮＮＮ(父)(市)(地)"
        '
        'lblTitleBanushi
        '
        Me.lblTitleBanushi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleBanushi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleBanushi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleBanushi.Location = New System.Drawing.Point(10, 90)
        Me.lblTitleBanushi.Name = "lblTitleBanushi"
        Me.lblTitleBanushi.Size = New System.Drawing.Size(103, 18)
        Me.lblTitleBanushi.TabIndex = 23
        Me.lblTitleBanushi.Text = "馬主名"
        Me.lblTitleBanushi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDBS0020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlHeader)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0020"
        Me.Text = "競走馬"
        Me.pnlBody.ResumeLayout(False)
        Me.pnlJoho.ResumeLayout(False)
        Me.pnlKakuJoho.ResumeLayout(False)
        Me.pnlRace.ResumeLayout(False)
        CType(Me.spcRace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcRace.ResumeLayout(False)
        Me.pnlChakuJotai.ResumeLayout(False)
        CType(Me.spcChakuJotai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcChakuJotai.ResumeLayout(False)
        Me.pnlChakuBaba.ResumeLayout(False)
        CType(Me.spcChakuBaba, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcChakuBaba.ResumeLayout(False)
        Me.pnlChaku.ResumeLayout(False)
        CType(Me.spcChaku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcChaku.ResumeLayout(False)
        Me.pnlKetto.ResumeLayout(False)
        CType(Me.spcKetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcKetto.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlKihon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As AMSControl.AMSPanel
    Friend WithEvents pnlKihon As AMSControl.AMSPanel
    Friend WithEvents lblBanushi As AMSControl.AMSLabel
    Friend WithEvents lblNameEng As AMSControl.AMSLabel
    Friend WithEvents lblName As AMSControl.AMSLabel
    Friend WithEvents lblTitleBanushi As AMSControl.AMSLabel
    Friend WithEvents pnlBody As AMSControl.AMSPanel
    Friend WithEvents pnlJoho As AMSControl.AMSPanel
    Friend WithEvents pnlKakuJoho As AMSControl.AMSPanel
    Friend WithEvents lblDelDate As AMSControl.AMSLabel
    Friend WithEvents lblMakeDate As AMSControl.AMSLabel
    Friend WithEvents lblIssueDate As AMSControl.AMSLabel
    Friend WithEvents lblTitleIssueDate As AMSControl.AMSLabel
    Friend WithEvents lblBirthDate As AMSControl.AMSLabel
    Friend WithEvents lblTitleBirthDate As AMSControl.AMSLabel
    Friend WithEvents lblSex As AMSControl.AMSLabel
    Friend WithEvents lblTitleSex As AMSControl.AMSLabel
    Friend WithEvents lblHinsyu As AMSControl.AMSLabel
    Friend WithEvents lblTitleHinsyu As AMSControl.AMSLabel
    Friend WithEvents lblChoukyoshi As AMSControl.AMSLabel
    Friend WithEvents lblTitleChoukyoshi As AMSControl.AMSLabel
    Friend WithEvents lblTitleKeiro As AMSControl.AMSLabel
    Friend WithEvents lblKeiro As AMSControl.AMSLabel
    Friend WithEvents lblShozoku As AMSControl.AMSLabel
    Friend WithEvents lblTitleShozoku As AMSControl.AMSLabel
    Friend WithEvents lblTitleBreeder As AMSControl.AMSLabel
    Friend WithEvents lblBreeder As AMSControl.AMSLabel
    Friend WithEvents lblSanchi As AMSControl.AMSLabel
    Friend WithEvents lblTitleSanchi As AMSControl.AMSLabel
    Friend WithEvents lblTitleOrigin As AMSControl.AMSLabel
    Friend WithEvents lblOrigin As AMSControl.AMSLabel
    Friend WithEvents lblTitleShokinHeichi As AMSControl.AMSLabel
    Friend WithEvents lblHonshouHeichi As AMSControl.AMSLabel
    Friend WithEvents lblFukaHeichi As AMSControl.AMSLabel
    Friend WithEvents lblTitleFukaHeichi As AMSControl.AMSLabel
    Friend WithEvents lblTitleHonshouHeichi As AMSControl.AMSLabel
    Friend WithEvents lblTokuHeichi As AMSControl.AMSLabel
    Friend WithEvents lblTitleTokuHeichi As AMSControl.AMSLabel
    Friend WithEvents lblTokuShogai As AMSControl.AMSLabel
    Friend WithEvents lblTitleTokuShogai As AMSControl.AMSLabel
    Friend WithEvents lblHonshouShogai As AMSControl.AMSLabel
    Friend WithEvents lblFukaShogai As AMSControl.AMSLabel
    Friend WithEvents lblTitleFukaShogai As AMSControl.AMSLabel
    Friend WithEvents lblTitleHonshouShogai As AMSControl.AMSLabel
    Friend WithEvents lblTitleShokinShogai As AMSControl.AMSLabel
    Friend WithEvents pnlKetto As AMSControl.AMSPanel
    Friend WithEvents spcKetto As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlChaku As AMSControl.AMSPanel
    Friend WithEvents spcChaku As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlChakuBaba As AMSControl.AMSPanel
    Friend WithEvents spcChakuBaba As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlChakuJotai As AMSControl.AMSPanel
    Friend WithEvents spcChakuJotai As System.Windows.Forms.SplitContainer
    Friend WithEvents AmsLabel1 As AMSControl.AMSLabel
    Friend WithEvents pnlRace As AMSControl.AMSPanel
    Friend WithEvents spcRace As System.Windows.Forms.SplitContainer
    Friend WithEvents AmsLabel2 As AMSControl.AMSLabel
    Friend WithEvents lblTitle As AMSControl.AMSLabel
    Friend WithEvents btnRace As AMSControl.AMSButton
    Friend WithEvents btnChakuJotai As AMSControl.AMSButton
    Friend WithEvents btnChakuBaba As AMSControl.AMSButton
    Friend WithEvents btnChaku As AMSControl.AMSButton
    Friend WithEvents btnKetto As AMSControl.AMSButton
End Class
