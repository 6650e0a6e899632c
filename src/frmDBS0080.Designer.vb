<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDBS0080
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
        Me.lblMakeDate = New AMSControl.AMSLabel(Me.components)
        Me.lblName = New AMSControl.AMSLabel(Me.components)
        Me.txtSetsumei = New AMSControl.AMSTextBox(Me.components)
        Me.cmdClose = New AMSControl.AMSButton(Me.components)
        Me.SuspendLayout()
        '
        'lblMakeDate
        '
        Me.lblMakeDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblMakeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMakeDate.Location = New System.Drawing.Point(10, 300)
        Me.lblMakeDate.Name = "lblMakeDate"
        Me.lblMakeDate.Size = New System.Drawing.Size(100, 19)
        Me.lblMakeDate.TabIndex = 2
        Me.lblMakeDate.Text = "YYYY/MM/DD 時点"
        Me.lblMakeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(10, 10)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(500, 27)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "系統名９９９９９９９９９９９９９９９９"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSetsumei
        '
        Me.txtSetsumei.BackColor = System.Drawing.Color.White
        Me.txtSetsumei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSetsumei.Location = New System.Drawing.Point(10, 40)
        Me.txtSetsumei.Multiline = True
        Me.txtSetsumei.Name = "txtSetsumei"
        Me.txtSetsumei.ReadOnly = True
        Me.txtSetsumei.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSetsumei.Size = New System.Drawing.Size(500, 250)
        Me.txtSetsumei.TabIndex = 1
        Me.txtSetsumei.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdClose.Location = New System.Drawing.Point(435, 300)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmDBS0080
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMakeDate)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtSetsumei)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDBS0080"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "系統情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As AMSControl.AMSButton
    Friend WithEvents txtSetsumei As AMSControl.AMSTextBox
    Friend WithEvents lblName As AMSControl.AMSLabel
    Friend WithEvents lblMakeDate As AMSControl.AMSLabel
End Class
