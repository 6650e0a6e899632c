<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUmaMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUmaMain))
        Me.SpcMain = New System.Windows.Forms.SplitContainer()
        Me.dlgFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.TlpBtn = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMStripHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuDMSwitch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New AMSControl.AMSToolStrip()
        Me.ToolStripTitle = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprTitle = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblRaceInf = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprRaceInf = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblTokubetuUma = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprTokubetuUma = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblDataBase = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprDataBase = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblAnalyze = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprAnalyze = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New AMSControl.AMSToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblDownload = New AMSControl.AMSToolStripLabel()
        Me.TlStrpLblEndMenu = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprDownload = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblUpdData = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprUpdData = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New AMSControl.AMSToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblSetting = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprUpdSetting = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpSprEndMenu = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblExitMenu = New AMSControl.AMSToolStripLabel()
        Me.TlStrpSprMenu = New System.Windows.Forms.ToolStripSeparator()
        Me.TlStrpLblHelp = New AMSControl.AMSToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.bgwWatchEvent = New System.ComponentModel.BackgroundWorker()
        CType(Me.SpcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpcMain.SuspendLayout()
        Me.CMStripHelp.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'SpcMain
        '
        Me.SpcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpcMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SpcMain.IsSplitterFixed = True
        Me.SpcMain.Location = New System.Drawing.Point(0, 73)
        Me.SpcMain.Name = "SpcMain"
        Me.SpcMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SpcMain.Panel1MinSize = 27
        Me.SpcMain.Size = New System.Drawing.Size(1008, 608)
        Me.SpcMain.SplitterDistance = 27
        Me.SpcMain.SplitterWidth = 1
        Me.SpcMain.TabIndex = 1
        '
        'TlpBtn
        '
        Me.TlpBtn.AutoPopDelay = 20000
        Me.TlpBtn.InitialDelay = 100
        Me.TlpBtn.ReshowDelay = 100
        '
        'CMStripHelp
        '
        Me.CMStripHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CMStripHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuHelp, Me.ToolStripMenuVersion, Me.ToolStripMenuDebug})
        Me.CMStripHelp.Name = "ContextMenuStrip1"
        Me.CMStripHelp.Size = New System.Drawing.Size(155, 70)
        '
        'ToolStripMenuHelp
        '
        Me.ToolStripMenuHelp.AutoSize = False
        Me.ToolStripMenuHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuHelp.Name = "ToolStripMenuHelp"
        Me.ToolStripMenuHelp.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuHelp.Text = "ヘルプ"
        '
        'ToolStripMenuVersion
        '
        Me.ToolStripMenuVersion.AutoSize = False
        Me.ToolStripMenuVersion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuVersion.Name = "ToolStripMenuVersion"
        Me.ToolStripMenuVersion.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuVersion.Text = "バージョン情報"
        '
        'ToolStripMenuDebug
        '
        Me.ToolStripMenuDebug.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuDMSwitch})
        Me.ToolStripMenuDebug.Name = "ToolStripMenuDebug"
        Me.ToolStripMenuDebug.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuDebug.Text = "デバッグモード"
        '
        'ToolStripMenuDMSwitch
        '
        Me.ToolStripMenuDMSwitch.Name = "ToolStripMenuDMSwitch"
        Me.ToolStripMenuDMSwitch.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripMenuDMSwitch.Text = "画面切替テスト"
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTitle, Me.TlStrpSprTitle, Me.TlStrpLblRaceInf, Me.TlStrpSprRaceInf, Me.TlStrpLblTokubetuUma, Me.TlStrpSprTokubetuUma, Me.TlStrpLblDataBase, Me.TlStrpSprDataBase, Me.TlStrpLblAnalyze, Me.TlStrpSprAnalyze, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.TlStrpLblDownload, Me.TlStrpLblEndMenu, Me.TlStrpSprDownload, Me.TlStrpLblUpdData, Me.TlStrpSprUpdData, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.TlStrpLblSetting, Me.TlStrpSprUpdSetting, Me.TlStrpSprEndMenu, Me.TlStrpLblExitMenu, Me.TlStrpSprMenu, Me.TlStrpLblHelp, Me.ToolStripSeparator3})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1008, 73)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripTitle
        '
        Me.ToolStripTitle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ToolStripTitle.Image = CType(resources.GetObject("ToolStripTitle.Image"), System.Drawing.Image)
        Me.ToolStripTitle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripTitle.Name = "ToolStripTitle"
        Me.ToolStripTitle.Size = New System.Drawing.Size(320, 70)
        Me.ToolStripTitle.Text = "ToolStripLabel1"
        '
        'TlStrpSprTitle
        '
        Me.TlStrpSprTitle.Name = "TlStrpSprTitle"
        Me.TlStrpSprTitle.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblRaceInf
        '
        Me.TlStrpLblRaceInf.AutoSize = False
        Me.TlStrpLblRaceInf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblRaceInf.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblRaceInf.Image = CType(resources.GetObject("TlStrpLblRaceInf.Image"), System.Drawing.Image)
        Me.TlStrpLblRaceInf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlStrpLblRaceInf.IsLink = True
        Me.TlStrpLblRaceInf.Name = "TlStrpLblRaceInf"
        Me.TlStrpLblRaceInf.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblRaceInf.Text = "レース情報"
        '
        'TlStrpSprRaceInf
        '
        Me.TlStrpSprRaceInf.Name = "TlStrpSprRaceInf"
        Me.TlStrpSprRaceInf.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblTokubetuUma
        '
        Me.TlStrpLblTokubetuUma.AutoSize = False
        Me.TlStrpLblTokubetuUma.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblTokubetuUma.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.TlStrpLblTokubetuUma.Image = CType(resources.GetObject("TlStrpLblTokubetuUma.Image"), System.Drawing.Image)
        Me.TlStrpLblTokubetuUma.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlStrpLblTokubetuUma.IsLink = True
        Me.TlStrpLblTokubetuUma.Name = "TlStrpLblTokubetuUma"
        Me.TlStrpLblTokubetuUma.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblTokubetuUma.Text = "特別登録馬"
        '
        'TlStrpSprTokubetuUma
        '
        Me.TlStrpSprTokubetuUma.Name = "TlStrpSprTokubetuUma"
        Me.TlStrpSprTokubetuUma.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblDataBase
        '
        Me.TlStrpLblDataBase.AutoSize = False
        Me.TlStrpLblDataBase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblDataBase.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblDataBase.IsLink = True
        Me.TlStrpLblDataBase.Name = "TlStrpLblDataBase"
        Me.TlStrpLblDataBase.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblDataBase.Text = "データベース"
        '
        'TlStrpSprDataBase
        '
        Me.TlStrpSprDataBase.Name = "TlStrpSprDataBase"
        Me.TlStrpSprDataBase.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblAnalyze
        '
        Me.TlStrpLblAnalyze.AutoSize = False
        Me.TlStrpLblAnalyze.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblAnalyze.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblAnalyze.IsLink = True
        Me.TlStrpLblAnalyze.Name = "TlStrpLblAnalyze"
        Me.TlStrpLblAnalyze.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblAnalyze.Text = "分 析"
        Me.TlStrpLblAnalyze.Visible = False
        '
        'TlStrpSprAnalyze
        '
        Me.TlStrpSprAnalyze.Name = "TlStrpSprAnalyze"
        Me.TlStrpSprAnalyze.Size = New System.Drawing.Size(6, 73)
        Me.TlStrpSprAnalyze.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(89, 70)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblDownload
        '
        Me.TlStrpLblDownload.AutoSize = False
        Me.TlStrpLblDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblDownload.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblDownload.IsLink = True
        Me.TlStrpLblDownload.Name = "TlStrpLblDownload"
        Me.TlStrpLblDownload.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblDownload.Text = "ダウンロード"
        '
        'TlStrpLblEndMenu
        '
        Me.TlStrpLblEndMenu.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TlStrpLblEndMenu.AutoSize = False
        Me.TlStrpLblEndMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblEndMenu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblEndMenu.Image = CType(resources.GetObject("TlStrpLblEndMenu.Image"), System.Drawing.Image)
        Me.TlStrpLblEndMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TlStrpLblEndMenu.IsLink = True
        Me.TlStrpLblEndMenu.Name = "TlStrpLblEndMenu"
        Me.TlStrpLblEndMenu.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblEndMenu.Text = "終 了"
        '
        'TlStrpSprDownload
        '
        Me.TlStrpSprDownload.Name = "TlStrpSprDownload"
        Me.TlStrpSprDownload.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblUpdData
        '
        Me.TlStrpLblUpdData.AutoSize = False
        Me.TlStrpLblUpdData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblUpdData.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblUpdData.IsLink = True
        Me.TlStrpLblUpdData.Name = "TlStrpLblUpdData"
        Me.TlStrpLblUpdData.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblUpdData.Text = "速報取得"
        '
        'TlStrpSprUpdData
        '
        Me.TlStrpSprUpdData.Name = "TlStrpSprUpdData"
        Me.TlStrpSprUpdData.Size = New System.Drawing.Size(6, 73)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(33, 70)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblSetting
        '
        Me.TlStrpLblSetting.AutoSize = False
        Me.TlStrpLblSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblSetting.IsLink = True
        Me.TlStrpLblSetting.Name = "TlStrpLblSetting"
        Me.TlStrpLblSetting.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblSetting.Text = "設 定"
        '
        'TlStrpSprUpdSetting
        '
        Me.TlStrpSprUpdSetting.Name = "TlStrpSprUpdSetting"
        Me.TlStrpSprUpdSetting.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpSprEndMenu
        '
        Me.TlStrpSprEndMenu.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TlStrpSprEndMenu.Name = "TlStrpSprEndMenu"
        Me.TlStrpSprEndMenu.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblExitMenu
        '
        Me.TlStrpLblExitMenu.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TlStrpLblExitMenu.AutoSize = False
        Me.TlStrpLblExitMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblExitMenu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblExitMenu.IsLink = True
        Me.TlStrpLblExitMenu.Name = "TlStrpLblExitMenu"
        Me.TlStrpLblExitMenu.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblExitMenu.Text = "閉じる"
        '
        'TlStrpSprMenu
        '
        Me.TlStrpSprMenu.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TlStrpSprMenu.Name = "TlStrpSprMenu"
        Me.TlStrpSprMenu.Size = New System.Drawing.Size(6, 73)
        '
        'TlStrpLblHelp
        '
        Me.TlStrpLblHelp.AutoSize = False
        Me.TlStrpLblHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TlStrpLblHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TlStrpLblHelp.ForeColor = System.Drawing.Color.Blue
        Me.TlStrpLblHelp.IsLink = True
        Me.TlStrpLblHelp.Name = "TlStrpLblHelp"
        Me.TlStrpLblHelp.Size = New System.Drawing.Size(50, 70)
        Me.TlStrpLblHelp.Text = "ヘルプ"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 73)
        '
        'bgwWatchEvent
        '
        Me.bgwWatchEvent.WorkerReportsProgress = True
        Me.bgwWatchEvent.WorkerSupportsCancellation = True
        '
        'frmUmaMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 681)
        Me.Controls.Add(Me.SpcMain)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmUmaMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "馬見Next"
        CType(Me.SpcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpcMain.ResumeLayout(False)
        Me.CMStripHelp.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SpcMain As System.Windows.Forms.SplitContainer
    Friend WithEvents dlgFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TlpBtn As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripTitle As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprTitle As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpSprRaceInf As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblTokubetuUma As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprTokubetuUma As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblAnalyze As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprAnalyze As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblDataBase As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprDataBase As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblDownload As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpLblEndMenu As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprDownload As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblUpdData As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprUpdData As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblSetting As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprUpdSetting As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpSprEndMenu As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblExitMenu As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpSprMenu As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlStrpLblRaceInf As AMSControl.AMSToolStripLabel
    Friend WithEvents TlStrpLblHelp As AMSControl.AMSToolStripLabel
    Friend WithEvents CMStripHelp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As AMSControl.AMSToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As AMSControl.AMSToolStripLabel
    Friend WithEvents ToolStrip As AMSControl.AMSToolStrip
    Friend WithEvents ToolStripMenuDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuDMSwitch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwWatchEvent As System.ComponentModel.BackgroundWorker
End Class
