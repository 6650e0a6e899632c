Partial Class frmSBH0020
    Inherits UmaViewNext.frmUmaBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlButtton = New AMSControl.AMSPanel(Me.components)
        Me.pnlTateShutsubahyoBase = New AMSControl.AMSPanel(Me.components)
        Me.pnlTateOdds1 = New AMSControl.AMSPanel(Me.components)
        Me.btnOddsUpd = New AMSControl.AMSButton(Me.components)
        Me.lblWide = New AMSControl.AMSLabel(Me.components)
        Me.lblUmaren = New AMSControl.AMSLabel(Me.components)
        Me.lblWakuren = New AMSControl.AMSLabel(Me.components)
        Me.lblWideTime = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenTime = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenTime = New AMSControl.AMSLabel(Me.components)
        Me.lblTanTime = New AMSControl.AMSLabel(Me.components)
        Me.lblTanFuku = New AMSControl.AMSLabel(Me.components)
        Me.dgvTateOddsWide = New AMSControl.AMSGridView(Me.components)
        Me.WIDE_NINKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WIDE_NINKI_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WIDE_KUMIBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WIDE_ODDS_MIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WIDE_ODDS_MIN_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WIDE_ODDS_MAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WIDE_ODDS_MAX_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTateOddsUmaren = New AMSControl.AMSGridView(Me.components)
        Me.UMAREN_NINKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMAREN_NINKI_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMAREN_KUMIBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMAREN_ODDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMAREN_ODDS_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTateOddsWakuren = New AMSControl.AMSGridView(Me.components)
        Me.WAKUREN_NINKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WAKUREN_NINKI_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WAKUREN_KUMIBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WAKUREN_ODDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WAKUREN_ODDS_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTateOddsTanFuku = New AMSControl.AMSGridView(Me.components)
        Me.NINKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NINKI_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMABAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TANSYO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TANSYO_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FUKUSYO_MIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FUKUSYO_MIN_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FUKUSYO_MAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FUKUSYO_MAX_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlTateYoso = New AMSControl.AMSPanel(Me.components)
        Me.dgvTateHedYoso = New AMSControl.AMSGridView(Me.components)
        Me.dgvTateYoso = New AMSControl.AMSGridView(Me.components)
        Me.pnlTateKekka = New AMSControl.AMSPanel(Me.components)
        Me.dgvTateHedKekka = New AMSControl.AMSGridView(Me.components)
        Me.lblAgariHed = New AMSControl.AMSLabel(Me.components)
        Me.lbl4crnrHed = New AMSControl.AMSLabel(Me.components)
        Me.lbl2crnrHed = New AMSControl.AMSLabel(Me.components)
        Me.lblHalonHed = New AMSControl.AMSLabel(Me.components)
        Me.lbl3crnrHed = New AMSControl.AMSLabel(Me.components)
        Me.lbl1crnrHed = New AMSControl.AMSLabel(Me.components)
        Me.lblAgariTime = New AMSControl.AMSLabel(Me.components)
        Me.lbl4crnrJuni = New AMSControl.AMSLabel(Me.components)
        Me.lbl2crnrJuni = New AMSControl.AMSLabel(Me.components)
        Me.lblHalonTime = New AMSControl.AMSLabel(Me.components)
        Me.lbl3crnrJuni = New AMSControl.AMSLabel(Me.components)
        Me.lblSetsumei = New AMSControl.AMSLabel(Me.components)
        Me.lbl1crnrJuni = New AMSControl.AMSLabel(Me.components)
        Me.lblTimeHeader = New AMSControl.AMSLabel(Me.components)
        Me.lblCrnrHeader = New AMSControl.AMSLabel(Me.components)
        Me.dgvTateKekka = New AMSControl.AMSGridView(Me.components)
        Me.pnlTateChakudosu = New AMSControl.AMSPanel(Me.components)
        Me.dgvTateHedChakudosu = New AMSControl.AMSGridView(Me.components)
        Me.dgvTateChakudosu = New AMSControl.AMSGridView(Me.components)
        Me.pnlTateOdds2 = New AMSControl.AMSPanel(Me.components)
        Me.btnOddsUpd2 = New AMSControl.AMSButton(Me.components)
        Me.lbl3Rentan = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFuku = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatan = New AMSControl.AMSLabel(Me.components)
        Me.dgvTateOdds3rentan = New AMSControl.AMSGridView(Me.components)
        Me.RENTAN_NINKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENTAN_NINKI_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENTAN_KUMIBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENTAN_ODDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENTAN_ODDS_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTateOdds3Renfuku = New AMSControl.AMSGridView(Me.components)
        Me.RENFUKU_NINKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENFUKU_NINKI_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENFUKU_KUMIBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENFUKU_ODDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RENFUKU_ODDS_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvTateOddsUmatan = New AMSControl.AMSGridView(Me.components)
        Me.UMATAN_NINKI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMATAN_NINKI_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMATAN_KUMIBAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMATAN_ODDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMATAN_ODDS_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl3RentanTime = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanTime = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuTime = New AMSControl.AMSLabel(Me.components)
        Me.pnlTateHarai = New AMSControl.AMSPanel(Me.components)
        Me.lblHaraiJohoNashi = New AMSControl.AMSLabel(Me.components)
        Me.lblHenkanHeader = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuHeader = New AMSControl.AMSLabel(Me.components)
        Me.lblWideHeader = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanHeader = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuHeader = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanHeader = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenHeader = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenHeader = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lblWideTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lblTanTokusyu = New AMSControl.AMSLabel(Me.components)
        Me.lblTanHeader = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanNinki6 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideNinki7 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideNinki6 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanNinki5 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanNinki6 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuNinki5 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideNinki5 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuPay3 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanPay6 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanPay3 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanNinki5 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanNinki3 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuNinki4 = New AMSControl.AMSLabel(Me.components)
        Me.lblWidePay7 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lblWidePay6 = New AMSControl.AMSLabel(Me.components)
        Me.lblWidePay3 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanNinki4 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenPay3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenPay3 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanPay6 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanPay3 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanNinki2 = New AMSControl.AMSLabel(Me.components)
        Me.lblHenkan = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuPay5 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuPay3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideNinki4 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanKumi6 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanNinki4 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanPay3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideKumi7 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideKumi6 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuPay2 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanPay5 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanPay2 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanKumi6 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanNinki1 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuKumi5 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lblWidePay5 = New AMSControl.AMSLabel(Me.components)
        Me.lblWidePay2 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanKumi5 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenPay2 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenPay2 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanPay5 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanPay2 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanKumi3 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuPay4 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuPay2 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideKumi5 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuPay1 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanPay4 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanPay1 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanKumi5 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuKumi4 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanPay2 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lblWidePay4 = New AMSControl.AMSLabel(Me.components)
        Me.lblWidePay1 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenFukuKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanKumi4 = New AMSControl.AMSLabel(Me.components)
        Me.lbl3RenTanKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenPay1 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenPay1 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanPay4 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanPay1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanKumi2 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideKumi4 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuPay1 = New AMSControl.AMSLabel(Me.components)
        Me.lblWideKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanKumi4 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmatanKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.lblUmarenKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.lblWakurenKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.lblFukuKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanPay1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTanKumi1 = New AMSControl.AMSLabel(Me.components)
        Me.pnlTateShutsubahyo = New AMSControl.AMSPanel(Me.components)
        Me.dgvTateHedShutsubahyo = New AMSControl.AMSGridView(Me.components)
        Me.dgvTateShutsubahyo = New AMSControl.AMSGridView(Me.components)
        Me.pnlTateZensoJoho = New AMSControl.AMSPanel(Me.components)
        Me.dgvTateHedZensoJoho = New AMSControl.AMSGridView(Me.components)
        Me.dgvTateZensoJoho = New AMSControl.AMSGridView(Me.components)
        Me.pnlUmabanHeader = New AMSControl.AMSPanel(Me.components)
        Me.picBlinkerHed = New AMSControl.AMSPictureBox(Me.components)
        Me.lblHedFuku = New AMSControl.AMSLabel(Me.components)
        Me.txtSeireishoku = New AMSControl.AMSLabel(Me.components)
        Me.txtChichiMei = New AMSControl.AMSLabel(Me.components)
        Me.txtHahaMei = New AMSControl.AMSLabel(Me.components)
        Me.txtUmaMei = New AMSControl.AMSLabel(Me.components)
        Me.lblHedWakuban = New AMSControl.AMSLabel(Me.components)
        Me.lblHedUmaban = New AMSControl.AMSLabel(Me.components)
        Me.pnlTateShutsubahyoMain = New AMSControl.AMSPanel(Me.components)
        Me.pnlTateShutsubahyoSub = New AMSControl.AMSPanel(Me.components)
        Me.pnlYokoShutsubahyoBase = New AMSControl.AMSPanel(Me.components)
        Me.AmsLabel3 = New AMSControl.AMSLabel(Me.components)
        Me.btnHarai = New AMSControl.AMSButton(Me.components)
        Me.btnLeft = New AMSControl.AMSButton(Me.components)
        Me.btnKekka = New AMSControl.AMSButton(Me.components)
        Me.btnYoso = New AMSControl.AMSButton(Me.components)
        Me.btnZensoJoho = New AMSControl.AMSButton(Me.components)
        Me.btnPrint = New AMSControl.AMSButton(Me.components)
        Me.btnOdds2 = New AMSControl.AMSButton(Me.components)
        Me.btnOdds1 = New AMSControl.AMSButton(Me.components)
        Me.btnChakudosu = New AMSControl.AMSButton(Me.components)
        Me.btnTateYokoChange = New AMSControl.AMSButton(Me.components)
        Me.btnShutsubaHyo = New AMSControl.AMSButton(Me.components)
        Me.btnRight = New AMSControl.AMSButton(Me.components)
        Me.pnlHeader = New AMSControl.AMSPanel(Me.components)
        Me.btnWIN5Joho = New AMSControl.AMSButton(Me.components)
        Me.lblChushi = New AMSControl.AMSLabel(Me.components)
        Me.btnCourseJoho = New AMSControl.AMSButton(Me.components)
        Me.btnRaceJoho = New AMSControl.AMSButton(Me.components)
        Me.lblKikan = New AMSControl.AMSLabel(Me.components)
        Me.lblCourse = New AMSControl.AMSLabel(Me.components)
        Me.lblJoken = New AMSControl.AMSLabel(Me.components)
        Me.lblBasho = New AMSControl.AMSLabel(Me.components)
        Me.lblGrade = New AMSControl.AMSLabel(Me.components)
        Me.lblTime = New AMSControl.AMSLabel(Me.components)
        Me.lblKyori = New AMSControl.AMSLabel(Me.components)
        Me.lblBaba = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel2 = New AMSControl.AMSLabel(Me.components)
        Me.AmsLabel1 = New AMSControl.AMSLabel(Me.components)
        Me.lblTenki = New AMSControl.AMSLabel(Me.components)
        Me.pnlButtton.SuspendLayout()
        Me.pnlTateShutsubahyoBase.SuspendLayout()
        Me.pnlTateOdds1.SuspendLayout()
        CType(Me.dgvTateOddsWide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateOddsUmaren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateOddsWakuren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateOddsTanFuku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTateYoso.SuspendLayout()
        CType(Me.dgvTateHedYoso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateYoso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTateKekka.SuspendLayout()
        CType(Me.dgvTateHedKekka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateKekka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTateChakudosu.SuspendLayout()
        CType(Me.dgvTateHedChakudosu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateChakudosu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTateOdds2.SuspendLayout()
        CType(Me.dgvTateOdds3rentan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateOdds3Renfuku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateOddsUmatan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTateHarai.SuspendLayout()
        Me.pnlTateShutsubahyo.SuspendLayout()
        CType(Me.dgvTateHedShutsubahyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateShutsubahyo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTateZensoJoho.SuspendLayout()
        CType(Me.dgvTateHedZensoJoho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTateZensoJoho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUmabanHeader.SuspendLayout()
        CType(Me.picBlinkerHed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTateShutsubahyoMain.SuspendLayout()
        Me.pnlYokoShutsubahyoBase.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'pnlButtton
        '
        Me.pnlButtton.Controls.Add(Me.pnlTateShutsubahyoBase)
        Me.pnlButtton.Controls.Add(Me.pnlYokoShutsubahyoBase)
        Me.pnlButtton.Controls.Add(Me.btnHarai)
        Me.pnlButtton.Controls.Add(Me.btnLeft)
        Me.pnlButtton.Controls.Add(Me.btnKekka)
        Me.pnlButtton.Controls.Add(Me.btnYoso)
        Me.pnlButtton.Controls.Add(Me.btnZensoJoho)
        Me.pnlButtton.Controls.Add(Me.btnPrint)
        Me.pnlButtton.Controls.Add(Me.btnOdds2)
        Me.pnlButtton.Controls.Add(Me.btnOdds1)
        Me.pnlButtton.Controls.Add(Me.btnChakudosu)
        Me.pnlButtton.Controls.Add(Me.btnTateYokoChange)
        Me.pnlButtton.Controls.Add(Me.btnShutsubaHyo)
        Me.pnlButtton.Controls.Add(Me.btnRight)
        Me.pnlButtton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlButtton.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlButtton.Location = New System.Drawing.Point(0, 42)
        Me.pnlButtton.Name = "pnlButtton"
        Me.pnlButtton.Size = New System.Drawing.Size(1008, 538)
        Me.pnlButtton.TabIndex = 1
        '
        'pnlTateShutsubahyoBase
        '
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateOdds1)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateYoso)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateKekka)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateChakudosu)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateOdds2)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateHarai)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateShutsubahyo)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateZensoJoho)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlUmabanHeader)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.lblHedWakuban)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.lblHedUmaban)
        Me.pnlTateShutsubahyoBase.Controls.Add(Me.pnlTateShutsubahyoMain)
        Me.pnlTateShutsubahyoBase.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateShutsubahyoBase.Location = New System.Drawing.Point(0, 29)
        Me.pnlTateShutsubahyoBase.Name = "pnlTateShutsubahyoBase"
        Me.pnlTateShutsubahyoBase.Size = New System.Drawing.Size(1008, 459)
        Me.pnlTateShutsubahyoBase.TabIndex = 15
        '
        'pnlTateOdds1
        '
        Me.pnlTateOdds1.Controls.Add(Me.btnOddsUpd)
        Me.pnlTateOdds1.Controls.Add(Me.lblWide)
        Me.pnlTateOdds1.Controls.Add(Me.lblUmaren)
        Me.pnlTateOdds1.Controls.Add(Me.lblWakuren)
        Me.pnlTateOdds1.Controls.Add(Me.lblWideTime)
        Me.pnlTateOdds1.Controls.Add(Me.lblUmarenTime)
        Me.pnlTateOdds1.Controls.Add(Me.lblWakurenTime)
        Me.pnlTateOdds1.Controls.Add(Me.lblTanTime)
        Me.pnlTateOdds1.Controls.Add(Me.lblTanFuku)
        Me.pnlTateOdds1.Controls.Add(Me.dgvTateOddsWide)
        Me.pnlTateOdds1.Controls.Add(Me.dgvTateOddsUmaren)
        Me.pnlTateOdds1.Controls.Add(Me.dgvTateOddsWakuren)
        Me.pnlTateOdds1.Controls.Add(Me.dgvTateOddsTanFuku)
        Me.pnlTateOdds1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.pnlTateOdds1.Location = New System.Drawing.Point(90, 256)
        Me.pnlTateOdds1.Name = "pnlTateOdds1"
        Me.pnlTateOdds1.Size = New System.Drawing.Size(80, 247)
        Me.pnlTateOdds1.TabIndex = 17
        Me.pnlTateOdds1.Visible = False
        '
        'btnOddsUpd
        '
        Me.btnOddsUpd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOddsUpd.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.btnOddsUpd.Location = New System.Drawing.Point(945, 14)
        Me.btnOddsUpd.Name = "btnOddsUpd"
        Me.btnOddsUpd.Size = New System.Drawing.Size(52, 41)
        Me.btnOddsUpd.TabIndex = 22
        Me.btnOddsUpd.Text = "オッズ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "更新"
        Me.btnOddsUpd.UseVisualStyleBackColor = True
        '
        'lblWide
        '
        Me.lblWide.BackColor = System.Drawing.SystemColors.Control
        Me.lblWide.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWide.Location = New System.Drawing.Point(669, 14)
        Me.lblWide.Name = "lblWide"
        Me.lblWide.Size = New System.Drawing.Size(58, 16)
        Me.lblWide.TabIndex = 18
        Me.lblWide.Text = "ワイド"
        Me.lblWide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUmaren
        '
        Me.lblUmaren.BackColor = System.Drawing.SystemColors.Control
        Me.lblUmaren.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmaren.Location = New System.Drawing.Point(493, 14)
        Me.lblUmaren.Name = "lblUmaren"
        Me.lblUmaren.Size = New System.Drawing.Size(58, 16)
        Me.lblUmaren.TabIndex = 19
        Me.lblUmaren.Text = "馬連"
        Me.lblUmaren.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWakuren
        '
        Me.lblWakuren.BackColor = System.Drawing.SystemColors.Control
        Me.lblWakuren.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakuren.Location = New System.Drawing.Point(321, 14)
        Me.lblWakuren.Name = "lblWakuren"
        Me.lblWakuren.Size = New System.Drawing.Size(58, 16)
        Me.lblWakuren.TabIndex = 20
        Me.lblWakuren.Text = "枠連"
        Me.lblWakuren.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWideTime
        '
        Me.lblWideTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblWideTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWideTime.ForeColor = System.Drawing.Color.Red
        Me.lblWideTime.Location = New System.Drawing.Point(847, 14)
        Me.lblWideTime.Name = "lblWideTime"
        Me.lblWideTime.Size = New System.Drawing.Size(96, 16)
        Me.lblWideTime.TabIndex = 21
        Me.lblWideTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmarenTime
        '
        Me.lblUmarenTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblUmarenTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblUmarenTime.ForeColor = System.Drawing.Color.Red
        Me.lblUmarenTime.Location = New System.Drawing.Point(557, 14)
        Me.lblUmarenTime.Name = "lblUmarenTime"
        Me.lblUmarenTime.Size = New System.Drawing.Size(96, 16)
        Me.lblUmarenTime.TabIndex = 21
        Me.lblUmarenTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWakurenTime
        '
        Me.lblWakurenTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblWakurenTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblWakurenTime.ForeColor = System.Drawing.Color.Red
        Me.lblWakurenTime.Location = New System.Drawing.Point(387, 14)
        Me.lblWakurenTime.Name = "lblWakurenTime"
        Me.lblWakurenTime.Size = New System.Drawing.Size(96, 16)
        Me.lblWakurenTime.TabIndex = 21
        Me.lblWakurenTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanTime
        '
        Me.lblTanTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblTanTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanTime.ForeColor = System.Drawing.Color.Red
        Me.lblTanTime.Location = New System.Drawing.Point(216, 14)
        Me.lblTanTime.Name = "lblTanTime"
        Me.lblTanTime.Size = New System.Drawing.Size(96, 16)
        Me.lblTanTime.TabIndex = 21
        Me.lblTanTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTanFuku
        '
        Me.lblTanFuku.BackColor = System.Drawing.SystemColors.Control
        Me.lblTanFuku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.lblTanFuku.Location = New System.Drawing.Point(11, 14)
        Me.lblTanFuku.Name = "lblTanFuku"
        Me.lblTanFuku.Size = New System.Drawing.Size(76, 16)
        Me.lblTanFuku.TabIndex = 21
        Me.lblTanFuku.Text = "単勝・複勝"
        Me.lblTanFuku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvTateOddsWide
        '
        Me.dgvTateOddsWide.AllowUserToAddRows = False
        Me.dgvTateOddsWide.AllowUserToDeleteRows = False
        Me.dgvTateOddsWide.AllowUserToResizeColumns = False
        Me.dgvTateOddsWide.AllowUserToResizeRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateOddsWide.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvTateOddsWide.ColumnHeadersHeight = 20
        Me.dgvTateOddsWide.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateOddsWide.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WIDE_NINKI, Me.WIDE_NINKI_SORT, Me.WIDE_KUMIBAN, Me.WIDE_ODDS_MIN, Me.WIDE_ODDS_MIN_SORT, Me.WIDE_ODDS_MAX, Me.WIDE_ODDS_MAX_SORT})
        Me.dgvTateOddsWide.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateOddsWide.GridColor = System.Drawing.Color.Gray
        Me.dgvTateOddsWide.Location = New System.Drawing.Point(665, 34)
        Me.dgvTateOddsWide.MultiSelect = False
        Me.dgvTateOddsWide.Name = "dgvTateOddsWide"
        Me.dgvTateOddsWide.ReadOnly = True
        Me.dgvTateOddsWide.RowHeadersVisible = False
        Me.dgvTateOddsWide.RowTemplate.Height = 21
        Me.dgvTateOddsWide.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateOddsWide.Size = New System.Drawing.Size(278, 211)
        Me.dgvTateOddsWide.TabIndex = 4
        '
        'WIDE_NINKI
        '
        Me.WIDE_NINKI.DataPropertyName = "WIDE_NINKI"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WIDE_NINKI.DefaultCellStyle = DataGridViewCellStyle10
        Me.WIDE_NINKI.HeaderText = "人気"
        Me.WIDE_NINKI.Name = "WIDE_NINKI"
        Me.WIDE_NINKI.ReadOnly = True
        Me.WIDE_NINKI.Width = 48
        '
        'WIDE_NINKI_SORT
        '
        Me.WIDE_NINKI_SORT.DataPropertyName = "WIDE_NINKI_SORT"
        Me.WIDE_NINKI_SORT.HeaderText = "WIDE_NINKI_SORT"
        Me.WIDE_NINKI_SORT.Name = "WIDE_NINKI_SORT"
        Me.WIDE_NINKI_SORT.ReadOnly = True
        Me.WIDE_NINKI_SORT.Visible = False
        '
        'WIDE_KUMIBAN
        '
        Me.WIDE_KUMIBAN.DataPropertyName = "WIDE_KUMIBAN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WIDE_KUMIBAN.DefaultCellStyle = DataGridViewCellStyle11
        Me.WIDE_KUMIBAN.HeaderText = "組番"
        Me.WIDE_KUMIBAN.Name = "WIDE_KUMIBAN"
        Me.WIDE_KUMIBAN.ReadOnly = True
        Me.WIDE_KUMIBAN.Width = 50
        '
        'WIDE_ODDS_MIN
        '
        Me.WIDE_ODDS_MIN.DataPropertyName = "WIDE_ODDS_MIN"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N1"
        Me.WIDE_ODDS_MIN.DefaultCellStyle = DataGridViewCellStyle12
        Me.WIDE_ODDS_MIN.HeaderText = "オッズ(小)"
        Me.WIDE_ODDS_MIN.Name = "WIDE_ODDS_MIN"
        Me.WIDE_ODDS_MIN.ReadOnly = True
        Me.WIDE_ODDS_MIN.Width = 80
        '
        'WIDE_ODDS_MIN_SORT
        '
        Me.WIDE_ODDS_MIN_SORT.DataPropertyName = "WIDE_ODDS_MIN_SORT"
        Me.WIDE_ODDS_MIN_SORT.HeaderText = "WIDE_ODDS_MIN_SORT"
        Me.WIDE_ODDS_MIN_SORT.Name = "WIDE_ODDS_MIN_SORT"
        Me.WIDE_ODDS_MIN_SORT.ReadOnly = True
        Me.WIDE_ODDS_MIN_SORT.Visible = False
        '
        'WIDE_ODDS_MAX
        '
        Me.WIDE_ODDS_MAX.DataPropertyName = "WIDE_ODDS_MAX"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N1"
        Me.WIDE_ODDS_MAX.DefaultCellStyle = DataGridViewCellStyle13
        Me.WIDE_ODDS_MAX.HeaderText = "オッズ(大)"
        Me.WIDE_ODDS_MAX.Name = "WIDE_ODDS_MAX"
        Me.WIDE_ODDS_MAX.ReadOnly = True
        Me.WIDE_ODDS_MAX.Width = 80
        '
        'WIDE_ODDS_MAX_SORT
        '
        Me.WIDE_ODDS_MAX_SORT.DataPropertyName = "WIDE_ODDS_MAX_SORT"
        Me.WIDE_ODDS_MAX_SORT.HeaderText = "WIDE_ODDS_MAX_SORT"
        Me.WIDE_ODDS_MAX_SORT.Name = "WIDE_ODDS_MAX_SORT"
        Me.WIDE_ODDS_MAX_SORT.ReadOnly = True
        Me.WIDE_ODDS_MAX_SORT.Visible = False
        '
        'dgvTateOddsUmaren
        '
        Me.dgvTateOddsUmaren.AllowUserToAddRows = False
        Me.dgvTateOddsUmaren.AllowUserToDeleteRows = False
        Me.dgvTateOddsUmaren.AllowUserToResizeColumns = False
        Me.dgvTateOddsUmaren.AllowUserToResizeRows = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateOddsUmaren.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvTateOddsUmaren.ColumnHeadersHeight = 20
        Me.dgvTateOddsUmaren.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateOddsUmaren.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UMAREN_NINKI, Me.UMAREN_NINKI_SORT, Me.UMAREN_KUMIBAN, Me.UMAREN_ODDS, Me.UMAREN_ODDS_SORT})
        Me.dgvTateOddsUmaren.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateOddsUmaren.GridColor = System.Drawing.Color.Gray
        Me.dgvTateOddsUmaren.Location = New System.Drawing.Point(489, 34)
        Me.dgvTateOddsUmaren.MultiSelect = False
        Me.dgvTateOddsUmaren.Name = "dgvTateOddsUmaren"
        Me.dgvTateOddsUmaren.ReadOnly = True
        Me.dgvTateOddsUmaren.RowHeadersVisible = False
        Me.dgvTateOddsUmaren.RowTemplate.Height = 21
        Me.dgvTateOddsUmaren.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateOddsUmaren.Size = New System.Drawing.Size(170, 211)
        Me.dgvTateOddsUmaren.TabIndex = 3
        '
        'UMAREN_NINKI
        '
        Me.UMAREN_NINKI.DataPropertyName = "UMAREN_NINKI"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UMAREN_NINKI.DefaultCellStyle = DataGridViewCellStyle15
        Me.UMAREN_NINKI.HeaderText = "人気"
        Me.UMAREN_NINKI.Name = "UMAREN_NINKI"
        Me.UMAREN_NINKI.ReadOnly = True
        Me.UMAREN_NINKI.Width = 45
        '
        'UMAREN_NINKI_SORT
        '
        Me.UMAREN_NINKI_SORT.DataPropertyName = "UMAREN_NINKI_SORT"
        Me.UMAREN_NINKI_SORT.HeaderText = "UMAREN_NINKI_SORT"
        Me.UMAREN_NINKI_SORT.Name = "UMAREN_NINKI_SORT"
        Me.UMAREN_NINKI_SORT.ReadOnly = True
        Me.UMAREN_NINKI_SORT.Visible = False
        '
        'UMAREN_KUMIBAN
        '
        Me.UMAREN_KUMIBAN.DataPropertyName = "UMAREN_KUMIBAN"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UMAREN_KUMIBAN.DefaultCellStyle = DataGridViewCellStyle16
        Me.UMAREN_KUMIBAN.HeaderText = "組番"
        Me.UMAREN_KUMIBAN.Name = "UMAREN_KUMIBAN"
        Me.UMAREN_KUMIBAN.ReadOnly = True
        Me.UMAREN_KUMIBAN.Width = 50
        '
        'UMAREN_ODDS
        '
        Me.UMAREN_ODDS.DataPropertyName = "UMAREN_ODDS"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N1"
        Me.UMAREN_ODDS.DefaultCellStyle = DataGridViewCellStyle1
        Me.UMAREN_ODDS.HeaderText = "オッズ"
        Me.UMAREN_ODDS.Name = "UMAREN_ODDS"
        Me.UMAREN_ODDS.ReadOnly = True
        Me.UMAREN_ODDS.Width = 55
        '
        'UMAREN_ODDS_SORT
        '
        Me.UMAREN_ODDS_SORT.DataPropertyName = "UMAREN_ODDS_SORT"
        Me.UMAREN_ODDS_SORT.HeaderText = "UMAREN_ODDS_SORT"
        Me.UMAREN_ODDS_SORT.Name = "UMAREN_ODDS_SORT"
        Me.UMAREN_ODDS_SORT.ReadOnly = True
        Me.UMAREN_ODDS_SORT.Visible = False
        '
        'dgvTateOddsWakuren
        '
        Me.dgvTateOddsWakuren.AllowUserToAddRows = False
        Me.dgvTateOddsWakuren.AllowUserToDeleteRows = False
        Me.dgvTateOddsWakuren.AllowUserToResizeColumns = False
        Me.dgvTateOddsWakuren.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateOddsWakuren.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTateOddsWakuren.ColumnHeadersHeight = 20
        Me.dgvTateOddsWakuren.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateOddsWakuren.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WAKUREN_NINKI, Me.WAKUREN_NINKI_SORT, Me.WAKUREN_KUMIBAN, Me.WAKUREN_ODDS, Me.WAKUREN_ODDS_SORT})
        Me.dgvTateOddsWakuren.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateOddsWakuren.GridColor = System.Drawing.Color.Gray
        Me.dgvTateOddsWakuren.Location = New System.Drawing.Point(318, 34)
        Me.dgvTateOddsWakuren.MultiSelect = False
        Me.dgvTateOddsWakuren.Name = "dgvTateOddsWakuren"
        Me.dgvTateOddsWakuren.ReadOnly = True
        Me.dgvTateOddsWakuren.RowHeadersVisible = False
        Me.dgvTateOddsWakuren.RowTemplate.Height = 21
        Me.dgvTateOddsWakuren.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateOddsWakuren.Size = New System.Drawing.Size(165, 211)
        Me.dgvTateOddsWakuren.TabIndex = 2
        '
        'WAKUREN_NINKI
        '
        Me.WAKUREN_NINKI.DataPropertyName = "WAKUREN_NINKI"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WAKUREN_NINKI.DefaultCellStyle = DataGridViewCellStyle3
        Me.WAKUREN_NINKI.HeaderText = "人気"
        Me.WAKUREN_NINKI.Name = "WAKUREN_NINKI"
        Me.WAKUREN_NINKI.ReadOnly = True
        Me.WAKUREN_NINKI.Width = 45
        '
        'WAKUREN_NINKI_SORT
        '
        Me.WAKUREN_NINKI_SORT.DataPropertyName = "WAKUREN_NINKI_SORT"
        Me.WAKUREN_NINKI_SORT.HeaderText = "WAKUREN_NINKI_SORT"
        Me.WAKUREN_NINKI_SORT.Name = "WAKUREN_NINKI_SORT"
        Me.WAKUREN_NINKI_SORT.ReadOnly = True
        Me.WAKUREN_NINKI_SORT.Visible = False
        '
        'WAKUREN_KUMIBAN
        '
        Me.WAKUREN_KUMIBAN.DataPropertyName = "WAKUREN_KUMIBAN"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WAKUREN_KUMIBAN.DefaultCellStyle = DataGridViewCellStyle4
        Me.WAKUREN_KUMIBAN.HeaderText = "組番"
        Me.WAKUREN_KUMIBAN.Name = "WAKUREN_KUMIBAN"
        Me.WAKUREN_KUMIBAN.ReadOnly = True
        Me.WAKUREN_KUMIBAN.Width = 50
        '
        'WAKUREN_ODDS
        '
        Me.WAKUREN_ODDS.DataPropertyName = "WAKUREN_ODDS"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N1"
        Me.WAKUREN_ODDS.DefaultCellStyle = DataGridViewCellStyle5
        Me.WAKUREN_ODDS.HeaderText = "オッズ"
        Me.WAKUREN_ODDS.Name = "WAKUREN_ODDS"
        Me.WAKUREN_ODDS.ReadOnly = True
        Me.WAKUREN_ODDS.Width = 50
        '
        'WAKUREN_ODDS_SORT
        '
        Me.WAKUREN_ODDS_SORT.DataPropertyName = "WAKUREN_ODDS_SORT"
        Me.WAKUREN_ODDS_SORT.HeaderText = "WAKUREN_ODDS_SORT"
        Me.WAKUREN_ODDS_SORT.Name = "WAKUREN_ODDS_SORT"
        Me.WAKUREN_ODDS_SORT.ReadOnly = True
        Me.WAKUREN_ODDS_SORT.Visible = False
        '
        'dgvTateOddsTanFuku
        '
        Me.dgvTateOddsTanFuku.AllowUserToAddRows = False
        Me.dgvTateOddsTanFuku.AllowUserToDeleteRows = False
        Me.dgvTateOddsTanFuku.AllowUserToResizeColumns = False
        Me.dgvTateOddsTanFuku.AllowUserToResizeRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTateOddsTanFuku.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvTateOddsTanFuku.ColumnHeadersHeight = 20
        Me.dgvTateOddsTanFuku.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTateOddsTanFuku.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NINKI, Me.NINKI_SORT, Me.UMABAN, Me.TANSYO, Me.TANSYO_SORT, Me.FUKUSYO_MIN, Me.FUKUSYO_MIN_SORT, Me.FUKUSYO_MAX, Me.FUKUSYO_MAX_SORT})
        Me.dgvTateOddsTanFuku.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.dgvTateOddsTanFuku.GridColor = System.Drawing.Color.Gray
        Me.dgvTateOddsTanFuku.Location = New System.Drawing.Point(8, 34)
        Me.dgvTateOddsTanFuku.MultiSelect = False
        Me.dgvTateOddsTanFuku.Name = "dgvTateOddsTanFuku"
        Me.dgvTateOddsTanFuku.ReadOnly = True
        Me.dgvTateOddsTanFuku.RowHeadersVisible = False
        Me.dgvTateOddsTanFuku.RowTemplate.Height = 21
        Me.dgvTateOddsTanFuku.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTateOddsTanFuku.Size = New System.Drawing.Size(304, 211)
        Me.dgvTateOddsTanFuku.TabIndex = 1
        '
        'NINKI
        '
        Me.NINKI.DataPropertyName = "NINKI"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.NullValue = Nothing
        Me.NINKI.DefaultCellStyle = DataGridViewCellStyle7
        Me.NINKI.HeaderText = "人気"
        Me.NINKI.Name = "NINKI"
        Me.NINKI.ReadOnly = True
        Me.NINKI.Width = 44
        '
        'NINKI_SORT
        '
        Me.NINKI_SORT.DataPropertyName = "NINKI_SORT"
        Me.NINKI_SORT.HeaderText = "NINKI_SORT"
        Me.NINKI_SORT.Name = "NINKI_SORT"
        Me.NINKI_SORT.ReadOnly = True
        Me.NINKI_SORT.Visible = False
        '
        'UMABAN
        '
        Me.UMABAN.DataPropertyName = "UMABAN"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.UMABAN.DefaultCellStyle = DataGridViewCellStyle8
        Me.UMABAN.HeaderText = "馬番"
        Me.UMABAN.Name = "UMABAN"
        Me.UMABAN.ReadOnly = True
        Me.UMABAN.Width = 40
        '
        'TANSYO
        '
        Me.TANSYO.DataPropertyName = "TANSYO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N1"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.TANSYO.DefaultCellStyle = DataGridViewCellStyle17
        Me.TANSYO.HeaderText = "単勝"
        Me.TANSYO.Name = "TANSYO"
        Me.TANSYO.ReadOnly = True
        Me.TANSYO.Width = 40
        '
        'TANSYO_SORT
        '
        Me.TANSYO_SORT.DataPropertyName = "TANSYO_SORT"
        Me.TANSYO_SORT.HeaderText = "TANSYO_SORT"
        Me.TANSYO_SORT.Name = "TANSYO_SORT"
        Me.TANSYO_SORT.ReadOnly = True
        Me.TANSYO_SORT.Visible = False
        '
        'FUKUSYO_MIN
        '
        Me.FUKUSYO_MIN.DataPropertyName = "FUKUSYO_MIN"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N1"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.FUKUSYO_MIN.DefaultCellStyle = DataGridViewCellStyle18
        Me.FUKUSYO_MIN.HeaderText = " 複勝(小) "
        Me.FUKUSYO_MIN.Name = "FUKUSYO_MIN"
        Me.FUKUSYO_MIN.ReadOnly = True
        Me.FUKUSYO_MIN.Width = 80
        '
        'FUKUSYO_MIN_SORT
        '
        Me.FUKUSYO_MIN_SORT.DataPropertyName = "FUKUSYO_MIN_SORT"
        Me.FUKUSYO_MIN_SORT.HeaderText = "FUKUSYO_MIN_SORT"
        Me.FUKUSYO_MIN_SORT.Name = "FUKUSYO_MIN_SORT"
        Me.FUKUSYO_MIN_SORT.ReadOnly = True
        Me.FUKUSYO_MIN_SORT.Visible = False
        '
        'FUKUSYO_MAX
        '
        Me.FUKUSYO_MAX.DataPropertyName = "FUKUSYO_MAX"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N1"
        Me.FUKUSYO_MAX.DefaultCellStyle = DataGridViewCellStyle19
        Me.FUKUSYO_MAX.HeaderText = " 複勝(大) "
        Me.FUKUSYO_MAX.Name = "FUKUSYO_MAX"
        Me.FUKUSYO_MAX.ReadOnly = True
        Me.FUKUSYO_MAX.Width = 80
        '
        'FUKUSYO_MAX_SORT
        '
        Me.FUKUSYO_MAX_SORT.DataPropertyName = "FUKUSYO_MAX_SORT"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
