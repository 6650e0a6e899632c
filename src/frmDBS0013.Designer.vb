<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0013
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
        Me.lblUmaMMM = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaMMF = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaMFM = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaMFF = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaMM = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaMF = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaM = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaFMM = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaFMF = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaFFM = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaFFF = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaFM = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaFF = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaF = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleThree = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleTwo = New AMSControl.AMSLabel(Me.components)
        Me.lblTitleOne = New AMSControl.AMSLabel(Me.components)
        Me.AmsPanel1 = New AMSControl.AMSPanel(Me.components)
        Me.SuspendLayout()
        '
        'lblUmaMMM
        '
        Me.lblUmaMMM.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaMMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaMMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaMMM.Location = New System.Drawing.Point(558, 275)
        Me.lblUmaMMM.Name = "lblUmaMMM"
        Me.lblUmaMMM.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaMMM.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaMMM.TabIndex = 17
        Me.lblUmaMMM.Text = "母：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaMMF
        '
        Me.lblUmaMMF.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaMMF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaMMF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaMMF.Location = New System.Drawing.Point(558, 239)
        Me.lblUmaMMF.Name = "lblUmaMMF"
        Me.lblUmaMMF.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaMMF.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaMMF.TabIndex = 16
        Me.lblUmaMMF.Text = "父：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaMFM
        '
        Me.lblUmaMFM.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaMFM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaMFM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaMFM.Location = New System.Drawing.Point(558, 203)
        Me.lblUmaMFM.Name = "lblUmaMFM"
        Me.lblUmaMFM.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaMFM.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaMFM.TabIndex = 14
        Me.lblUmaMFM.Text = "母：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaMFF
        '
        Me.lblUmaMFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaMFF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaMFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaMFF.Location = New System.Drawing.Point(558, 167)
        Me.lblUmaMFF.Name = "lblUmaMFF"
        Me.lblUmaMFF.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaMFF.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaMFF.TabIndex = 13
        Me.lblUmaMFF.Text = "父：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaMM
        '
        Me.lblUmaMM.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaMM.Location = New System.Drawing.Point(284, 239)
        Me.lblUmaMM.Name = "lblUmaMM"
        Me.lblUmaMM.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaMM.Size = New System.Drawing.Size(275, 73)
        Me.lblUmaMM.TabIndex = 15
        Me.lblUmaMM.Text = "母：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaMF
        '
        Me.lblUmaMF.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaMF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaMF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaMF.Location = New System.Drawing.Point(284, 167)
        Me.lblUmaMF.Name = "lblUmaMF"
        Me.lblUmaMF.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaMF.Size = New System.Drawing.Size(275, 73)
        Me.lblUmaMF.TabIndex = 12
        Me.lblUmaMF.Text = "父：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaM
        '
        Me.lblUmaM.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaM.Location = New System.Drawing.Point(10, 167)
        Me.lblUmaM.Name = "lblUmaM"
        Me.lblUmaM.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaM.Size = New System.Drawing.Size(275, 145)
        Me.lblUmaM.TabIndex = 11
        Me.lblUmaM.Text = "母：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaFMM
        '
        Me.lblUmaFMM.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaFMM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaFMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaFMM.Location = New System.Drawing.Point(558, 131)
        Me.lblUmaFMM.Name = "lblUmaFMM"
        Me.lblUmaFMM.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaFMM.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaFMM.TabIndex = 10
        Me.lblUmaFMM.Text = "母：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaFMF
        '
        Me.lblUmaFMF.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaFMF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaFMF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaFMF.Location = New System.Drawing.Point(558, 95)
        Me.lblUmaFMF.Name = "lblUmaFMF"
        Me.lblUmaFMF.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaFMF.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaFMF.TabIndex = 9
        Me.lblUmaFMF.Text = "父：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaFFM
        '
        Me.lblUmaFFM.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaFFM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaFFM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaFFM.Location = New System.Drawing.Point(558, 59)
        Me.lblUmaFFM.Name = "lblUmaFFM"
        Me.lblUmaFFM.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaFFM.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaFFM.TabIndex = 7
        Me.lblUmaFFM.Text = "母：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaFFF
        '
        Me.lblUmaFFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaFFF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaFFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaFFF.Location = New System.Drawing.Point(558, 23)
        Me.lblUmaFFF.Name = "lblUmaFFF"
        Me.lblUmaFFF.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaFFF.Size = New System.Drawing.Size(275, 37)
        Me.lblUmaFFF.TabIndex = 6
        Me.lblUmaFFF.Text = "父：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaFM
        '
        Me.lblUmaFM.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaFM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaFM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaFM.Location = New System.Drawing.Point(284, 95)
        Me.lblUmaFM.Name = "lblUmaFM"
        Me.lblUmaFM.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaFM.Size = New System.Drawing.Size(275, 73)
        Me.lblUmaFM.TabIndex = 8
        Me.lblUmaFM.Text = "母：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaFF
        '
        Me.lblUmaFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaFF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaFF.Location = New System.Drawing.Point(284, 23)
        Me.lblUmaFF.Name = "lblUmaFF"
        Me.lblUmaFF.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaFF.Size = New System.Drawing.Size(275, 73)
        Me.lblUmaFF.TabIndex = 5
        Me.lblUmaFF.Text = "父：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblUmaF
        '
        Me.lblUmaF.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblUmaF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUmaF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaF.Location = New System.Drawing.Point(10, 23)
        Me.lblUmaF.Name = "lblUmaF"
        Me.lblUmaF.Padding = New System.Windows.Forms.Padding(4)
        Me.lblUmaF.Size = New System.Drawing.Size(275, 145)
        Me.lblUmaF.TabIndex = 4
        Me.lblUmaF.Text = "父：XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'lblTitleThree
        '
        Me.lblTitleThree.BackColor = System.Drawing.Color.Silver
        Me.lblTitleThree.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleThree.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTitleThree.Location = New System.Drawing.Point(558, 5)
        Me.lblTitleThree.Name = "lblTitleThree"
        Me.lblTitleThree.Size = New System.Drawing.Size(275, 19)
        Me.lblTitleThree.TabIndex = 3
        Me.lblTitleThree.Text = "３代"
        Me.lblTitleThree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleTwo
        '
        Me.lblTitleTwo.BackColor = System.Drawing.Color.Silver
        Me.lblTitleTwo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleTwo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTitleTwo.Location = New System.Drawing.Point(284, 5)
        Me.lblTitleTwo.Name = "lblTitleTwo"
        Me.lblTitleTwo.Size = New System.Drawing.Size(275, 19)
        Me.lblTitleTwo.TabIndex = 2
        Me.lblTitleTwo.Text = "２代"
        Me.lblTitleTwo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleOne
        '
        Me.lblTitleOne.BackColor = System.Drawing.Color.Silver
        Me.lblTitleOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitleOne.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTitleOne.Location = New System.Drawing.Point(10, 5)
        Me.lblTitleOne.Name = "lblTitleOne"
        Me.lblTitleOne.Size = New System.Drawing.Size(275, 19)
        Me.lblTitleOne.TabIndex = 1
        Me.lblTitleOne.Text = "１代"
        Me.lblTitleOne.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AmsPanel1
        '
        Me.AmsPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsPanel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsPanel1.Location = New System.Drawing.Point(9, 4)
        Me.AmsPanel1.Name = "AmsPanel1"
        Me.AmsPanel1.Size = New System.Drawing.Size(825, 309)
        Me.AmsPanel1.TabIndex = 18
        '
        'frmDBS0013
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 382)
        Me.Controls.Add(Me.lblUmaMMM)
        Me.Controls.Add(Me.lblUmaMMF)
        Me.Controls.Add(Me.lblUmaMFM)
        Me.Controls.Add(Me.lblUmaMFF)
        Me.Controls.Add(Me.lblUmaMM)
        Me.Controls.Add(Me.lblUmaMF)
        Me.Controls.Add(Me.lblUmaM)
        Me.Controls.Add(Me.lblUmaFMM)
        Me.Controls.Add(Me.lblUmaFMF)
        Me.Controls.Add(Me.lblUmaFFM)
        Me.Controls.Add(Me.lblUmaFFF)
        Me.Controls.Add(Me.lblUmaFM)
        Me.Controls.Add(Me.lblUmaFF)
        Me.Controls.Add(Me.lblUmaF)
        Me.Controls.Add(Me.lblTitleThree)
        Me.Controls.Add(Me.lblTitleTwo)
        Me.Controls.Add(Me.lblTitleOne)
        Me.Controls.Add(Me.AmsPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmDBS0013"
        Me.Text = "血統情報"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitleOne As AMSControl.AMSLabel
    Friend WithEvents lblTitleTwo As AMSControl.AMSLabel
    Friend WithEvents lblTitleThree As AMSControl.AMSLabel
    Friend WithEvents lblUmaF As AMSControl.AMSLabel
    Friend WithEvents lblUmaFF As AMSControl.AMSLabel
    Friend WithEvents lblUmaFM As AMSControl.AMSLabel
    Friend WithEvents lblUmaFFF As AMSControl.AMSLabel
    Friend WithEvents lblUmaFFM As AMSControl.AMSLabel
    Friend WithEvents lblUmaFMM As AMSControl.AMSLabel
    Friend WithEvents lblUmaFMF As AMSControl.AMSLabel
    Friend WithEvents lblUmaM As AMSControl.AMSLabel
    Friend WithEvents lblUmaMMM As AMSControl.AMSLabel
    Friend WithEvents lblUmaMMF As AMSControl.AMSLabel
    Friend WithEvents lblUmaMFM As AMSControl.AMSLabel
    Friend WithEvents lblUmaMFF As AMSControl.AMSLabel
    Friend WithEvents lblUmaMM As AMSControl.AMSLabel
    Friend WithEvents lblUmaMF As AMSControl.AMSLabel
    Friend WithEvents AmsPanel1 As AMSControl.AMSPanel
End Class
