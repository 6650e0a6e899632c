<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCFG0010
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
        Me.grpSettingSrch = New System.Windows.Forms.GroupBox()
        Me.cmbKeibajo = New AMSControl.AMSComboBox(Me.components)
        Me.lblHeading02 = New AMSControl.AMSLabel(Me.components)
        Me.cmbRaceShubetsu = New AMSControl.AMSComboBox(Me.components)
        Me.lblHeading01 = New AMSControl.AMSLabel(Me.components)
        Me.lblDescription02 = New AMSControl.AMSLabel(Me.components)
        Me.lblDescription01 = New AMSControl.AMSLabel(Me.components)
        Me.grpSettingInp = New System.Windows.Forms.GroupBox()
        Me.cmdFolder = New AMSControl.AMSButton(Me.components)
        Me.txtFolder = New AMSControl.AMSTextBox(Me.components)
        Me.lblDescription05 = New AMSControl.AMSLabel(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.grpSort = New System.Windows.Forms.GroupBox()
        Me.lblHeading03 = New AMSControl.AMSLabel(Me.components)
        Me.cmbSort = New AMSControl.AMSComboBox(Me.components)
        Me.lblDescription04 = New AMSControl.AMSLabel(Me.components)
        Me.lblDescription03 = New AMSControl.AMSLabel(Me.components)
        Me.grpInitDisp = New System.Windows.Forms.GroupBox()
        Me.lblDescription06 = New AMSControl.AMSLabel(Me.components)
        Me.cmbInitDispForm = New AMSControl.AMSComboBox(Me.components)
        Me.lblHeading04 = New AMSControl.AMSLabel(Me.components)
        Me.cmdSave = New AMSControl.AMSButton(Me.components)
        Me.cmdClose = New AMSControl.AMSButton(Me.components)
        Me.grpSettingSrch.SuspendLayout
        Me.grpSettingInp.SuspendLayout
        Me.grpSort.SuspendLayout
        Me.grpInitDisp.SuspendLayout
        Me.SuspendLayout
        '
        'grpSettingSrch
        '
        Me.grpSettingSrch.Controls.Add(Me.cmbKeibajo)
        Me.grpSettingSrch.Controls.Add(Me.lblHeading02)
        Me.grpSettingSrch.Controls.Add(Me.cmbRaceShubetsu)
        Me.grpSettingSrch.Controls.Add(Me.lblHeading01)
        Me.grpSettingSrch.Controls.Add(Me.lblDescription02)
        Me.grpSettingSrch.Controls.Add(Me.lblDescription01)
        Me.grpSettingSrch.Location = New System.Drawing.Point(20, 113)
        Me.grpSettingSrch.Name = "grpSettingSrch"
        Me.grpSettingSrch.Size = New System.Drawing.Size(415, 137)
        Me.grpSettingSrch.TabIndex = 1
        Me.grpSettingSrch.TabStop = false
        Me.grpSettingSrch.Text = "検索条件"
        '
        'cmbKeibajo
        '
        Me.cmbKeibajo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbKeibajo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKeibajo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.cmbKeibajo.Location = New System.Drawing.Point(120, 107)
        Me.cmbKeibajo.Name = "cmbKeibajo"
        Me.cmbKeibajo.Size = New System.Drawing.Size(130, 20)
        Me.cmbKeibajo.TabIndex = 5
        '
        'lblHeading02
        '
        Me.lblHeading02.BackColor = System.Drawing.Color.Silver
        Me.lblHeading02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblHeading02.Location = New System.Drawing.Point(20, 107)
        Me.lblHeading02.Name = "lblHeading02"
        Me.lblHeading02.Size = New System.Drawing.Size(100, 20)
        Me.lblHeading02.TabIndex = 4
        Me.lblHeading02.Text = "競馬場"
        Me.lblHeading02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRaceShubetsu
        '
        Me.cmbRaceShubetsu.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaceShubetsu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRaceShubetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.cmbRaceShubetsu.Location = New System.Drawing.Point(120, 70)
        Me.cmbRaceShubetsu.Name = "cmbRaceShubetsu"
        Me.cmbRaceShubetsu.Size = New System.Drawing.Size(130, 20)
        Me.cmbRaceShubetsu.TabIndex = 3
        '
        'lblHeading01
        '
        Me.lblHeading01.BackColor = System.Drawing.Color.Silver
        Me.lblHeading01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblHeading01.Location = New System.Drawing.Point(20, 70)
        Me.lblHeading01.Name = "lblHeading01"
        Me.lblHeading01.Size = New System.Drawing.Size(100, 20)
        Me.lblHeading01.TabIndex = 2
        Me.lblHeading01.Text = "レース種別"
        Me.lblHeading01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription02
        '
        Me.lblDescription02.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblDescription02.Location = New System.Drawing.Point(20, 42)
        Me.lblDescription02.Name = "lblDescription02"
        Me.lblDescription02.Size = New System.Drawing.Size(260, 18)
        Me.lblDescription02.TabIndex = 1
        Me.lblDescription02.Text = "例）G1のみ、京都競馬場のみなど"
        '
        'lblDescription01
        '
        Me.lblDescription01.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblDescription01.Location = New System.Drawing.Point(20, 24)
        Me.lblDescription01.Name = "lblDescription01"
        Me.lblDescription01.Size = New System.Drawing.Size(314, 18)
        Me.lblDescription01.TabIndex = 0
        Me.lblDescription01.Text = "レース情報の初期表示の条件を指定します。"
        '
        'grpSettingInp
        '
        Me.grpSettingInp.Controls.Add(Me.cmdFolder)
        Me.grpSettingInp.Controls.Add(Me.txtFolder)
        Me.grpSettingInp.Controls.Add(Me.lblDescription05)
        Me.grpSettingInp.Location = New System.Drawing.Point(20, 375)
        Me.grpSettingInp.Name = "grpSettingInp"
        Me.grpSettingInp.Size = New System.Drawing.Size(415, 80)
        Me.grpSettingInp.TabIndex = 3
        Me.grpSettingInp.TabStop = false
        Me.grpSettingInp.Text = "データ保存場所"
        '
        'cmdFolder
        '
        Me.cmdFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.cmdFolder.Location = New System.Drawing.Point(329, 52)
        Me.cmdFolder.Name = "cmdFolder"
        Me.cmdFolder.Size = New System.Drawing.Size(62, 20)
        Me.cmdFolder.TabIndex = 2
        Me.cmdFolder.Text = "参照"
        Me.cmdFolder.UseVisualStyleBackColor = true
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.SystemColors.Window
        Me.txtFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.txtFolder.Location = New System.Drawing.Point(20, 52)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = true
        Me.txtFolder.Size = New System.Drawing.Size(298, 19)
        Me.txtFolder.TabIndex = 1
        '
        'lblDescription05
        '
        Me.lblDescription05.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblDescription05.Location = New System.Drawing.Point(20, 24)
        Me.lblDescription05.Name = "lblDescription05"
        Me.lblDescription05.Size = New System.Drawing.Size(353, 18)
        Me.lblDescription05.TabIndex = 0
        Me.lblDescription05.Text = "JV-Linkのデータを馬見Next用に保存する場所を指定します。"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = true
        Me.BackgroundWorker1.WorkerSupportsCancellation = true
        '
        'grpSort
        '
        Me.grpSort.Controls.Add(Me.lblHeading03)
        Me.grpSort.Controls.Add(Me.cmbSort)
        Me.grpSort.Controls.Add(Me.lblDescription04)
        Me.grpSort.Controls.Add(Me.lblDescription03)
        Me.grpSort.Location = New System.Drawing.Point(20, 262)
        Me.grpSort.Name = "grpSort"
        Me.grpSort.Size = New System.Drawing.Size(415, 101)
        Me.grpSort.TabIndex = 2
        Me.grpSort.TabStop = false
        Me.grpSort.Text = "並び順"
        '
        'lblHeading03
        '
        Me.lblHeading03.BackColor = System.Drawing.Color.Silver
        Me.lblHeading03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblHeading03.Location = New System.Drawing.Point(20, 71)
        Me.lblHeading03.Name = "lblHeading03"
        Me.lblHeading03.Size = New System.Drawing.Size(100, 20)
        Me.lblHeading03.TabIndex = 2
        Me.lblHeading03.Text = "並び順"
        Me.lblHeading03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSort
        '
        Me.cmbSort.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.cmbSort.Location = New System.Drawing.Point(120, 71)
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.Size = New System.Drawing.Size(130, 20)
        Me.cmbSort.TabIndex = 3
        '
        'lblDescription04
        '
        Me.lblDescription04.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblDescription04.Location = New System.Drawing.Point(20, 42)
        Me.lblDescription04.Name = "lblDescription04"
        Me.lblDescription04.Size = New System.Drawing.Size(260, 18)
        Me.lblDescription04.TabIndex = 1
        Me.lblDescription04.Text = "例) 開催日・種別・競馬場順など"
        '
        'lblDescription03
        '
        Me.lblDescription03.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblDescription03.Location = New System.Drawing.Point(20, 24)
        Me.lblDescription03.Name = "lblDescription03"
        Me.lblDescription03.Size = New System.Drawing.Size(260, 18)
        Me.lblDescription03.TabIndex = 0
        Me.lblDescription03.Text = "レース情報の初期並び順を指定します。"
        '
        'grpInitDisp
        '
        Me.grpInitDisp.Controls.Add(Me.lblDescription06)
        Me.grpInitDisp.Controls.Add(Me.cmbInitDispForm)
        Me.grpInitDisp.Controls.Add(Me.lblHeading04)
        Me.grpInitDisp.Location = New System.Drawing.Point(20, 20)
        Me.grpInitDisp.Name = "grpInitDisp"
        Me.grpInitDisp.Size = New System.Drawing.Size(415, 82)
        Me.grpInitDisp.TabIndex = 0
        Me.grpInitDisp.TabStop = false
        Me.grpInitDisp.Text = "起動メニュー"
        '
        'lblDescription06
        '
        Me.lblDescription06.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblDescription06.Location = New System.Drawing.Point(20, 24)
        Me.lblDescription06.Name = "lblDescription06"
        Me.lblDescription06.Size = New System.Drawing.Size(314, 18)
        Me.lblDescription06.TabIndex = 0
        Me.lblDescription06.Text = "馬見Nextを起動した際のメニューを指定します。"
        '
        'cmbInitDispForm
        '
        Me.cmbInitDispForm.BackColor = System.Drawing.SystemColors.Window
        Me.cmbInitDispForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInitDispForm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.cmbInitDispForm.Location = New System.Drawing.Point(120, 52)
        Me.cmbInitDispForm.Name = "cmbInitDispForm"
        Me.cmbInitDispForm.Size = New System.Drawing.Size(130, 20)
        Me.cmbInitDispForm.TabIndex = 2
        '
        'lblHeading04
        '
        Me.lblHeading04.BackColor = System.Drawing.Color.Silver
        Me.lblHeading04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeading04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.lblHeading04.Location = New System.Drawing.Point(20, 52)
        Me.lblHeading04.Name = "lblHeading04"
        Me.lblHeading04.Size = New System.Drawing.Size(100, 20)
        Me.lblHeading04.TabIndex = 1
        Me.lblHeading04.Text = "メニュー"
        Me.lblHeading04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.cmdSave.Location = New System.Drawing.Point(279, 466)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 30)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.TabStop = false
        Me.cmdSave.Text = "保存"
        Me.cmdSave.UseVisualStyleBackColor = true
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.cmdClose.Location = New System.Drawing.Point(360, 466)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 30)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.TabStop = false
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = true
        '
        'frmCFG0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 508)
        Me.ControlBox = false
        Me.Controls.Add(Me.grpInitDisp)
        Me.Controls.Add(Me.grpSort)
        Me.Controls.Add(Me.grpSettingInp)
        Me.Controls.Add(Me.grpSettingSrch)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmCFG0010"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定"
        Me.grpSettingSrch.ResumeLayout(false)
        Me.grpSettingInp.ResumeLayout(false)
        Me.grpSettingInp.PerformLayout
        Me.grpSort.ResumeLayout(false)
        Me.grpInitDisp.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents cmdClose As AMSControl.AMSButton
    Friend WithEvents cmdSave As AMSControl.AMSButton
    Friend WithEvents grpSettingSrch As System.Windows.Forms.GroupBox
    Friend WithEvents cmbKeibajo As AMSControl.AMSComboBox
    Friend WithEvents lblHeading02 As AMSControl.AMSLabel
    Friend WithEvents cmbRaceShubetsu As AMSControl.AMSComboBox
    Friend WithEvents lblHeading01 As AMSControl.AMSLabel
    Friend WithEvents lblDescription02 As AMSControl.AMSLabel
    Friend WithEvents lblDescription01 As AMSControl.AMSLabel
    Friend WithEvents grpSettingInp As System.Windows.Forms.GroupBox
    Friend WithEvents cmdFolder As AMSControl.AMSButton
    Friend WithEvents lblDescription05 As AMSControl.AMSLabel
    Public WithEvents txtFolder As AMSControl.AMSTextBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents grpSort As System.Windows.Forms.GroupBox
    Friend WithEvents lblHeading03 As AMSControl.AMSLabel
    Friend WithEvents cmbSort As AMSControl.AMSComboBox
    Friend WithEvents lblDescription04 As AMSControl.AMSLabel
    Friend WithEvents lblDescription03 As AMSControl.AMSLabel
    Friend WithEvents grpInitDisp As System.Windows.Forms.GroupBox
    Friend WithEvents lblHeading04 As AMSControl.AMSLabel
    Friend WithEvents cmbInitDispForm As AMSControl.AMSComboBox
    Friend WithEvents lblDescription06 As AMSControl.AMSLabel
End Class
