<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCRS0010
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
        Me.cmdClose = New AMSControl.AMSButton(Me.components)
        Me.picImage = New AMSControl.AMSPictureBox(Me.components)
        Me.txtSetsumei = New AMSControl.AMSTextBox(Me.components)
        Me.AmsLabel2 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel3 = New AMSControl.AMSLabel(Me.components)
        Me.lblKeibajo = New AMSControl.AMSLabel(Me.components)
        Me.lblKyori = New AMSControl.AMSLabel(Me.components)
        Me.lblTrack = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel4 = New AMSControl.AMSLabel(Me.components)
        Me.lblKaisyuDate = New AMSControl.AMSLabel(Me.components)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdClose.Location = New System.Drawing.Point(519, 404)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(10, 45)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(207, 160)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImage.TabIndex = 15
        Me.picImage.TabStop = False
        '
        'txtSetsumei
        '
        Me.txtSetsumei.BackColor = System.Drawing.Color.White
        Me.txtSetsumei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSetsumei.Location = New System.Drawing.Point(227, 45)
        Me.txtSetsumei.Multiline = True
        Me.txtSetsumei.Name = "txtSetsumei"
        Me.txtSetsumei.ReadOnly = True
        Me.txtSetsumei.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSetsumei.Size = New System.Drawing.Size(367, 350)
        Me.txtSetsumei.TabIndex = 1
        Me.txtSetsumei.TabStop = False
        '
        'AmsLabel2
        '
        Me.AmsLabel2.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AmsLabel2.Location = New System.Drawing.Point(10, 215)
        Me.AmsLabel2.Name = "AmsLabel2"
        Me.AmsLabel2.Size = New System.Drawing.Size(140, 18)
        Me.AmsLabel2.TabIndex = 2
        Me.AmsLabel2.Text = "距離"
        '
        'AmsLabel3
        '
        Me.AmsLabel3.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AmsLabel3.Location = New System.Drawing.Point(10, 270)
        Me.AmsLabel3.Name = "AmsLabel3"
        Me.AmsLabel3.Size = New System.Drawing.Size(140, 18)
        Me.AmsLabel3.TabIndex = 4
        Me.AmsLabel3.Text = "トラック"
        '
        'lblKeibajo
        '
        Me.lblKeibajo.BackColor = System.Drawing.SystemColors.Control
        Me.lblKeibajo.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKeibajo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKeibajo.Location = New System.Drawing.Point(10, 10)
        Me.lblKeibajo.Name = "lblKeibajo"
        Me.lblKeibajo.Size = New System.Drawing.Size(584, 29)
        Me.lblKeibajo.TabIndex = 0
        Me.lblKeibajo.Text = "8888"
        Me.lblKeibajo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKyori
        '
        Me.lblKyori.BackColor = System.Drawing.SystemColors.Control
        Me.lblKyori.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKyori.Location = New System.Drawing.Point(15, 240)
        Me.lblKyori.Name = "lblKyori"
        Me.lblKyori.Size = New System.Drawing.Size(205, 18)
        Me.lblKyori.TabIndex = 3
        '
        'lblTrack
        '
        Me.lblTrack.BackColor = System.Drawing.SystemColors.Control
        Me.lblTrack.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTrack.Location = New System.Drawing.Point(15, 295)
        Me.lblTrack.Name = "lblTrack"
        Me.lblTrack.Size = New System.Drawing.Size(205, 36)
        Me.lblTrack.TabIndex = 5
        '
        'AmsLabel4
        '
        Me.AmsLabel4.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AmsLabel4.Location = New System.Drawing.Point(10, 340)
        Me.AmsLabel4.Name = "AmsLabel4"
        Me.AmsLabel4.Size = New System.Drawing.Size(140, 18)
        Me.AmsLabel4.TabIndex = 6
        Me.AmsLabel4.Text = "コース改修年月日"
        '
        'lblKaisyuDate
        '
        Me.lblKaisyuDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblKaisyuDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKaisyuDate.Location = New System.Drawing.Point(15, 365)
        Me.lblKaisyuDate.Name = "lblKaisyuDate"
        Me.lblKaisyuDate.Size = New System.Drawing.Size(205, 18)
        Me.lblKaisyuDate.TabIndex = 7
        '
        'frmCRS0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 436)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblKaisyuDate)
        Me.Controls.Add(Me.lblTrack)
        Me.Controls.Add(Me.AmsLabel4)
        Me.Controls.Add(Me.AmsLabel3)
        Me.Controls.Add(Me.lblKyori)
        Me.Controls.Add(Me.AmsLabel2)
        Me.Controls.Add(Me.lblKeibajo)
        Me.Controls.Add(Me.txtSetsumei)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.cmdClose)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCRS0010"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "コース情報"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As AMSControl.AMSButton
    Friend WithEvents picImage As AMSControl.AMSPictureBox
    Friend WithEvents txtSetsumei As AMSControl.AMSTextBox
    Friend WithEvents AmsLabel2 As AMSControl.AMSLabel
    Friend WithEvents AmsLabel3 As AMSControl.AMSLabel
    Friend WithEvents lblKeibajo As AMSControl.AMSLabel
    Friend WithEvents lblKyori As AMSControl.AMSLabel
    Friend WithEvents lblTrack As AMSControl.AMSLabel
    Friend WithEvents AmsLabel4 As AMSControl.AMSLabel
    Friend WithEvents lblKaisyuDate As AMSControl.AMSLabel
End Class
