<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSDL0010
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
        Dim dataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        Me.txtKaisai = New AMSControl.AMSLabel(Me.components)
        Me.nudKaisaiYear = New AMSControl.AMSNumericUpDown(Me.components)
        Me.cmdHyoji = New AMSControl.AMSButton(Me.components)
        Me.pnlCalendar = New AMSControl.AMSPanel(Me.components)
        Me.cmdDateSentaku = New AMSControl.AMSButton(Me.components)
        Me.btnSBH0010 = New System.Windows.Forms.Button()
        Me.btnWIN5 = New System.Windows.Forms.Button()
        Me.mclnMonth12 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth11 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth10 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth09 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth08 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth07 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth06 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth05 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth04 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth03 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth02 = New AMSControl.ucMonthCalendar()
        Me.mclnMonth01 = New AMSControl.ucMonthCalendar()
        Me.dgvList = New AMSControl.AMSGridView(Me.components)
        Me.cmdSentaku = New AMSControl.AMSButton(Me.components)
        Me.cmdClear = New AMSControl.AMSButton(Me.components)
        Me.colNICHIJI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKEIBAJO_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRACE_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDATA_KBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKEIBAJO_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.nudKaisaiYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCalendar.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'bgw
        '
        Me.bgw.WorkerSupportsCancellation = True
        '
        'txtKaisai
        '
        Me.txtKaisai.BackColor = System.Drawing.Color.Silver
        Me.txtKaisai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKaisai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.txtKaisai.Location = New System.Drawing.Point(20, 10)
        Me.txtKaisai.Name = "txtKaisai"
        Me.txtKaisai.Size = New System.Drawing.Size(100, 19)
        Me.txtKaisai.TabIndex = 0
        Me.txtKaisai.Text = "開催年"
        Me.txtKaisai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudKaisaiYear
        '
        Me.nudKaisaiYear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.nudKaisaiYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudKaisaiYear.Location = New System.Drawing.Point(119, 10)
        Me.nudKaisaiYear.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.nudKaisaiYear.Minimum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.nudKaisaiYear.Name = "nudKaisaiYear"
        Me.nudKaisaiYear.Size = New System.Drawing.Size(70, 19)
        Me.nudKaisaiYear.TabIndex = 1
        Me.nudKaisaiYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudKaisaiYear.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'cmdHyoji
        '
        Me.cmdHyoji.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdHyoji.Location = New System.Drawing.Point(889, 6)
        Me.cmdHyoji.Name = "cmdHyoji"
        Me.cmdHyoji.Size = New System.Drawing.Size(75, 23)
        Me.cmdHyoji.TabIndex = 3
        Me.cmdHyoji.TabStop = False
        Me.cmdHyoji.Text = "表示"
        Me.cmdHyoji.UseVisualStyleBackColor = True
        '
        'pnlCalendar
        '
        Me.pnlCalendar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCalendar.Controls.Add(Me.cmdDateSentaku)
        Me.pnlCalendar.Controls.Add(Me.btnSBH0010)
        Me.pnlCalendar.Controls.Add(Me.btnWIN5)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth12)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth11)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth10)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth09)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth08)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth07)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth06)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth05)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth04)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth03)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth02)
        Me.pnlCalendar.Controls.Add(Me.mclnMonth01)
        Me.pnlCalendar.Controls.Add(Me.dgvList)
        Me.pnlCalendar.Controls.Add(Me.cmdSentaku)
        Me.pnlCalendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlCalendar.Location = New System.Drawing.Point(12, 35)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.pnlCalendar.Size = New System.Drawing.Size(984, 541)
        Me.pnlCalendar.TabIndex = 4
        Me.pnlCalendar.TabStop = True
        '
        'cmdDateSentaku
        '
        Me.cmdDateSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdDateSentaku.Location = New System.Drawing.Point(5, 414)
        Me.cmdDateSentaku.Name = "cmdDateSentaku"
        Me.cmdDateSentaku.Size = New System.Drawing.Size(93, 23)
        Me.cmdDateSentaku.TabIndex = 12
        Me.cmdDateSentaku.TabStop = False
        Me.cmdDateSentaku.Text = "日付選択"
        Me.cmdDateSentaku.UseVisualStyleBackColor = True
        '
        'btnSBH0010
        '
        Me.btnSBH0010.Location = New System.Drawing.Point(885, 509)
        Me.btnSBH0010.Name = "btnSBH0010"
        Me.btnSBH0010.Size = New System.Drawing.Size(90, 23)
        Me.btnSBH0010.TabIndex = 16
        Me.btnSBH0010.TabStop = False
        Me.btnSBH0010.Text = "レース情報"
        Me.btnSBH0010.UseVisualStyleBackColor = True
        '
        'btnWIN5
        '
        Me.btnWIN5.ForeColor = System.Drawing.Color.Green
        Me.btnWIN5.Location = New System.Drawing.Point(885, 414)
        Me.btnWIN5.Name = "btnWIN5"
        Me.btnWIN5.Size = New System.Drawing.Size(90, 23)
        Me.btnWIN5.TabIndex = 13
        Me.btnWIN5.TabStop = False
        Me.btnWIN5.Text = "WIN5"
        Me.btnWIN5.UseVisualStyleBackColor = True
        Me.btnWIN5.Visible = False
        '
        'mclnMonth12
        '
        Me.mclnMonth12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth12.Location = New System.Drawing.Point(735, 275)
        Me.mclnMonth12.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth12.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth12.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth12.Name = "mclnMonth12"
        Me.mclnMonth12.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth12.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth12.NowDays = New Date(CType(0, Long))
        Me.mclnMonth12.SetDays = Nothing
        Me.mclnMonth12.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth12.TabIndex = 11
        Me.mclnMonth12.TabStop = False
        Me.mclnMonth12.Visible = False
        Me.mclnMonth12.WeekOfTop = 1
        Me.mclnMonth12.YearMonth = "201712"
        '
        'mclnMonth11
        '
        Me.mclnMonth11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth11.Location = New System.Drawing.Point(491, 275)
        Me.mclnMonth11.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth11.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth11.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth11.Name = "mclnMonth11"
        Me.mclnMonth11.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth11.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth11.NowDays = New Date(CType(0, Long))
        Me.mclnMonth11.SetDays = Nothing
        Me.mclnMonth11.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth11.TabIndex = 10
        Me.mclnMonth11.TabStop = False
        Me.mclnMonth11.Visible = False
        Me.mclnMonth11.WeekOfTop = 1
        Me.mclnMonth11.YearMonth = "201711"
        '
        'mclnMonth10
        '
        Me.mclnMonth10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth10.Location = New System.Drawing.Point(248, 275)
        Me.mclnMonth10.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth10.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth10.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth10.Name = "mclnMonth10"
        Me.mclnMonth10.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth10.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth10.NowDays = New Date(CType(0, Long))
        Me.mclnMonth10.SetDays = Nothing
        Me.mclnMonth10.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth10.TabIndex = 9
        Me.mclnMonth10.TabStop = False
        Me.mclnMonth10.Visible = False
        Me.mclnMonth10.WeekOfTop = 1
        Me.mclnMonth10.YearMonth = "201710"
        '
        'mclnMonth09
        '
        Me.mclnMonth09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth09.Location = New System.Drawing.Point(5, 275)
        Me.mclnMonth09.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth09.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth09.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth09.Name = "mclnMonth09"
        Me.mclnMonth09.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth09.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth09.NowDays = New Date(CType(0, Long))
        Me.mclnMonth09.SetDays = Nothing
        Me.mclnMonth09.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth09.TabIndex = 8
        Me.mclnMonth09.TabStop = False
        Me.mclnMonth09.Visible = False
        Me.mclnMonth09.WeekOfTop = 1
        Me.mclnMonth09.YearMonth = "201709"
        '
        'mclnMonth08
        '
        Me.mclnMonth08.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth08.Location = New System.Drawing.Point(735, 140)
        Me.mclnMonth08.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth08.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth08.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth08.Name = "mclnMonth08"
        Me.mclnMonth08.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth08.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth08.NowDays = New Date(CType(0, Long))
        Me.mclnMonth08.SetDays = Nothing
        Me.mclnMonth08.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth08.TabIndex = 7
        Me.mclnMonth08.TabStop = False
        Me.mclnMonth08.Visible = False
        Me.mclnMonth08.WeekOfTop = 1
        Me.mclnMonth08.YearMonth = "201708"
        '
        'mclnMonth07
        '
        Me.mclnMonth07.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth07.Location = New System.Drawing.Point(492, 140)
        Me.mclnMonth07.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth07.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth07.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth07.Name = "mclnMonth07"
        Me.mclnMonth07.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth07.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth07.NowDays = New Date(CType(0, Long))
        Me.mclnMonth07.SetDays = Nothing
        Me.mclnMonth07.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth07.TabIndex = 6
        Me.mclnMonth07.TabStop = False
        Me.mclnMonth07.Visible = False
        Me.mclnMonth07.WeekOfTop = 1
        Me.mclnMonth07.YearMonth = "201707"
        '
        'mclnMonth06
        '
        Me.mclnMonth06.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth06.Location = New System.Drawing.Point(248, 140)
        Me.mclnMonth06.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth06.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth06.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth06.Name = "mclnMonth06"
        Me.mclnMonth06.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth06.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth06.NowDays = New Date(CType(0, Long))
        Me.mclnMonth06.SetDays = Nothing
        Me.mclnMonth06.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth06.TabIndex = 5
        Me.mclnMonth06.TabStop = False
        Me.mclnMonth06.Visible = False
        Me.mclnMonth06.WeekOfTop = 1
        Me.mclnMonth06.YearMonth = "201706"
        '
        'mclnMonth05
        '
        Me.mclnMonth05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth05.Location = New System.Drawing.Point(5, 140)
        Me.mclnMonth05.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth05.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth05.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth05.Name = "mclnMonth05"
        Me.mclnMonth05.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth05.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth05.NowDays = New Date(CType(0, Long))
        Me.mclnMonth05.SetDays = Nothing
        Me.mclnMonth05.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth05.TabIndex = 4
        Me.mclnMonth05.TabStop = False
        Me.mclnMonth05.Visible = False
        Me.mclnMonth05.WeekOfTop = 1
        Me.mclnMonth05.YearMonth = "201705"
        '
        'mclnMonth04
        '
        Me.mclnMonth04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth04.Location = New System.Drawing.Point(735, 5)
        Me.mclnMonth04.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth04.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth04.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth04.Name = "mclnMonth04"
        Me.mclnMonth04.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth04.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth04.NowDays = New Date(CType(0, Long))
        Me.mclnMonth04.SetDays = Nothing
        Me.mclnMonth04.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth04.TabIndex = 3
        Me.mclnMonth04.TabStop = False
        Me.mclnMonth04.Visible = False
        Me.mclnMonth04.WeekOfTop = 1
        Me.mclnMonth04.YearMonth = "201704"
        '
        'mclnMonth03
        '
        Me.mclnMonth03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth03.Location = New System.Drawing.Point(491, 5)
        Me.mclnMonth03.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth03.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth03.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth03.Name = "mclnMonth03"
        Me.mclnMonth03.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth03.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth03.NowDays = New Date(CType(0, Long))
        Me.mclnMonth03.SetDays = Nothing
        Me.mclnMonth03.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth03.TabIndex = 2
        Me.mclnMonth03.TabStop = False
        Me.mclnMonth03.Visible = False
        Me.mclnMonth03.WeekOfTop = 1
        Me.mclnMonth03.YearMonth = "201703"
        '
        'mclnMonth02
        '
        Me.mclnMonth02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth02.Location = New System.Drawing.Point(248, 5)
        Me.mclnMonth02.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth02.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth02.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth02.Name = "mclnMonth02"
        Me.mclnMonth02.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth02.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth02.NowDays = New Date(CType(0, Long))
        Me.mclnMonth02.SetDays = Nothing
        Me.mclnMonth02.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth02.TabIndex = 1
        Me.mclnMonth02.TabStop = False
        Me.mclnMonth02.Visible = False
        Me.mclnMonth02.WeekOfTop = 1
        Me.mclnMonth02.YearMonth = "201702"
        '
        'mclnMonth01
        '
        Me.mclnMonth01.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.mclnMonth01.Location = New System.Drawing.Point(5, 5)
        Me.mclnMonth01.Margin = New System.Windows.Forms.Padding(0)
        Me.mclnMonth01.MarkColor = System.Drawing.Color.Green
        Me.mclnMonth01.MarkFontColor = System.Drawing.Color.White
        Me.mclnMonth01.Name = "mclnMonth01"
        Me.mclnMonth01.NowDateColor = System.Drawing.Color.Red
        Me.mclnMonth01.NowDateFontColor = System.Drawing.Color.White
        Me.mclnMonth01.NowDays = New Date(CType(0, Long))
        Me.mclnMonth01.SetDays = Nothing
        Me.mclnMonth01.Size = New System.Drawing.Size(245, 135)
        Me.mclnMonth01.TabIndex = 0
        Me.mclnMonth01.TabStop = False
        Me.mclnMonth01.Visible = False
        Me.mclnMonth01.WeekOfTop = 1
        Me.mclnMonth01.YearMonth = "201701"
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        dataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle8.BackColor = System.Drawing.Color.Silver
        dataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        dataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle8
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNICHIJI, Me.colKEIBAJO_MEI, Me.colRACE_MEI, Me.colDATA_KBN, Me.colKEIBAJO_CD})
        Me.dgvList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvList.GridColor = System.Drawing.Color.Gray
        Me.dgvList.Location = New System.Drawing.Point(106, 443)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(770, 88)
        Me.dgvList.StandardTab = True
        Me.dgvList.TabIndex = 15
        '
        'cmdSentaku
        '
        Me.cmdSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdSentaku.Location = New System.Drawing.Point(5, 505)
        Me.cmdSentaku.Name = "cmdSentaku"
        Me.cmdSentaku.Size = New System.Drawing.Size(93, 23)
        Me.cmdSentaku.TabIndex = 14
        Me.cmdSentaku.TabStop = False
        Me.cmdSentaku.Text = "選択"
        Me.cmdSentaku.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdClear.Location = New System.Drawing.Point(811, 6)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 23)
        Me.cmdClear.TabIndex = 2
        Me.cmdClear.TabStop = False
        Me.cmdClear.Text = "初期条件"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'colNICHIJI
        '
        Me.colNICHIJI.DataPropertyName = "NICHIJI"
        dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colNICHIJI.DefaultCellStyle = dataGridViewCellStyle1
        Me.colNICHIJI.HeaderText = "開催日"
        Me.colNICHIJI.Name = "colNICHIJI"
        Me.colNICHIJI.ReadOnly = True
        Me.colNICHIJI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNICHIJI.Width = 80
        '
        'colKEIBAJO_MEI
        '
        Me.colKEIBAJO_MEI.DataPropertyName = "KEIBAJO_MEI"
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colKEIBAJO_MEI.DefaultCellStyle = dataGridViewCellStyle2
        Me.colKEIBAJO_MEI.HeaderText = "競馬場"
        Me.colKEIBAJO_MEI.Name = "colKEIBAJO_MEI"
        Me.colKEIBAJO_MEI.ReadOnly = True
        Me.colKEIBAJO_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKEIBAJO_MEI.Width = 55
        '
        'colRACE_MEI
        '
        Me.colRACE_MEI.DataPropertyName = "RACE_MEI"
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.colRACE_MEI.DefaultCellStyle = dataGridViewCellStyle3
        Me.colRACE_MEI.HeaderText = "重賞案内"
        Me.colRACE_MEI.Name = "colRACE_MEI"
        Me.colRACE_MEI.ReadOnly = True
        Me.colRACE_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRACE_MEI.Width = 632
        '
        'colDATA_KBN
        '
        Me.colDATA_KBN.DataPropertyName = "DATA_KBN"
        Me.colDATA_KBN.HeaderText = "データ区分"
        Me.colDATA_KBN.Name = "colDATA_KBN"
        Me.colDATA_KBN.ReadOnly = True
        Me.colDATA_KBN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDATA_KBN.Visible = False
        '
        'colKEIBAJO_CD
        '
        Me.colKEIBAJO_CD.DataPropertyName = "KEIBAJO_CD"
        Me.colKEIBAJO_CD.HeaderText = "競馬場コード"
        Me.colKEIBAJO_CD.Name = "colKEIBAJO_CD"
        Me.colKEIBAJO_CD.ReadOnly = True
        Me.colKEIBAJO_CD.Visible = False
        '
        'frmSDL0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.txtKaisai)
        Me.Controls.Add(Me.nudKaisaiYear)
        Me.Controls.Add(Me.cmdHyoji)
        Me.Controls.Add(Me.pnlCalendar)
        Me.Controls.Add(Me.cmdClear)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmSDL0010"
        Me.Text = "開催スケジュール"
        CType(Me.nudKaisaiYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCalendar.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtKaisai As AMSControl.AMSLabel
    Friend WithEvents dgvList As AMSControl.AMSGridView
    Friend WithEvents pnlCalendar As AMSControl.AMSPanel
    Friend WithEvents cmdSentaku As AMSControl.AMSButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdClear As AMSControl.AMSButton
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
    Friend WithEvents mclnMonth12 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth11 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth10 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth09 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth08 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth07 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth06 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth05 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth04 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth03 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth02 As AMSControl.ucMonthCalendar
    Friend WithEvents mclnMonth01 As AMSControl.ucMonthCalendar
    Friend WithEvents btnWIN5 As System.Windows.Forms.Button
    Friend WithEvents cmdHyoji As AMSControl.AMSButton
    Friend WithEvents btnSBH0010 As System.Windows.Forms.Button
    Friend WithEvents cmdDateSentaku As AMSControl.AMSButton
    Friend WithEvents nudKaisaiYear As AMSControl.AMSNumericUpDown
    Friend WithEvents colNICHIJI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKEIBAJO_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRACE_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDATA_KBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKEIBAJO_CD As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
