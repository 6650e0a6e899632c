<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0070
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
        Me.pnlBody = New AMSControl.AMSPanel(Me.components)
        Me.pnlJoho = New AMSControl.AMSPanel(Me.components)
        Me.btnKyosoba = New AMSControl.AMSButton(Me.components)
        Me.pnlKakuJoho = New AMSControl.AMSPanel(Me.components)
        Me.pnlKetto = New AMSControl.AMSPanel(Me.components)
        Me.spcKetto = New System.Windows.Forms.SplitContainer()
        Me.lblTitleKetto = New AMSControl.AMSLabel(Me.components)
        Me.pnlHeader = New AMSControl.AMSPanel(Me.components)
        Me.lblMakeDate = New AMSControl.AMSLabel(Me.components)
        Me.pnlKihon = New AMSControl.AMSPanel(Me.components)
        Me.lblTitle = New AMSControl.AMSLabel(Me.components)
        Me.lblOrigin = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleOrigin = New AMSControl.AMSLabel(Me.components)
        Me.lblSanchi = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleSanchi = New AMSControl.AMSLabel(Me.components)
        Me.lblKeiro = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleKeiro = New AMSControl.AMSLabel(Me.components)
        Me.lblHansyoku = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHansyoku = New AMSControl.AMSLabel(Me.components)
        Me.lblHinsyu = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleHinsyu = New AMSControl.AMSLabel(Me.components)
        Me.lblSex = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleSex = New AMSControl.AMSLabel(Me.components)
        Me.lblBirthYear = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleBirthYear = New AMSControl.AMSLabel(Me.components)
        Me.lblNameEng = New AMSControl.AMSLabel(Me.components)
        Me.lblName = New AMSControl.AMSLabel(Me.components)
        Me.pnlBody.SuspendLayout()
        Me.pnlJoho.SuspendLayout()
        Me.pnlKakuJoho.SuspendLayout()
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
        Me.pnlBody.Location = New System.Drawing.Point(0, 141)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Size = New System.Drawing.Size(1008, 439)
        Me.pnlBody.TabIndex = 1
        '
        'pnlJoho
        '
        Me.pnlJoho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlJoho.Controls.Add(Me.btnKyosoba)
        Me.pnlJoho.Controls.Add(Me.pnlKakuJoho)
        Me.pnlJoho.Controls.Add(Me.lblTitleKetto)
        Me.pnlJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlJoho.Location = New System.Drawing.Point(12, 6)
        Me.pnlJoho.Name = "pnlJoho"
        Me.pnlJoho.Size = New System.Drawing.Size(984, 321)
        Me.pnlJoho.TabIndex = 0
        '
        'btnKyosoba
        '
        Me.btnKyosoba.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnKyosoba.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnKyosoba.Location = New System.Drawing.Point(9, 30)
        Me.btnKyosoba.Name = "btnKyosoba"
        Me.btnKyosoba.Size = New System.Drawing.Size(106, 23)
        Me.btnKyosoba.TabIndex = 1
        Me.btnKyosoba.Text = "競走馬情報"
        Me.btnKyosoba.UseVisualStyleBackColor = True
        '
        'pnlKakuJoho
        '
        Me.pnlKakuJoho.Controls.Add(Me.pnlKetto)
        Me.pnlKakuJoho.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlKakuJoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKakuJoho.Location = New System.Drawing.Point(121, 0)
        Me.pnlKakuJoho.Name = "pnlKakuJoho"
        Me.pnlKakuJoho.Size = New System.Drawing.Size(861, 319)
        Me.pnlKakuJoho.TabIndex = 2
        '
        'pnlKetto
        '
        Me.pnlKetto.Controls.Add(Me.spcKetto)
        Me.pnlKetto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKetto.Location = New System.Drawing.Point(5, 5)
        Me.pnlKetto.Name = "pnlKetto"
        Me.pnlKetto.Size = New System.Drawing.Size(260, 200)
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
        Me.spcKetto.Panel2MinSize = 0
        Me.spcKetto.Size = New System.Drawing.Size(260, 180)
        Me.spcKetto.SplitterDistance = 30
        Me.spcKetto.SplitterWidth = 1
        Me.spcKetto.TabIndex = 0
        '
        'lblTitleKetto
        '
        Me.lblTitleKetto.BackColor = System.Drawing.Color.Silver
        Me.lblTitleKetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleKetto.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleKetto.Location = New System.Drawing.Point(10, 5)
        Me.lblTitleKetto.Name = "lblTitleKetto"
        Me.lblTitleKetto.Size = New System.Drawing.Size(105, 19)
        Me.lblTitleKetto.TabIndex = 0
        Me.lblTitleKetto.Text = "３代血統情報"
        Me.lblTitleKetto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblMakeDate)
        Me.pnlHeader.Controls.Add(Me.pnlKihon)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1008, 141)
        Me.pnlHeader.TabIndex = 0
        '
        'lblMakeDate
        '
        Me.lblMakeDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblMakeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakeDate.Location = New System.Drawing.Point(894, 5)
        Me.lblMakeDate.Name = "lblMakeDate"
        Me.lblMakeDate.Size = New System.Drawing.Size(100, 19)
        Me.lblMakeDate.TabIndex = 0
        Me.lblMakeDate.Text = "YYYY/MM/DD 時点"
        Me.lblMakeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlKihon
        '
        Me.pnlKihon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlKihon.Controls.Add(Me.lblTitle)
        Me.pnlKihon.Controls.Add(Me.lblOrigin)
        Me.pnlKihon.Controls.Add(Me.lblTitleOrigin)
        Me.pnlKihon.Controls.Add(Me.lblSanchi)
        Me.pnlKihon.Controls.Add(Me.lblTitleSanchi)
        Me.pnlKihon.Controls.Add(Me.lblKeiro)
        Me.pnlKihon.Controls.Add(Me.lblTitleKeiro)
        Me.pnlKihon.Controls.Add(Me.lblHansyoku)
        Me.pnlKihon.Controls.Add(Me.lblTitleHansyoku)
        Me.pnlKihon.Controls.Add(Me.lblHinsyu)
        Me.pnlKihon.Controls.Add(Me.lblTitleHinsyu)
        Me.pnlKihon.Controls.Add(Me.lblSex)
        Me.pnlKihon.Controls.Add(Me.lblTitleSex)
        Me.pnlKihon.Controls.Add(Me.lblBirthYear)
        Me.pnlKihon.Controls.Add(Me.lblTitleBirthYear)
        Me.pnlKihon.Controls.Add(Me.lblNameEng)
        Me.pnlKihon.Controls.Add(Me.lblName)
        Me.pnlKihon.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlKihon.Location = New System.Drawing.Point(12, 25)
        Me.pnlKihon.Name = "pnlKihon"
        Me.pnlKihon.Size = New System.Drawing.Size(984, 116)
        Me.pnlKihon.TabIndex = 1
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(110, 42)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "[繁殖馬]"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOrigin
        '
        Me.lblOrigin.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrigin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOrigin.Location = New System.Drawing.Point(118, 90)
        Me.lblOrigin.Name = "lblOrigin"
        Me.lblOrigin.Size = New System.Drawing.Size(401, 18)
        Me.lblOrigin.TabIndex = 16
        Me.lblOrigin.Text = "由来・・・ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        Me.lblOrigin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleOrigin
        '
        Me.lblTitleOrigin.BackColor = System.Drawing.Color.Silver
        Me.lblTitleOrigin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleOrigin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleOrigin.Location = New System.Drawing.Point(10, 90)
        Me.lblTitleOrigin.Name = "lblTitleOrigin"
        Me.lblTitleOrigin.Size = New System.Drawing.Size(105, 18)
        Me.lblTitleOrigin.TabIndex = 15
        Me.lblTitleOrigin.Text = "馬名の意味由来"
        Me.lblTitleOrigin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSanchi
        '
        Me.lblSanchi.BackColor = System.Drawing.SystemColors.Control
        Me.lblSanchi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSanchi.Location = New System.Drawing.Point(586, 50)
        Me.lblSanchi.Name = "lblSanchi"
        Me.lblSanchi.Size = New System.Drawing.Size(125, 18)
        Me.lblSanchi.TabIndex = 12
        Me.lblSanchi.Text = "産地名ＮＮＮＮＮＮ"
        Me.lblSanchi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleSanchi
        '
        Me.lblTitleSanchi.BackColor = System.Drawing.Color.Silver
        Me.lblTitleSanchi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleSanchi.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleSanchi.Location = New System.Drawing.Point(540, 50)
        Me.lblTitleSanchi.Name = "lblTitleSanchi"
        Me.lblTitleSanchi.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleSanchi.TabIndex = 11
        Me.lblTitleSanchi.Text = "産地"
        Me.lblTitleSanchi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKeiro
        '
        Me.lblKeiro.BackColor = System.Drawing.SystemColors.Control
        Me.lblKeiro.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKeiro.Location = New System.Drawing.Point(484, 50)
        Me.lblKeiro.Name = "lblKeiro"
        Me.lblKeiro.Size = New System.Drawing.Size(53, 18)
        Me.lblKeiro.TabIndex = 10
        Me.lblKeiro.Text = "栃栗毛"
        Me.lblKeiro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleKeiro
        '
        Me.lblTitleKeiro.BackColor = System.Drawing.Color.Silver
        Me.lblTitleKeiro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleKeiro.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleKeiro.Location = New System.Drawing.Point(438, 50)
        Me.lblTitleKeiro.Name = "lblTitleKeiro"
        Me.lblTitleKeiro.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleKeiro.TabIndex = 9
        Me.lblTitleKeiro.Text = "毛色"
        Me.lblTitleKeiro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHansyoku
        '
        Me.lblHansyoku.BackColor = System.Drawing.SystemColors.Control
        Me.lblHansyoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHansyoku.Location = New System.Drawing.Point(118, 70)
        Me.lblHansyoku.Name = "lblHansyoku"
        Me.lblHansyoku.Size = New System.Drawing.Size(167, 18)
        Me.lblHansyoku.TabIndex = 14
        Me.lblHansyoku.Text = "内国産扱い（9999年 輸入）"
        Me.lblHansyoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHansyoku
        '
        Me.lblTitleHansyoku.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHansyoku.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHansyoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHansyoku.Location = New System.Drawing.Point(10, 70)
        Me.lblTitleHansyoku.Name = "lblTitleHansyoku"
        Me.lblTitleHansyoku.Size = New System.Drawing.Size(105, 18)
        Me.lblTitleHansyoku.TabIndex = 13
        Me.lblTitleHansyoku.Text = "繁殖馬持込"
        Me.lblTitleHansyoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHinsyu
        '
        Me.lblHinsyu.BackColor = System.Drawing.SystemColors.Control
        Me.lblHinsyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHinsyu.Location = New System.Drawing.Point(220, 50)
        Me.lblHinsyu.Name = "lblHinsyu"
        Me.lblHinsyu.Size = New System.Drawing.Size(113, 18)
        Me.lblHinsyu.TabIndex = 6
        Me.lblHinsyu.Text = "サラブレッド系種"
        Me.lblHinsyu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleHinsyu
        '
        Me.lblTitleHinsyu.BackColor = System.Drawing.Color.Silver
        Me.lblTitleHinsyu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleHinsyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleHinsyu.Location = New System.Drawing.Point(174, 50)
        Me.lblTitleHinsyu.Name = "lblTitleHinsyu"
        Me.lblTitleHinsyu.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleHinsyu.TabIndex = 5
        Me.lblTitleHinsyu.Text = "品種"
        Me.lblTitleHinsyu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSex
        '
        Me.lblSex.BackColor = System.Drawing.SystemColors.Control
        Me.lblSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSex.Location = New System.Drawing.Point(382, 50)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(53, 18)
        Me.lblSex.TabIndex = 8
        Me.lblSex.Text = "セン馬"
        Me.lblSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleSex
        '
        Me.lblTitleSex.BackColor = System.Drawing.Color.Silver
        Me.lblTitleSex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleSex.Location = New System.Drawing.Point(336, 50)
        Me.lblTitleSex.Name = "lblTitleSex"
        Me.lblTitleSex.Size = New System.Drawing.Size(43, 18)
        Me.lblTitleSex.TabIndex = 7
        Me.lblTitleSex.Text = "性別"
        Me.lblTitleSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBirthYear
        '
        Me.lblBirthYear.BackColor = System.Drawing.SystemColors.Control
        Me.lblBirthYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBirthYear.Location = New System.Drawing.Point(118, 50)
        Me.lblBirthYear.Name = "lblBirthYear"
        Me.lblBirthYear.Size = New System.Drawing.Size(53, 18)
        Me.lblBirthYear.TabIndex = 4
        Me.lblBirthYear.Text = "YYYY年"
        Me.lblBirthYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitleBirthYear
        '
        Me.lblTitleBirthYear.BackColor = System.Drawing.Color.Silver
        Me.lblTitleBirthYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleBirthYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitleBirthYear.Location = New System.Drawing.Point(10, 50)
        Me.lblTitleBirthYear.Name = "lblTitleBirthYear"
        Me.lblTitleBirthYear.Size = New System.Drawing.Size(105, 18)
        Me.lblTitleBirthYear.TabIndex = 3
        Me.lblTitleBirthYear.Text = "生年"
        Me.lblTitleBirthYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNameEng
        '
        Me.lblNameEng.BackColor = System.Drawing.SystemColors.Control
        Me.lblNameEng.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNameEng.Location = New System.Drawing.Point(118, 29)
        Me.lblNameEng.Name = "lblNameEng"
        Me.lblNameEng.Size = New System.Drawing.Size(257, 18)
        Me.lblNameEng.TabIndex = 2
        Me.lblNameEng.Text = "HanshokubaNameXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Me.lblNameEng.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(113, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(447, 21)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "繁殖馬ＮＮＮＮＮＮＮＮＮＮＮＮＮＮＮ"
        '
        'frmDBS0070
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.pnlBody)
        Me.Controls.Add(Me.pnlHeader)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0070"
        Me.Text = "繁殖馬"
        Me.pnlBody.ResumeLayout(False)
        Me.pnlJoho.ResumeLayout(False)
        Me.pnlKakuJoho.ResumeLayout(False)
        Me.pnlKetto.ResumeLayout(False)
        CType(Me.spcKetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcKetto.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlKihon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As AMSControl.AMSPanel
    Friend WithEvents pnlKihon As AMSControl.AMSPanel
    Friend WithEvents lblNameEng As AMSControl.AMSLabel
    Friend WithEvents lblName As AMSControl.AMSLabel
    Friend WithEvents pnlBody As AMSControl.AMSPanel
    Friend WithEvents pnlJoho As AMSControl.AMSPanel
    Friend WithEvents lblMakeDate As AMSControl.AMSLabel
    Friend WithEvents lblBirthYear As AMSControl.AMSLabel
    Friend WithEvents lblTitleBirthYear As AMSControl.AMSLabel
    Friend WithEvents lblSex As AMSControl.AMSLabel
    Friend WithEvents lblTitleSex As AMSControl.AMSLabel
    Friend WithEvents lblHinsyu As AMSControl.AMSLabel
    Friend WithEvents lblTitleHinsyu As AMSControl.AMSLabel
    Friend WithEvents lblHansyoku As AMSControl.AMSLabel
    Friend WithEvents lblTitleHansyoku As AMSControl.AMSLabel
    Friend WithEvents lblTitleKeiro As AMSControl.AMSLabel
    Friend WithEvents lblKeiro As AMSControl.AMSLabel
    Friend WithEvents lblSanchi As AMSControl.AMSLabel
    Friend WithEvents lblTitleSanchi As AMSControl.AMSLabel
    Friend WithEvents lblTitleOrigin As AMSControl.AMSLabel
    Friend WithEvents lblOrigin As AMSControl.AMSLabel
    Friend WithEvents lblTitleKetto As AMSControl.AMSLabel
    Friend WithEvents pnlKakuJoho As AMSControl.AMSPanel
    Friend WithEvents pnlKetto As AMSControl.AMSPanel
    Friend WithEvents spcKetto As System.Windows.Forms.SplitContainer
    Friend WithEvents btnKyosoba As AMSControl.AMSButton
    Friend WithEvents lblTitle As AMSControl.AMSLabel
End Class
