<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCFG0000
    Inherits System.Windows.Forms.Form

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
        Me.prgInit = New System.Windows.Forms.ProgressBar()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblState = New AMSControl.AMSLabel(Me.components)
        Me.lblItem = New AMSControl.AMSLabel(Me.components)
        Me.SuspendLayout()
        '
        'prgInit
        '
        Me.prgInit.Location = New System.Drawing.Point(11, 78)
        Me.prgInit.MarqueeAnimationSpeed = 1000
        Me.prgInit.Name = "prgInit"
        Me.prgInit.Size = New System.Drawing.Size(400, 36)
        Me.prgInit.TabIndex = 7
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCount.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCount.Location = New System.Drawing.Point(10, 60)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(400, 15)
        Me.lblCount.TabIndex = 10
        Me.lblCount.Text = "9999 / 9999"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblState
        '
        Me.lblState.BackColor = System.Drawing.SystemColors.Control
        Me.lblState.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblState.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblState.Location = New System.Drawing.Point(10, 35)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(400, 15)
        Me.lblState.TabIndex = 9
        Me.lblState.Text = "ああああ"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.SystemColors.Control
        Me.lblItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblItem.Location = New System.Drawing.Point(10, 15)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(400, 15)
        Me.lblItem.TabIndex = 8
        Me.lblItem.Text = "ああああ"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCFG0000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 125)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.prgInit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCFG0000"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "処理中ダイアログ"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents prgInit As System.Windows.Forms.ProgressBar
    Friend WithEvents lblState As AMSControl.AMSLabel
    Friend WithEvents lblItem As AMSControl.AMSLabel
    Friend WithEvents lblCount As System.Windows.Forms.Label
End Class
