<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSRH0010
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

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.AmsPanel1 = New AMSControl.AMSPanel(Me.components)
        Me.AmsTextBox1 = New AMSControl.AMSTextBox(Me.components)
        Me.lblInfomation = New AMSControl.AMSLabel(Me.components)
        Me.lblJoken3 = New AMSControl.AMSLabel(Me.components)
        Me.lblJoken2 = New AMSControl.AMSLabel(Me.components)
        Me.lblJoken1 = New AMSControl.AMSLabel(Me.components)
        Me.lstJoken3 = New AMSControl.AmsListBox(Me.components)
        Me.lstJoken2 = New AMSControl.AmsListBox(Me.components)
        Me.lstJoken1 = New AMSControl.AmsListBox(Me.components)
        Me.cmdSentaku = New AMSControl.AMSButton(Me.components)
        Me.AmsPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AmsPanel1
        '
        Me.AmsPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsPanel1.Controls.Add(Me.AmsTextBox1)
        Me.AmsPanel1.Controls.Add(Me.lblInfomation)
        Me.AmsPanel1.Controls.Add(Me.lblJoken3)
        Me.AmsPanel1.Controls.Add(Me.lblJoken2)
        Me.AmsPanel1.Controls.Add(Me.lblJoken1)
        Me.AmsPanel1.Controls.Add(Me.lstJoken3)
        Me.AmsPanel1.Controls.Add(Me.lstJoken2)
        Me.AmsPanel1.Controls.Add(Me.lstJoken1)
        Me.AmsPanel1.Controls.Add(Me.cmdSentaku)
        Me.AmsPanel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsPanel1.Location = New System.Drawing.Point(12, 12)
        Me.AmsPanel1.Name = "AmsPanel1"
        Me.AmsPanel1.Size = New System.Drawing.Size(984, 555)
        Me.AmsPanel1.TabIndex = 13
        '
        'AmsTextBox1
        '
        Me.AmsTextBox1.Enabled = False
        Me.AmsTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsTextBox1.Location = New System.Drawing.Point(727, 41)
        Me.AmsTextBox1.Multiline = True
        Me.AmsTextBox1.Name = "AmsTextBox1"
        Me.AmsTextBox1.ReadOnly = True
        Me.AmsTextBox1.Size = New System.Drawing.Size(243, 445)
        Me.AmsTextBox1.TabIndex = 14
        Me.AmsTextBox1.Text = "課題" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・Infomation（情報）欄" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　 の記載内容" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　・リーディングの" & _
            "表示" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　「平地のみ」、「平地＋" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　障害」を表示切替できる" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　" & _
            "ように。。。"
        '
        'lblInfomation
        '
        Me.lblInfomation.BackColor = System.Drawing.Color.Silver
        Me.lblInfomation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfomation.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblInfomation.Location = New System.Drawing.Point(727, 11)
        Me.lblInfomation.Name = "lblInfomation"
        Me.lblInfomation.Size = New System.Drawing.Size(100, 20)
        Me.lblInfomation.TabIndex = 13
        Me.lblInfomation.Text = "情報"
        Me.lblInfomation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJoken3
        '
        Me.lblJoken3.BackColor = System.Drawing.Color.Silver
        Me.lblJoken3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJoken3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblJoken3.Location = New System.Drawing.Point(487, 11)
        Me.lblJoken3.Name = "lblJoken3"
        Me.lblJoken3.Size = New System.Drawing.Size(100, 20)
        Me.lblJoken3.TabIndex = 12
        Me.lblJoken3.Text = "条件３"
        Me.lblJoken3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJoken2
        '
        Me.lblJoken2.BackColor = System.Drawing.Color.Silver
        Me.lblJoken2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJoken2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblJoken2.Location = New System.Drawing.Point(247, 11)
        Me.lblJoken2.Name = "lblJoken2"
        Me.lblJoken2.Size = New System.Drawing.Size(100, 20)
        Me.lblJoken2.TabIndex = 11
        Me.lblJoken2.Text = "条件２"
        Me.lblJoken2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJoken1
        '
        Me.lblJoken1.BackColor = System.Drawing.Color.Silver
        Me.lblJoken1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJoken1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblJoken1.Location = New System.Drawing.Point(7, 11)
        Me.lblJoken1.Name = "lblJoken1"
        Me.lblJoken1.Size = New System.Drawing.Size(100, 20)
        Me.lblJoken1.TabIndex = 10
        Me.lblJoken1.Text = "条件１"
        Me.lblJoken1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstJoken3
        '
        Me.lstJoken3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lstJoken3.FormattingEnabled = True
        Me.lstJoken3.ItemHeight = 12
        Me.lstJoken3.Items.AddRange(New Object() {"条件２を選択して下さい"})
        Me.lstJoken3.Location = New System.Drawing.Point(487, 41)
        Me.lstJoken3.Name = "lstJoken3"
        Me.lstJoken3.Size = New System.Drawing.Size(240, 436)
        Me.lstJoken3.TabIndex = 9
        '
        'lstJoken2
        '
        Me.lstJoken2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lstJoken2.FormattingEnabled = True
        Me.lstJoken2.ItemHeight = 12
        Me.lstJoken2.Items.AddRange(New Object() {"条件１を選択して下さい"})
        Me.lstJoken2.Location = New System.Drawing.Point(247, 41)
        Me.lstJoken2.Name = "lstJoken2"
        Me.lstJoken2.Size = New System.Drawing.Size(240, 436)
        Me.lstJoken2.TabIndex = 8
        '
        'lstJoken1
        '
        Me.lstJoken1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lstJoken1.FormattingEnabled = True
        Me.lstJoken1.ItemHeight = 12
        Me.lstJoken1.Items.AddRange(New Object() {"リーディング", "レコードタイム", "払戻ランキング", "獲得賞金", "重賞レース結果", "脚質別", "系統図"})
        Me.lstJoken1.Location = New System.Drawing.Point(7, 41)
        Me.lstJoken1.Name = "lstJoken1"
        Me.lstJoken1.Size = New System.Drawing.Size(240, 436)
        Me.lstJoken1.TabIndex = 7
        '
        'cmdSentaku
        '
        Me.cmdSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdSentaku.Location = New System.Drawing.Point(5, 522)
        Me.cmdSentaku.Name = "cmdSentaku"
        Me.cmdSentaku.Size = New System.Drawing.Size(75, 23)
        Me.cmdSentaku.TabIndex = 3
        Me.cmdSentaku.TabStop = False
        Me.cmdSentaku.Text = "選択"
        Me.cmdSentaku.UseVisualStyleBackColor = True
        '
        'frmSRH0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.AmsPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmSRH0010"
        Me.Text = "分析"
        Me.AmsPanel1.ResumeLayout(False)
        Me.AmsPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AmsPanel1 As AMSControl.AMSPanel
    Friend WithEvents cmdSentaku As AMSControl.AMSButton
    Friend WithEvents lstJoken3 As AMSControl.AmsListBox
    Friend WithEvents lstJoken2 As AMSControl.AmsListBox
    Friend WithEvents lstJoken1 As AMSControl.AmsListBox
    Friend WithEvents lblJoken3 As AMSControl.AMSLabel
    Friend WithEvents lblJoken2 As AMSControl.AMSLabel
    Friend WithEvents lblJoken1 As AMSControl.AMSLabel
    Friend WithEvents AmsTextBox1 As AMSControl.AMSTextBox
    Friend WithEvents lblInfomation As AMSControl.AMSLabel
End Class
