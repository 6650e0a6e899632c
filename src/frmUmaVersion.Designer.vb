Option Explicit On
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUmaVersion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUmaVersion))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.picImage = New AMSControl.AMSPictureBox(Me.components)
        Me.lblAppTitle = New System.Windows.Forms.Label()
        Me.lblAppVersion = New System.Windows.Forms.Label()
        Me.lblAppDescription = New System.Windows.Forms.Label()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblWarningTitle = New System.Windows.Forms.Label()
        Me.lblJvLinkVersion = New System.Windows.Forms.Label()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(456, 244)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "閉じる"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'picImage
        '
        Me.picImage.Image = Global.UmaViewNext.My.Resources.Resources.UmaViewNext_Logo
        Me.picImage.Location = New System.Drawing.Point(38, 12)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(150, 140)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picImage.TabIndex = 16
        Me.picImage.TabStop = False
        '
        'lblAppTitle
        '
        Me.lblAppTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAppTitle.Location = New System.Drawing.Point(196, 12)
        Me.lblAppTitle.Name = "lblAppTitle"
        Me.lblAppTitle.Size = New System.Drawing.Size(240, 52)
        Me.lblAppTitle.TabIndex = 17
        Me.lblAppTitle.Text = "Label1"
        '
        'lblAppVersion
        '
        Me.lblAppVersion.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAppVersion.Location = New System.Drawing.Point(196, 68)
        Me.lblAppVersion.Name = "lblAppVersion"
        Me.lblAppVersion.Size = New System.Drawing.Size(240, 20)
        Me.lblAppVersion.TabIndex = 18
        Me.lblAppVersion.Text = "バージョン"
        '
        'lblAppDescription
        '
        Me.lblAppDescription.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAppDescription.Location = New System.Drawing.Point(196, 92)
        Me.lblAppDescription.Name = "lblAppDescription"
        Me.lblAppDescription.Size = New System.Drawing.Size(348, 72)
        Me.lblAppDescription.TabIndex = 19
        Me.lblAppDescription.Text = "アプリケーションの説明"
        '
        'lblLine
        '
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine.Location = New System.Drawing.Point(8, 172)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(534, 1)
        Me.lblLine.TabIndex = 20
        '
        'lblWarning
        '
        Me.lblWarning.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWarning.Location = New System.Drawing.Point(64, 184)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(480, 52)
        Me.lblWarning.TabIndex = 21
        Me.lblWarning.Text = "警告文"
        '
        'lblWarningTitle
        '
        Me.lblWarningTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWarningTitle.Location = New System.Drawing.Point(8, 184)
        Me.lblWarningTitle.Name = "lblWarningTitle"
        Me.lblWarningTitle.Size = New System.Drawing.Size(56, 20)
        Me.lblWarningTitle.TabIndex = 22
        Me.lblWarningTitle.Text = "警告："
        '
        'lblJvLinkVersion
        '
        Me.lblJvLinkVersion.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJvLinkVersion.Location = New System.Drawing.Point(4, 248)
        Me.lblJvLinkVersion.Name = "lblJvLinkVersion"
        Me.lblJvLinkVersion.Size = New System.Drawing.Size(240, 20)
        Me.lblJvLinkVersion.TabIndex = 23
        Me.lblJvLinkVersion.Text = "JV-Linkバージョン"
        '
        'frmUmaVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblJvLinkVersion)
        Me.Controls.Add(Me.lblWarningTitle)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.lblAppDescription)
        Me.Controls.Add(Me.lblAppVersion)
        Me.Controls.Add(Me.lblAppTitle)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUmaVersion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バージョン情報"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents picImage As AMSControl.AMSPictureBox
    Friend WithEvents lblAppTitle As System.Windows.Forms.Label
    Friend WithEvents lblAppVersion As System.Windows.Forms.Label
    Friend WithEvents lblAppDescription As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents lblWarningTitle As System.Windows.Forms.Label
    Friend WithEvents lblJvLinkVersion As System.Windows.Forms.Label
End Class
