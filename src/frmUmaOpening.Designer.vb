Option Explicit On
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUmaOpening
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
        Me.picLogo = New AMSControl.AMSPictureBox(Me.components)
        Me.tmrClose = New System.Windows.Forms.Timer(Me.components)
        Me.lblState = New AMSControl.AMSLabel(Me.components)
        Me.lblItem = New AMSControl.AMSLabel(Me.components)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.Image = Global.UmaViewNext.My.Resources.Resources.UmaViewNext_Logo
        Me.picLogo.Location = New System.Drawing.Point(54, 12)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(150, 140)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 11
        Me.picLogo.TabStop = False
        '
        'tmrClose
        '
        Me.tmrClose.Interval = 3000
        '
        'lblState
        '
        Me.lblState.BackColor = System.Drawing.SystemColors.Control
        Me.lblState.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblState.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblState.Location = New System.Drawing.Point(10, 180)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(237, 16)
        Me.lblState.TabIndex = 9
        Me.lblState.Text = "ああああ"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem
        '
        Me.lblItem.BackColor = System.Drawing.SystemColors.Control
        Me.lblItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblItem.Location = New System.Drawing.Point(10, 160)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(237, 16)
        Me.lblItem.TabIndex = 8
        Me.lblItem.Text = "ああああ"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmUmaOpening
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(259, 205)
        Me.ControlBox = False
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.lblItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUmaOpening"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "処理中ダイアログ"
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblState As AMSControl.AMSLabel
    Friend WithEvents lblItem As AMSControl.AMSLabel
    Friend WithEvents picLogo As AMSControl.AMSPictureBox
    Friend WithEvents tmrClose As System.Windows.Forms.Timer
End Class
