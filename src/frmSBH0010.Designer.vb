<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSBH0010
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
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        Me.AmsPanel1 = New AMSControl.AMSPanel(Me.components)
        Me.btnSDL0010 = New System.Windows.Forms.Button()
        Me.dgvList = New AMSControl.AMSGridView(Me.components)
        Me.colNICHIJI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGRADE_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGRADE_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKEIBAJO_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKAISU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNISSU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colJOKEN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKYORI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBABA_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRACE_MEI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKEIBAJO_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDATA_KBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGRADE_CD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colR_HIDE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdSentaku = New AMSControl.AMSButton(Me.components)
        Me.AmsLabel5 = New AMSControl.AMSLabel(Me.components)
        Me.cmbSort = New AMSControl.AMSComboBox(Me.components)
        Me.cmdClear = New AMSControl.AMSButton(Me.components)
        Me.cmdHyoji = New AMSControl.AMSButton(Me.components)
        Me.txtRaceMei = New AMSControl.AMSTextBox(Me.components)
        Me.cmbRaceShubetsu = New AMSControl.AMSComboBox(Me.components)
        Me.cmbKeibajo = New AMSControl.AMSComboBox(Me.components)
        Me.txtKikanTo = New AMSControl.AMSDateBox(Me.components)
        Me.AmsLabel4 = New AMSControl.AMSLabel(Me.components)
        Me.txtKikanFrom = New AMSControl.AMSDateBox(Me.components)
        Me.AmsLabel3 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel1 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel2 = New AMSControl.AMSLabel(Me.components)
        Me.txtKikan = New AMSControl.AMSLabel(Me.components)
        Me.AmsPanel1.SuspendLayout()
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
        'AmsPanel1
        '
        Me.AmsPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsPanel1.Controls.Add(Me.btnSDL0010)
        Me.AmsPanel1.Controls.Add(Me.dgvList)
        Me.AmsPanel1.Controls.Add(Me.cmdSentaku)
        Me.AmsPanel1.Controls.Add(Me.AmsLabel5)
        Me.AmsPanel1.Controls.Add(Me.cmbSort)
        Me.AmsPanel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsPanel1.Location = New System.Drawing.Point(12, 60)
        Me.AmsPanel1.Name = "AmsPanel1"
        Me.AmsPanel1.Size = New System.Drawing.Size(984, 507)
        Me.AmsPanel1.TabIndex = 12
        '
        'btnSDL0010
        '
        Me.btnSDL0010.Location = New System.Drawing.Point(859, 472)
        Me.btnSDL0010.Name = "btnSDL0010"
        Me.btnSDL0010.Size = New System.Drawing.Size(115, 23)
        Me.btnSDL0010.TabIndex = 4
        Me.btnSDL0010.TabStop = False
        Me.btnSDL0010.Text = "開催スケジュール"
        Me.btnSDL0010.UseVisualStyleBackColor = True
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNICHIJI, Me.colGRADE_SORT, Me.colGRADE_MEI, Me.colKEIBAJO_MEI, Me.colKAISU, Me.colNISSU, Me.colR, Me.colJOKEN, Me.colKYORI, Me.colBABA_MEI, Me.colRACE_MEI, Me.colKEIBAJO_CD, Me.colDATA_KBN, Me.colGRADE_CD, Me.colR_HIDE})
        Me.dgvList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvList.GridColor = System.Drawing.Color.Gray
        Me.dgvList.Location = New System.Drawing.Point(7, 41)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(968, 425)
        Me.dgvList.TabIndex = 2
        '
        'colNICHIJI
        '
        Me.colNICHIJI.DataPropertyName = "NICHIJI"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNICHIJI.DefaultCellStyle = DataGridViewCellStyle19
        Me.colNICHIJI.HeaderText = "開催日"
        Me.colNICHIJI.Name = "colNICHIJI"
        Me.colNICHIJI.ReadOnly = True
        Me.colNICHIJI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNICHIJI.Width = 80
        '
        'colGRADE_SORT
        '
        Me.colGRADE_SORT.DataPropertyName = "GRADE_SORT"
        Me.colGRADE_SORT.HeaderText = "種別ソート順"
        Me.colGRADE_SORT.Name = "colGRADE_SORT"
        Me.colGRADE_SORT.ReadOnly = True
        Me.colGRADE_SORT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colGRADE_SORT.Visible = False
        '
        'colGRADE_MEI
        '
        Me.colGRADE_MEI.DataPropertyName = "GRADE_MEI"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colGRADE_MEI.DefaultCellStyle = DataGridViewCellStyle20
        Me.colGRADE_MEI.HeaderText = "種別"
        Me.colGRADE_MEI.Name = "colGRADE_MEI"
        Me.colGRADE_MEI.ReadOnly = True
        Me.colGRADE_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colGRADE_MEI.Width = 50
        '
        'colKEIBAJO_MEI
        '
        Me.colKEIBAJO_MEI.DataPropertyName = "KEIBAJO_MEI"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colKEIBAJO_MEI.DefaultCellStyle = DataGridViewCellStyle15
        Me.colKEIBAJO_MEI.HeaderText = "競馬場"
        Me.colKEIBAJO_MEI.Name = "colKEIBAJO_MEI"
        Me.colKEIBAJO_MEI.ReadOnly = True
        Me.colKEIBAJO_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKEIBAJO_MEI.Width = 55
        '
        'colKAISU
        '
        Me.colKAISU.DataPropertyName = "KAISU"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colKAISU.DefaultCellStyle = DataGridViewCellStyle16
        Me.colKAISU.HeaderText = "回数"
        Me.colKAISU.Name = "colKAISU"
        Me.colKAISU.ReadOnly = True
        Me.colKAISU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKAISU.Width = 40
        '
        'colNISSU
        '
        Me.colNISSU.DataPropertyName = "NISSU"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colNISSU.DefaultCellStyle = DataGridViewCellStyle17
        Me.colNISSU.HeaderText = "日数"
        Me.colNISSU.Name = "colNISSU"
        Me.colNISSU.ReadOnly = True
        Me.colNISSU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNISSU.Width = 40
        '
        'colR
        '
        Me.colR.DataPropertyName = "R"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colR.DefaultCellStyle = DataGridViewCellStyle18
        Me.colR.HeaderText = "R"
        Me.colR.Name = "colR"
        Me.colR.ReadOnly = True
        Me.colR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colR.Width = 30
        '
        'colJOKEN
        '
        Me.colJOKEN.DataPropertyName = "JOKEN"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colJOKEN.DefaultCellStyle = DataGridViewCellStyle2
        Me.colJOKEN.HeaderText = "条件"
        Me.colJOKEN.Name = "colJOKEN"
        Me.colJOKEN.ReadOnly = True
        Me.colJOKEN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colJOKEN.Width = 300
        '
        'colKYORI
        '
        Me.colKYORI.DataPropertyName = "KYORI"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colKYORI.DefaultCellStyle = DataGridViewCellStyle1
        Me.colKYORI.HeaderText = "距離"
        Me.colKYORI.Name = "colKYORI"
        Me.colKYORI.ReadOnly = True
        Me.colKYORI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKYORI.Width = 60
        '
        'colBABA_MEI
        '
        Me.colBABA_MEI.DataPropertyName = "BABA_MEI"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colBABA_MEI.DefaultCellStyle = DataGridViewCellStyle4
        Me.colBABA_MEI.HeaderText = "馬場"
        Me.colBABA_MEI.Name = "colBABA_MEI"
        Me.colBABA_MEI.ReadOnly = True
        Me.colBABA_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBABA_MEI.Width = 60
        '
        'colRACE_MEI
        '
        Me.colRACE_MEI.DataPropertyName = "RACE_MEI"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colRACE_MEI.DefaultCellStyle = DataGridViewCellStyle5
        Me.colRACE_MEI.HeaderText = "レース名"
        Me.colRACE_MEI.Name = "colRACE_MEI"
        Me.colRACE_MEI.ReadOnly = True
        Me.colRACE_MEI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRACE_MEI.Width = 232
        '
        'colKEIBAJO_CD
        '
        Me.colKEIBAJO_CD.DataPropertyName = "KEIBAJO_CD"
        Me.colKEIBAJO_CD.HeaderText = "競馬場CD"
        Me.colKEIBAJO_CD.Name = "colKEIBAJO_CD"
        Me.colKEIBAJO_CD.ReadOnly = True
        Me.colKEIBAJO_CD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKEIBAJO_CD.Visible = False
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
        'colGRADE_CD
        '
        Me.colGRADE_CD.DataPropertyName = "GRADE_CD"
        Me.colGRADE_CD.HeaderText = "種別CD"
        Me.colGRADE_CD.Name = "colGRADE_CD"
        Me.colGRADE_CD.ReadOnly = True
        Me.colGRADE_CD.Visible = False
        '
        'colR_HIDE
        '
        Me.colR_HIDE.DataPropertyName = "R_HIDE"
        Me.colR_HIDE.HeaderText = "colR_HIDE"
        Me.colR_HIDE.Name = "colR_HIDE"
        Me.colR_HIDE.ReadOnly = True
        Me.colR_HIDE.Visible = False
        '
        'cmdSentaku
        '
        Me.cmdSentaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdSentaku.Location = New System.Drawing.Point(5, 474)
        Me.cmdSentaku.Name = "cmdSentaku"
        Me.cmdSentaku.Size = New System.Drawing.Size(75, 23)
        Me.cmdSentaku.TabIndex = 3
        Me.cmdSentaku.TabStop = False
        Me.cmdSentaku.Text = "選択"
        Me.cmdSentaku.UseVisualStyleBackColor = True
        '
        'AmsLabel5
        '
        Me.AmsLabel5.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel5.Location = New System.Drawing.Point(7, 11)
        Me.AmsLabel5.Name = "AmsLabel5"
        Me.AmsLabel5.Size = New System.Drawing.Size(100, 20)
        Me.AmsLabel5.TabIndex = 0
        Me.AmsLabel5.Text = "並び順"
        Me.AmsLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSort
        '
        Me.cmbSort.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSort.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSort.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSort.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbSort.Location = New System.Drawing.Point(107, 11)
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.Size = New System.Drawing.Size(155, 20)
        Me.cmbSort.TabIndex = 1
        '
        'cmdClear
        '
        Me.cmdClear.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdClear.Location = New System.Drawing.Point(887, 6)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 23)
        Me.cmdClear.TabIndex = 10
        Me.cmdClear.TabStop = False
        Me.cmdClear.Text = "初期条件"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdHyoji
        '
        Me.cmdHyoji.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmdHyoji.Location = New System.Drawing.Point(887, 28)
        Me.cmdHyoji.Name = "cmdHyoji"
        Me.cmdHyoji.Size = New System.Drawing.Size(75, 23)
        Me.cmdHyoji.TabIndex = 11
        Me.cmdHyoji.TabStop = False
        Me.cmdHyoji.Text = "表示"
        Me.cmdHyoji.UseVisualStyleBackColor = True
        '
        'txtRaceMei
        '
        Me.txtRaceMei.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.txtRaceMei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtRaceMei.Location = New System.Drawing.Point(120, 28)
        Me.txtRaceMei.Name = "txtRaceMei"
        Me.txtRaceMei.Size = New System.Drawing.Size(336, 19)
        Me.txtRaceMei.TabIndex = 5
        '
        'cmbRaceShubetsu
        '
        Me.cmbRaceShubetsu.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbRaceShubetsu.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbRaceShubetsu.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRaceShubetsu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRaceShubetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbRaceShubetsu.FormattingEnabled = True
        Me.cmbRaceShubetsu.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbRaceShubetsu.Location = New System.Drawing.Point(591, 9)
        Me.cmbRaceShubetsu.Name = "cmbRaceShubetsu"
        Me.cmbRaceShubetsu.Size = New System.Drawing.Size(155, 20)
        Me.cmbRaceShubetsu.TabIndex = 7
        '
        'cmbKeibajo
        '
        Me.cmbKeibajo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKeibajo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKeibajo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbKeibajo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKeibajo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.cmbKeibajo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKeibajo.Location = New System.Drawing.Point(591, 28)
        Me.cmbKeibajo.Name = "cmbKeibajo"
        Me.cmbKeibajo.Size = New System.Drawing.Size(155, 20)
        Me.cmbKeibajo.TabIndex = 9
        '
        'txtKikanTo
        '
        Me.txtKikanTo.CustomFormat = "   yyyy / MM / dd"
        Me.txtKikanTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKikanTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtKikanTo.FormatEdit = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtKikanTo.Location = New System.Drawing.Point(301, 10)
        Me.txtKikanTo.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtKikanTo.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtKikanTo.Name = "txtKikanTo"
        Me.txtKikanTo.Size = New System.Drawing.Size(155, 19)
        Me.txtKikanTo.TabIndex = 3
        Me.txtKikanTo.Value = New Date(2018, 3, 31, 17, 32, 51, 278)
        '
        'AmsLabel4
        '
        Me.AmsLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.AmsLabel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel4.Location = New System.Drawing.Point(277, 10)
        Me.AmsLabel4.Name = "AmsLabel4"
        Me.AmsLabel4.Size = New System.Drawing.Size(26, 19)
        Me.AmsLabel4.TabIndex = 2
        Me.AmsLabel4.Text = "～"
        Me.AmsLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKikanFrom
        '
        Me.txtKikanFrom.CustomFormat = "   yyyy / MM / dd"
        Me.txtKikanFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKikanFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtKikanFrom.FormatEdit = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtKikanFrom.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKikanFrom.Location = New System.Drawing.Point(120, 10)
        Me.txtKikanFrom.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.txtKikanFrom.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtKikanFrom.Name = "txtKikanFrom"
        Me.txtKikanFrom.Size = New System.Drawing.Size(155, 19)
        Me.txtKikanFrom.TabIndex = 1
        Me.txtKikanFrom.Value = New Date(2018, 3, 31, 17, 32, 51, 280)
        '
        'AmsLabel3
        '
        Me.AmsLabel3.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel3.Location = New System.Drawing.Point(20, 28)
        Me.AmsLabel3.Name = "AmsLabel3"
        Me.AmsLabel3.Size = New System.Drawing.Size(100, 19)
        Me.AmsLabel3.TabIndex = 4
        Me.AmsLabel3.Text = "レース名"
        Me.AmsLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel1
        '
        Me.AmsLabel1.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel1.Location = New System.Drawing.Point(491, 28)
        Me.AmsLabel1.Name = "AmsLabel1"
        Me.AmsLabel1.Size = New System.Drawing.Size(100, 20)
        Me.AmsLabel1.TabIndex = 8
        Me.AmsLabel1.Text = "競馬場"
        Me.AmsLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AmsLabel2
        '
        Me.AmsLabel2.BackColor = System.Drawing.Color.Silver
        Me.AmsLabel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AmsLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.AmsLabel2.Location = New System.Drawing.Point(491, 9)
        Me.AmsLabel2.Name = "AmsLabel2"
        Me.AmsLabel2.Size = New System.Drawing.Size(100, 20)
        Me.AmsLabel2.TabIndex = 6
        Me.AmsLabel2.Text = "レース種別"
        Me.AmsLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKikan
        '
        Me.txtKikan.BackColor = System.Drawing.Color.Silver
        Me.txtKikan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.txtKikan.Location = New System.Drawing.Point(20, 10)
        Me.txtKikan.Name = "txtKikan"
        Me.txtKikan.Size = New System.Drawing.Size(100, 19)
        Me.txtKikan.TabIndex = 0
        Me.txtKikan.Text = "期間"
        Me.txtKikan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSBH0010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 580)
        Me.Controls.Add(Me.AmsPanel1)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdHyoji)
        Me.Controls.Add(Me.txtRaceMei)
        Me.Controls.Add(Me.cmbRaceShubetsu)
        Me.Controls.Add(Me.cmbKeibajo)
        Me.Controls.Add(Me.txtKikanTo)
        Me.Controls.Add(Me.AmsLabel4)
        Me.Controls.Add(Me.txtKikanFrom)
        Me.Controls.Add(Me.AmsLabel3)
        Me.Controls.Add(Me.AmsLabel1)
        Me.Controls.Add(Me.AmsLabel2)
        Me.Controls.Add(Me.txtKikan)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frmSBH0010"
        Me.Text = "出馬表検索"
        Me.AmsPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtKikan As AMSControl.AMSLabel
    Friend WithEvents AmsLabel1 As AMSControl.AMSLabel
    Friend WithEvents AmsLabel2 As AMSControl.AMSLabel
    Friend WithEvents AmsLabel3 As AMSControl.AMSLabel
    Friend WithEvents txtKikanFrom As AMSControl.AMSDateBox
    Friend WithEvents AmsLabel4 As AMSControl.AMSLabel
    Friend WithEvents txtKikanTo As AMSControl.AMSDateBox
    Friend WithEvents cmbKeibajo As AMSControl.AMSComboBox
    Friend WithEvents cmbRaceShubetsu As AMSControl.AMSComboBox
    Friend WithEvents txtRaceMei As AMSControl.AMSTextBox
    Friend WithEvents cmdHyoji As AMSControl.AMSButton
    Friend WithEvents dgvList As AMSControl.AMSGridView
    Friend WithEvents AmsPanel1 As AMSControl.AMSPanel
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
    Friend WithEvents AmsLabel5 As AMSControl.AMSLabel
    Friend WithEvents cmbSort As AMSControl.AMSComboBox
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnSDL0010 As System.Windows.Forms.Button
    Friend WithEvents colNICHIJI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGRADE_SORT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGRADE_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKEIBAJO_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKAISU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNISSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colJOKEN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKYORI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBABA_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRACE_MEI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKEIBAJO_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDATA_KBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGRADE_CD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colR_HIDE As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
