Partial Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    'NAPOMENA: slijedeći postupak je potreban za Windows Form Designer
    'Možete ga mijenjati koristeći Windows Form Designer.  
    'Nemojte ga mijenjati koristeći uređivač koda.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FIN_Bill_MP))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan5 = New System.Windows.Forms.Panel()
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton()
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnListSO = New Infragistics.Win.Misc.UltraButton()
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblRezervacija = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSellerOrder = New Infragistics.Win.Misc.UltraLabel()
        Me.lblServisniNalog = New Infragistics.Win.Misc.UltraLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnMembershipCard = New Infragistics.Win.Misc.UltraButton()
        Me.lblMembershipCard = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.panFISK = New System.Windows.Forms.Panel()
        Me.lblBL_FISK2_IS_EXEPTION = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbPoslProc = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.stat_PoslovniProces = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblBL_FISK2_ID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBL_FISK2_STATUS = New Infragistics.Win.Misc.UltraLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblZastitniKod = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblJIR = New Infragistics.Win.Misc.UltraLabel()
        Me.txtParagon = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnStorn = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.lbl_PLACANJA = New System.Windows.Forms.Label()
        Me.panAvans = New System.Windows.Forms.Panel()
        Me.btnAvansList = New Infragistics.Win.Misc.UltraButton()
        Me.lblAvans = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblStavka = New Infragistics.Win.Misc.UltraLabel()
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton()
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton()
        Me.btnDiscount = New Infragistics.Win.Misc.UltraButton()
        Me.btnPP2 = New Infragistics.Win.Misc.UltraButton()
        Me.panPP = New System.Windows.Forms.Panel()
        Me.lblPP = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle4 = New System.Windows.Forms.Label()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblPDV = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.panPN = New System.Windows.Forms.Panel()
        Me.lblPovratnaNaknada = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.txtPartnerNarudzbaBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnListDescriptions = New Infragistics.Win.Misc.UltraButton()
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.statCompany = New System.Windows.Forms.Label()
        Me.statContact = New System.Windows.Forms.Label()
        Me.lblBROJ_RACUNA = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserFactured = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPaymentType = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSkladiste = New Infragistics.Win.Misc.UltraLabel()
        Me.dtDateDelivered = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtDateValuta = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnTransactionsMonri = New Infragistics.Win.Misc.UltraButton()
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton()
        Me.btn_eRacun = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrijenos = New Infragistics.Win.Misc.UltraButton()
        Me.btnPP = New Infragistics.Win.Misc.UltraButton()
        Me.btnNP_Detail = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint_A4 = New Infragistics.Win.Misc.UltraButton()
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton()
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPreviewEUR = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblBillType = New System.Windows.Forms.Label()
        Me.lbl_RACUN_INFO = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.txtOtpremnica = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtPROJEKT = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtUGOVOR = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.btnListPoslovnice = New Infragistics.Win.Misc.UltraButton()
        Me.txtGLN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppy.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.pan5.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.panFISK.SuspendLayout()
        CType(Me.cmbPoslProc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParagon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan3.SuspendLayout()
        Me.panAvans.SuspendLayout()
        Me.panPP.SuspendLayout()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPN.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.txtPartnerNarudzbaBroj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateDelivered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateValuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.pan4.SuspendLayout()
        Me.panMain.SuspendLayout()
        CType(Me.txtOtpremnica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPROJEKT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUGOVOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGLN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.txtDescription)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(290, 260)
        '
        'txtDescription
        '
        Me.txtDescription.ContextMenuStrip = Me.cmsCoppy
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtDescription.MaxLength = 2000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(290, 260)
        Me.txtDescription.TabIndex = 0
        '
        'cmsCoppy
        '
        Me.cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem})
        Me.cmsCoppy.Name = "ContextMenuStrip1"
        Me.cmsCoppy.Size = New System.Drawing.Size(112, 26)
        Me.cmsCoppy.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.pan5)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(290, 260)
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan5.Controls.Add(Me.txtOtpremnica)
        Me.pan5.Controls.Add(Me.Label30)
        Me.pan5.Controls.Add(Me.txtPROJEKT)
        Me.pan5.Controls.Add(Me.Label31)
        Me.pan5.Controls.Add(Me.txtUGOVOR)
        Me.pan5.Controls.Add(Me.Label32)
        Me.pan5.Controls.Add(Me.btnListProfitniCentri)
        Me.pan5.Controls.Add(Me.lblProfitniCentar)
        Me.pan5.Controls.Add(Me.Label22)
        Me.pan5.Controls.Add(Me.btnListSO)
        Me.pan5.Controls.Add(Me.btnSNList)
        Me.pan5.Controls.Add(Me.Label20)
        Me.pan5.Controls.Add(Me.lblRezervacija)
        Me.pan5.Controls.Add(Me.lblPonuda)
        Me.pan5.Controls.Add(Me.lblSellerOrder)
        Me.pan5.Controls.Add(Me.lblServisniNalog)
        Me.pan5.Controls.Add(Me.Label11)
        Me.pan5.Controls.Add(Me.Label15)
        Me.pan5.Controls.Add(Me.Label16)
        Me.pan5.Controls.Add(Me.Label10)
        Me.pan5.Controls.Add(Me.btnMembershipCard)
        Me.pan5.Controls.Add(Me.lblMembershipCard)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(290, 260)
        Me.pan5.TabIndex = 322
        '
        'btnListProfitniCentri
        '
        Me.btnListProfitniCentri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListProfitniCentri.Appearance = Appearance1
        Me.btnListProfitniCentri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListProfitniCentri.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListProfitniCentri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListProfitniCentri.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListProfitniCentri.HotTrackAppearance = Appearance2
        Me.btnListProfitniCentri.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListProfitniCentri.Location = New System.Drawing.Point(260, 105)
        Me.btnListProfitniCentri.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListProfitniCentri.Name = "btnListProfitniCentri"
        Me.btnListProfitniCentri.ShowOutline = False
        Me.btnListProfitniCentri.Size = New System.Drawing.Size(26, 24)
        Me.btnListProfitniCentri.TabIndex = 392
        Me.btnListProfitniCentri.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListProfitniCentri.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblProfitniCentar
        '
        Me.lblProfitniCentar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblProfitniCentar.Appearance = Appearance3
        Me.lblProfitniCentar.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblProfitniCentar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProfitniCentar.Location = New System.Drawing.Point(91, 106)
        Me.lblProfitniCentar.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblProfitniCentar.Name = "lblProfitniCentar"
        Me.lblProfitniCentar.Size = New System.Drawing.Size(192, 23)
        Me.lblProfitniCentar.TabIndex = 391
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(112, 48)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'Label22
        '
        Me.Label22.AutoEllipsis = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 22)
        Me.Label22.TabIndex = 390
        Me.Label22.Text = "Profitni centar:"
        '
        'btnListSO
        '
        Me.btnListSO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSO.Appearance = Appearance4
        Me.btnListSO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListSO.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListSO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListSO.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListSO.HotTrackAppearance = Appearance5
        Me.btnListSO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListSO.Location = New System.Drawing.Point(260, 30)
        Me.btnListSO.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListSO.Name = "btnListSO"
        Me.btnListSO.ShowOutline = False
        Me.btnListSO.Size = New System.Drawing.Size(26, 24)
        Me.btnListSO.TabIndex = 388
        Me.btnListSO.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSNList
        '
        Me.btnSNList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSNList.Appearance = Appearance6
        Me.btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSNList.HotTrackAppearance = Appearance7
        Me.btnSNList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSNList.Location = New System.Drawing.Point(260, 55)
        Me.btnSNList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSNList.Name = "btnSNList"
        Me.btnSNList.ShowOutline = False
        Me.btnSNList.Size = New System.Drawing.Size(26, 24)
        Me.btnSNList.TabIndex = 387
        Me.btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label20
        '
        Me.Label20.AutoEllipsis = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 130)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label20.Size = New System.Drawing.Size(87, 22)
        Me.Label20.TabIndex = 375
        Me.Label20.Text = "Rezervacija:"
        '
        'lblRezervacija
        '
        Me.lblRezervacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance8.TextVAlignAsString = "Middle"
        Me.lblRezervacija.Appearance = Appearance8
        Me.lblRezervacija.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblRezervacija.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRezervacija.Location = New System.Drawing.Point(91, 132)
        Me.lblRezervacija.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblRezervacija.Name = "lblRezervacija"
        Me.lblRezervacija.Size = New System.Drawing.Size(194, 23)
        Me.lblRezervacija.TabIndex = 376
        '
        'lblPonuda
        '
        Me.lblPonuda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblPonuda.Appearance = Appearance9
        Me.lblPonuda.ContextMenuStrip = Me.cmsCoppy
        Me.lblPonuda.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPonuda.Location = New System.Drawing.Point(91, 6)
        Me.lblPonuda.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPonuda.Name = "lblPonuda"
        Me.lblPonuda.Size = New System.Drawing.Size(192, 23)
        Me.lblPonuda.TabIndex = 0
        '
        'lblSellerOrder
        '
        Me.lblSellerOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblSellerOrder.Appearance = Appearance10
        Me.lblSellerOrder.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSellerOrder.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSellerOrder.Location = New System.Drawing.Point(91, 31)
        Me.lblSellerOrder.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSellerOrder.Name = "lblSellerOrder"
        Me.lblSellerOrder.Size = New System.Drawing.Size(192, 23)
        Me.lblSellerOrder.TabIndex = 1
        '
        'lblServisniNalog
        '
        Me.lblServisniNalog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblServisniNalog.Appearance = Appearance11
        Me.lblServisniNalog.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblServisniNalog.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblServisniNalog.Location = New System.Drawing.Point(91, 56)
        Me.lblServisniNalog.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblServisniNalog.Name = "lblServisniNalog"
        Me.lblServisniNalog.Size = New System.Drawing.Size(192, 23)
        Me.lblServisniNalog.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 22)
        Me.Label11.TabIndex = 361
        Me.Label11.Text = "Radni nalog:"
        '
        'Label15
        '
        Me.Label15.AutoEllipsis = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 22)
        Me.Label15.TabIndex = 359
        Me.Label15.Text = "Ponuda:"
        '
        'Label16
        '
        Me.Label16.AutoEllipsis = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 22)
        Me.Label16.TabIndex = 360
        Me.Label16.Text = "Prodajni nalog:"
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 81)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(87, 22)
        Me.Label10.TabIndex = 373
        Me.Label10.Text = "Član. kartica:"
        '
        'btnMembershipCard
        '
        Me.btnMembershipCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnMembershipCard.Appearance = Appearance12
        Me.btnMembershipCard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMembershipCard.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnMembershipCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMembershipCard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnMembershipCard.HotTrackAppearance = Appearance13
        Me.btnMembershipCard.Location = New System.Drawing.Point(260, 80)
        Me.btnMembershipCard.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMembershipCard.Name = "btnMembershipCard"
        Me.btnMembershipCard.ShowOutline = False
        Me.btnMembershipCard.Size = New System.Drawing.Size(26, 24)
        Me.btnMembershipCard.TabIndex = 3
        Me.btnMembershipCard.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMembershipCard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblMembershipCard
        '
        Me.lblMembershipCard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblMembershipCard.Appearance = Appearance14
        Me.lblMembershipCard.ContextMenuStrip = Me.cmsCoppy
        Me.lblMembershipCard.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMembershipCard.Location = New System.Drawing.Point(91, 81)
        Me.lblMembershipCard.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMembershipCard.Name = "lblMembershipCard"
        Me.lblMembershipCard.Size = New System.Drawing.Size(194, 23)
        Me.lblMembershipCard.TabIndex = 374
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.panFISK)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(290, 260)
        '
        'panFISK
        '
        Me.panFISK.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panFISK.Controls.Add(Me.lblBL_FISK2_IS_EXEPTION)
        Me.panFISK.Controls.Add(Me.cmbPoslProc)
        Me.panFISK.Controls.Add(Me.stat_PoslovniProces)
        Me.panFISK.Controls.Add(Me.Label23)
        Me.panFISK.Controls.Add(Me.Label24)
        Me.panFISK.Controls.Add(Me.lblBL_FISK2_ID)
        Me.panFISK.Controls.Add(Me.lblBL_FISK2_STATUS)
        Me.panFISK.Controls.Add(Me.Label13)
        Me.panFISK.Controls.Add(Me.Label14)
        Me.panFISK.Controls.Add(Me.lblZastitniKod)
        Me.panFISK.Controls.Add(Me.Label1)
        Me.panFISK.Controls.Add(Me.lblJIR)
        Me.panFISK.Controls.Add(Me.txtParagon)
        Me.panFISK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panFISK.Location = New System.Drawing.Point(0, 0)
        Me.panFISK.Name = "panFISK"
        Me.panFISK.Size = New System.Drawing.Size(290, 260)
        Me.panFISK.TabIndex = 324
        '
        'lblBL_FISK2_IS_EXEPTION
        '
        Me.lblBL_FISK2_IS_EXEPTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.Red
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblBL_FISK2_IS_EXEPTION.Appearance = Appearance15
        Me.lblBL_FISK2_IS_EXEPTION.ContextMenuStrip = Me.cmsCoppy
        Me.lblBL_FISK2_IS_EXEPTION.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBL_FISK2_IS_EXEPTION.Location = New System.Drawing.Point(6, 87)
        Me.lblBL_FISK2_IS_EXEPTION.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBL_FISK2_IS_EXEPTION.Name = "lblBL_FISK2_IS_EXEPTION"
        Me.lblBL_FISK2_IS_EXEPTION.Size = New System.Drawing.Size(279, 34)
        Me.lblBL_FISK2_IS_EXEPTION.TabIndex = 383
        Me.lblBL_FISK2_IS_EXEPTION.Text = "ZA RAČUN POSTAVLJENO IZUZEĆE SLANJA eRAČUNA"
        Me.lblBL_FISK2_IS_EXEPTION.Visible = False
        '
        'cmbPoslProc
        '
        Me.cmbPoslProc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextVAlignAsString = "Middle"
        Me.cmbPoslProc.Appearance = Appearance16
        Me.cmbPoslProc.AutoSize = False
        Me.cmbPoslProc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ValueListItem1.DataValue = "P1"
        ValueListItem1.DisplayText = "P1 Izdavanje računa za isporuke roba i usluga prema narudžbenicama na temelju ugo" & _
    "vora"
        ValueListItem2.DataValue = "P2"
        ValueListItem2.DisplayText = "P2 Periodično izdavanje računa za isporuke roba i usluga na temelju ugovora"
        ValueListItem3.DataValue = "P3"
        ValueListItem3.DisplayText = "P3 Izdavanje računa za isporuku prema samostalnoj narudžbenici"
        ValueListItem4.DataValue = "P7"
        ValueListItem4.DisplayText = "P7 Izdavanje računa s referencama na otpremnicu"
        ValueListItem5.DataValue = "P9"
        ValueListItem5.DisplayText = "P9 Odobrenja ili računi s negativnim iznosima, izdani zbog raznih razloga, uklj" & _
    "učujući i povrat prazne ambalaže"
        ValueListItem6.DataValue = "P10"
        ValueListItem6.DisplayText = "P10 Izdavanje korektivnog računa (storniranje/ispravak računa)"
        Me.cmbPoslProc.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6})
        Me.cmbPoslProc.Location = New System.Drawing.Point(85, 178)
        Me.cmbPoslProc.MaxLength = 50
        Me.cmbPoslProc.Name = "cmbPoslProc"
        Me.cmbPoslProc.Size = New System.Drawing.Size(200, 27)
        Me.cmbPoslProc.TabIndex = 381
        '
        'stat_PoslovniProces
        '
        Me.stat_PoslovniProces.AutoEllipsis = True
        Me.stat_PoslovniProces.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.stat_PoslovniProces.Location = New System.Drawing.Point(3, 182)
        Me.stat_PoslovniProces.Name = "stat_PoslovniProces"
        Me.stat_PoslovniProces.Size = New System.Drawing.Size(81, 35)
        Me.stat_PoslovniProces.TabIndex = 382
        Me.stat_PoslovniProces.Text = "Poslovni proces:"
        Me.stat_PoslovniProces.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoEllipsis = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label23.Location = New System.Drawing.Point(1, 124)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 22)
        Me.Label23.TabIndex = 378
        Me.Label23.Text = "eRačun ID:"
        '
        'Label24
        '
        Me.Label24.AutoEllipsis = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(1, 152)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(78, 30)
        Me.Label24.TabIndex = 377
        Me.Label24.Text = "eRačun status:"
        '
        'lblBL_FISK2_ID
        '
        Me.lblBL_FISK2_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance17.TextVAlignAsString = "Middle"
        Me.lblBL_FISK2_ID.Appearance = Appearance17
        Me.lblBL_FISK2_ID.ContextMenuStrip = Me.cmsCoppy
        Me.lblBL_FISK2_ID.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBL_FISK2_ID.Location = New System.Drawing.Point(85, 124)
        Me.lblBL_FISK2_ID.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBL_FISK2_ID.Name = "lblBL_FISK2_ID"
        Me.lblBL_FISK2_ID.Size = New System.Drawing.Size(200, 23)
        Me.lblBL_FISK2_ID.TabIndex = 379
        '
        'lblBL_FISK2_STATUS
        '
        Me.lblBL_FISK2_STATUS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblBL_FISK2_STATUS.Appearance = Appearance18
        Me.lblBL_FISK2_STATUS.ContextMenuStrip = Me.cmsCoppy
        Me.lblBL_FISK2_STATUS.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblBL_FISK2_STATUS.Location = New System.Drawing.Point(85, 149)
        Me.lblBL_FISK2_STATUS.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBL_FISK2_STATUS.Name = "lblBL_FISK2_STATUS"
        Me.lblBL_FISK2_STATUS.Size = New System.Drawing.Size(200, 23)
        Me.lblBL_FISK2_STATUS.TabIndex = 380
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label13.Location = New System.Drawing.Point(1, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 22)
        Me.Label13.TabIndex = 372
        Me.Label13.Text = "Zaštitni kod:"
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(1, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 22)
        Me.Label14.TabIndex = 371
        Me.Label14.Text = "JIR:"
        '
        'lblZastitniKod
        '
        Me.lblZastitniKod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblZastitniKod.Appearance = Appearance19
        Me.lblZastitniKod.ContextMenuStrip = Me.cmsCoppy
        Me.lblZastitniKod.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblZastitniKod.Location = New System.Drawing.Point(85, 8)
        Me.lblZastitniKod.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblZastitniKod.Name = "lblZastitniKod"
        Me.lblZastitniKod.Size = New System.Drawing.Size(200, 23)
        Me.lblZastitniKod.TabIndex = 373
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(1, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 22)
        Me.Label1.TabIndex = 376
        Me.Label1.Text = "Paragon:"
        '
        'lblJIR
        '
        Me.lblJIR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance20.TextVAlignAsString = "Middle"
        Me.lblJIR.Appearance = Appearance20
        Me.lblJIR.ContextMenuStrip = Me.cmsCoppy
        Me.lblJIR.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblJIR.Location = New System.Drawing.Point(85, 33)
        Me.lblJIR.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblJIR.Name = "lblJIR"
        Me.lblJIR.Size = New System.Drawing.Size(200, 23)
        Me.lblJIR.TabIndex = 374
        '
        'txtParagon
        '
        Me.txtParagon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtParagon.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtParagon.Location = New System.Drawing.Point(85, 58)
        Me.txtParagon.MaxLength = 70
        Me.txtParagon.Name = "txtParagon"
        Me.txtParagon.Size = New System.Drawing.Size(200, 23)
        Me.txtParagon.TabIndex = 8
        '
        'btnStorn
        '
        Me.btnStorn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnStorn.Appearance = Appearance21
        Me.btnStorn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStorn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnStorn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStorn.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnStorn.Location = New System.Drawing.Point(3, 248)
        Me.btnStorn.Name = "btnStorn"
        Me.btnStorn.Size = New System.Drawing.Size(100, 34)
        Me.btnStorn.TabIndex = 3
        Me.btnStorn.Text = "Storniraj"
        Me.btnStorn.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStorn.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1020, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Račun broj:  25286700012"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCoppy
        '
        Me.btnCoppy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = My.Resources.Resources.DUPLICATE1
        Appearance22.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCoppy.Appearance = Appearance22
        Me.btnCoppy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCoppy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnCoppy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCoppy.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCoppy.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCoppy.Location = New System.Drawing.Point(3, 178)
        Me.btnCoppy.Name = "btnCoppy"
        Me.btnCoppy.Size = New System.Drawing.Size(100, 34)
        Me.btnCoppy.TabIndex = 6
        Me.btnCoppy.Text = "&Dupliciraj"
        Me.btnCoppy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCoppy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan3
        '
        Me.pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.lbl_PLACANJA)
        Me.pan3.Controls.Add(Me.panAvans)
        Me.pan3.Controls.Add(Me.lblStavka)
        Me.pan3.Controls.Add(Me.btnAutoImport)
        Me.pan3.Controls.Add(Me.btnRUC)
        Me.pan3.Controls.Add(Me.btnDiscount)
        Me.pan3.Controls.Add(Me.btnPP2)
        Me.pan3.Controls.Add(Me.panPP)
        Me.pan3.Controls.Add(Me.btnArticleList)
        Me.pan3.Controls.Add(Me.btnGridSettings)
        Me.pan3.Controls.Add(Me.lblTitle4)
        Me.pan3.Controls.Add(Me.grdStavke)
        Me.pan3.Controls.Add(Me.lblPDV)
        Me.pan3.Controls.Add(Me.Label7)
        Me.pan3.Controls.Add(Me.Label9)
        Me.pan3.Controls.Add(Me.lblTotal)
        Me.pan3.Controls.Add(Me.panPN)
        Me.pan3.Controls.Add(Me.Panel1)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(601, 618)
        Me.pan3.TabIndex = 2
        '
        'lbl_PLACANJA
        '
        Me.lbl_PLACANJA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_PLACANJA.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_PLACANJA.ForeColor = System.Drawing.Color.Black
        Me.lbl_PLACANJA.Location = New System.Drawing.Point(13, 593)
        Me.lbl_PLACANJA.Name = "lbl_PLACANJA"
        Me.lbl_PLACANJA.Size = New System.Drawing.Size(585, 22)
        Me.lbl_PLACANJA.TabIndex = 21
        Me.lbl_PLACANJA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panAvans
        '
        Me.panAvans.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panAvans.Controls.Add(Me.btnAvansList)
        Me.panAvans.Controls.Add(Me.lblAvans)
        Me.panAvans.Controls.Add(Me.Label19)
        Me.panAvans.Location = New System.Drawing.Point(7, 528)
        Me.panAvans.Name = "panAvans"
        Me.panAvans.Size = New System.Drawing.Size(209, 26)
        Me.panAvans.TabIndex = 28
        Me.panAvans.Visible = False
        '
        'btnAvansList
        '
        Me.btnAvansList.AcceptsFocus = False
        Me.btnAvansList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.Image = CType(resources.GetObject("Appearance78.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAvansList.Appearance = Appearance23
        Me.btnAvansList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAvansList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnAvansList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAvansList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAvansList.HotTrackAppearance = Appearance24
        Me.btnAvansList.Location = New System.Drawing.Point(183, -1)
        Me.btnAvansList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAvansList.Name = "btnAvansList"
        Me.btnAvansList.ShowOutline = False
        Me.btnAvansList.Size = New System.Drawing.Size(26, 24)
        Me.btnAvansList.TabIndex = 388
        Me.btnAvansList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAvansList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblAvans
        '
        Me.lblAvans.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblAvans.ForeColor = System.Drawing.Color.Black
        Me.lblAvans.Location = New System.Drawing.Point(68, -1)
        Me.lblAvans.Name = "lblAvans"
        Me.lblAvans.Size = New System.Drawing.Size(107, 26)
        Me.lblAvans.TabIndex = 21
        Me.lblAvans.Text = "1.100.000,00"
        Me.lblAvans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label19.Location = New System.Drawing.Point(3, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 20)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Avans:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStavka
        '
        Me.lblStavka.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance25.TextHAlignAsString = "Right"
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblStavka.Appearance = Appearance25
        Me.lblStavka.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStavka.Location = New System.Drawing.Point(228, 6)
        Me.lblStavka.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStavka.Name = "lblStavka"
        Me.lblStavka.Size = New System.Drawing.Size(186, 20)
        Me.lblStavka.TabIndex = 328
        Me.lblStavka.Text = "Stavka: xx"
        '
        'btnAutoImport
        '
        Me.btnAutoImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.Image = My.Resources.Resources.IMPORT
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAutoImport.Appearance = Appearance26
        Me.btnAutoImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAutoImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnAutoImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAutoImport.HotTrackAppearance = Appearance27
        Me.btnAutoImport.Location = New System.Drawing.Point(421, 4)
        Me.btnAutoImport.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAutoImport.Name = "btnAutoImport"
        Me.btnAutoImport.ShowOutline = False
        Me.btnAutoImport.Size = New System.Drawing.Size(26, 24)
        Me.btnAutoImport.TabIndex = 328
        Me.btnAutoImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAutoImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRUC
        '
        Me.btnRUC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRUC.Appearance = Appearance28
        Me.btnRUC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRUC.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnRUC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRUC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRUC.HotTrackAppearance = Appearance29
        Me.btnRUC.Location = New System.Drawing.Point(477, 4)
        Me.btnRUC.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRUC.Name = "btnRUC"
        Me.btnRUC.ShowOutline = False
        Me.btnRUC.Size = New System.Drawing.Size(34, 24)
        Me.btnRUC.TabIndex = 334
        Me.btnRUC.Text = "RUC"
        Me.btnRUC.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnRUC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDiscount
        '
        Me.btnDiscount.AcceptsFocus = False
        Me.btnDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.Image = My.Resources.Resources.POPUST
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDiscount.Appearance = Appearance30
        Me.btnDiscount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDiscount.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnDiscount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDiscount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnDiscount.HotTrackAppearance = Appearance31
        Me.btnDiscount.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDiscount.Location = New System.Drawing.Point(513, 4)
        Me.btnDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.ShowOutline = False
        Me.btnDiscount.Size = New System.Drawing.Size(26, 24)
        Me.btnDiscount.TabIndex = 326
        Me.btnDiscount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDiscount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPP2
        '
        Me.btnPP2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnPP2.Appearance = Appearance32
        Me.btnPP2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPP2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPP2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPP2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnPP2.HotTrackAppearance = Appearance33
        Me.btnPP2.Location = New System.Drawing.Point(449, 4)
        Me.btnPP2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPP2.Name = "btnPP2"
        Me.btnPP2.ShowOutline = False
        Me.btnPP2.Size = New System.Drawing.Size(26, 24)
        Me.btnPP2.TabIndex = 23
        Me.btnPP2.Text = "PP"
        Me.btnPP2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPP2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panPP
        '
        Me.panPP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panPP.Controls.Add(Me.lblPP)
        Me.panPP.Controls.Add(Me.Label12)
        Me.panPP.Location = New System.Drawing.Point(-45, 563)
        Me.panPP.Name = "panPP"
        Me.panPP.Size = New System.Drawing.Size(327, 27)
        Me.panPP.TabIndex = 22
        Me.panPP.Visible = False
        '
        'lblPP
        '
        Me.lblPP.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPP.ForeColor = System.Drawing.Color.Black
        Me.lblPP.Location = New System.Drawing.Point(220, -1)
        Me.lblPP.Name = "lblPP"
        Me.lblPP.Size = New System.Drawing.Size(107, 26)
        Me.lblPP.TabIndex = 21
        Me.lblPP.Text = "1.100.000,00"
        Me.lblPP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label12.Location = New System.Drawing.Point(3, -1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(225, 26)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Poseban porez na motorna vozila:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnArticleList
        '
        Me.btnArticleList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.Image = My.Resources.Resources.LIST
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnArticleList.Appearance = Appearance34
        Me.btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnArticleList.HotTrackAppearance = Appearance35
        Me.btnArticleList.Location = New System.Drawing.Point(541, 4)
        Me.btnArticleList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnArticleList.Name = "btnArticleList"
        Me.btnArticleList.ShowOutline = False
        Me.btnArticleList.Size = New System.Drawing.Size(26, 24)
        Me.btnArticleList.TabIndex = 8
        Me.btnArticleList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArticleList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGridSettings
        '
        Me.btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.Image = My.Resources.Resources.Settings
        Appearance36.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance36
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance37
        Me.btnGridSettings.Location = New System.Drawing.Point(569, 4)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(26, 24)
        Me.btnGridSettings.TabIndex = 7
        Me.btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle4
        '
        Me.lblTitle4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle4.AutoEllipsis = True
        Me.lblTitle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle4.ForeColor = System.Drawing.Color.White
        Me.lblTitle4.Location = New System.Drawing.Point(6, 6)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(440, 20)
        Me.lblTitle4.TabIndex = 0
        Me.lblTitle4.Text = "ARTIKLI"
        Me.lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdStavke
        '
        Me.grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance38
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdStavke.Location = New System.Drawing.Point(6, 31)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(589, 491)
        Me.grdStavke.TabIndex = 1
        '
        'lblPDV
        '
        Me.lblPDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPDV.ForeColor = System.Drawing.Color.Black
        Me.lblPDV.Location = New System.Drawing.Point(469, 526)
        Me.lblPDV.Name = "lblPDV"
        Me.lblPDV.Size = New System.Drawing.Size(124, 26)
        Me.lblPDV.TabIndex = 4
        Me.lblPDV.Text = "1.100.000,00"
        Me.lblPDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(406, 527)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 26)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "PDV:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(301, 551)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 40)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Za platiti:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(396, 556)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(197, 40)
        Me.lblTotal.TabIndex = 5
        Me.lblTotal.Text = "1.100.000,00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panPN
        '
        Me.panPN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panPN.Controls.Add(Me.lblPovratnaNaknada)
        Me.panPN.Controls.Add(Me.Label25)
        Me.panPN.Location = New System.Drawing.Point(219, 527)
        Me.panPN.Name = "panPN"
        Me.panPN.Size = New System.Drawing.Size(229, 27)
        Me.panPN.TabIndex = 29
        Me.panPN.Visible = False
        '
        'lblPovratnaNaknada
        '
        Me.lblPovratnaNaknada.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovratnaNaknada.ForeColor = System.Drawing.Color.Black
        Me.lblPovratnaNaknada.Location = New System.Drawing.Point(132, 1)
        Me.lblPovratnaNaknada.Name = "lblPovratnaNaknada"
        Me.lblPovratnaNaknada.Size = New System.Drawing.Size(79, 26)
        Me.lblPovratnaNaknada.TabIndex = 21
        Me.lblPovratnaNaknada.Text = "1.000,00"
        Me.lblPovratnaNaknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label25.Location = New System.Drawing.Point(3, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(134, 20)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "Povratna naknada:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Location = New System.Drawing.Point(5, 563)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(327, 27)
        Me.Panel1.TabIndex = 22
        Me.Panel1.Visible = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label21.Location = New System.Drawing.Point(3, -1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(225, 26)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Poseban porez na motorna vozila:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bwFileSave
        '
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Location = New System.Drawing.Point(5, 680)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(1020, 45)
        Me.pan2.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor2 = System.Drawing.Color.DarkGray
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.Image = My.Resources.Resources.Cancel
        Appearance39.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance39
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance40
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(921, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance41
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor2 = System.Drawing.Color.DarkGray
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance42
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance43
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(921, 8)
        Me.btnClose.Name = "btnClose"
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance44
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 323
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.BackColor2 = System.Drawing.Color.DarkGray
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.Image = My.Resources.Resources.save
        Appearance45.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance45
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance46
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(821, 7)
        Me.btnSave.Name = "btnSave"
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance47
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor2 = System.Drawing.Color.DarkGray
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.Image = My.Resources.Resources.edit
        Appearance48.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance48
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance49
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(821, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance50
        Me.btnEdit.Size = New System.Drawing.Size(94, 28)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "&Izmijeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pan3)
        Me.SplitContainer1.Size = New System.Drawing.Size(910, 618)
        Me.SplitContainer1.SplitterDistance = 305
        Me.SplitContainer1.TabIndex = 0
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnListPoslovnice)
        Me.pan1.Controls.Add(Me.txtGLN)
        Me.pan1.Controls.Add(Me.Label33)
        Me.pan1.Controls.Add(Me.txtPartnerNarudzbaBroj)
        Me.pan1.Controls.Add(Me.Label17)
        Me.pan1.Controls.Add(Me.btnListDescriptions)
        Me.pan1.Controls.Add(Me.btnListaSkladista)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.btnListPaymentType)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.btnListUsers)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.statCompany)
        Me.pan1.Controls.Add(Me.statContact)
        Me.pan1.Controls.Add(Me.lblBROJ_RACUNA)
        Me.pan1.Controls.Add(Me.lblUserFactured)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblPaymentType)
        Me.pan1.Controls.Add(Me.lblSkladiste)
        Me.pan1.Controls.Add(Me.dtDateDelivered)
        Me.pan1.Controls.Add(Me.dtDateValuta)
        Me.pan1.Controls.Add(Me.dtDateDocument)
        Me.pan1.Controls.Add(Me.UltraTabControl2)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(305, 618)
        Me.pan1.TabIndex = 0
        '
        'txtPartnerNarudzbaBroj
        '
        Me.txtPartnerNarudzbaBroj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartnerNarudzbaBroj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPartnerNarudzbaBroj.Location = New System.Drawing.Point(93, 268)
        Me.txtPartnerNarudzbaBroj.MaxLength = 70
        Me.txtPartnerNarudzbaBroj.Name = "txtPartnerNarudzbaBroj"
        Me.txtPartnerNarudzbaBroj.Size = New System.Drawing.Size(205, 23)
        Me.txtPartnerNarudzbaBroj.TabIndex = 387
        '
        'Label17
        '
        Me.Label17.AutoEllipsis = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(6, 261)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 30)
        Me.Label17.TabIndex = 388
        Me.Label17.Text = "Broj narudžbenice:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListDescriptions
        '
        Me.btnListDescriptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance51.Image = My.Resources.Resources.LIST
        Appearance51.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance51.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListDescriptions.Appearance = Appearance51
        Me.btnListDescriptions.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListDescriptions.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListDescriptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListDescriptions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListDescriptions.HotTrackAppearance = Appearance52
        Me.btnListDescriptions.Location = New System.Drawing.Point(274, 327)
        Me.btnListDescriptions.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListDescriptions.Name = "btnListDescriptions"
        Me.btnListDescriptions.ShowOutline = False
        Me.btnListDescriptions.Size = New System.Drawing.Size(26, 24)
        Me.btnListDescriptions.TabIndex = 381
        Me.ToolTip1.SetToolTip(Me.btnListDescriptions, "Lista predefiniranih napomena")
        Me.btnListDescriptions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListDescriptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListaSkladista
        '
        Me.btnListaSkladista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance53.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance53.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance53.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaSkladista.Appearance = Appearance53
        Me.btnListaSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListaSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaSkladista.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaSkladista.HotTrackAppearance = Appearance54
        Me.btnListaSkladista.Location = New System.Drawing.Point(273, 54)
        Me.btnListaSkladista.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaSkladista.Name = "btnListaSkladista"
        Me.btnListaSkladista.ShowOutline = False
        Me.btnListaSkladista.Size = New System.Drawing.Size(26, 24)
        Me.btnListaSkladista.TabIndex = 372
        Me.btnListaSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 59)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(87, 22)
        Me.Label4.TabIndex = 329
        Me.Label4.Text = "Skladište:"
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 237)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(87, 22)
        Me.Label3.TabIndex = 327
        Me.Label3.Text = "Datum isporuke:"
        '
        'btnListPaymentType
        '
        Me.btnListPaymentType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        Appearance55.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance55.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListPaymentType.Appearance = Appearance55
        Me.btnListPaymentType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListPaymentType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListPaymentType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListPaymentType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance56.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListPaymentType.HotTrackAppearance = Appearance56
        Me.btnListPaymentType.Location = New System.Drawing.Point(273, 158)
        Me.btnListPaymentType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListPaymentType.Name = "btnListPaymentType"
        Me.btnListPaymentType.ShowOutline = False
        Me.btnListPaymentType.Size = New System.Drawing.Size(26, 24)
        Me.btnListPaymentType.TabIndex = 5
        Me.btnListPaymentType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListPaymentType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 157)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(87, 22)
        Me.Label8.TabIndex = 324
        Me.Label8.Text = "Način plaćanja:"
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance57.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        Appearance57.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance57.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance57
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance58.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance58
        Me.btnListUsers.Location = New System.Drawing.Point(273, 80)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(26, 24)
        Me.btnListUsers.TabIndex = 2
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 84)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(87, 22)
        Me.Label5.TabIndex = 321
        Me.Label5.Text = "Dok. sastavio:"
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 212)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(87, 22)
        Me.Label2.TabIndex = 314
        Me.Label2.Text = "Datum valute:"
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 30)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(87, 26)
        Me.Label6.TabIndex = 312
        Me.Label6.Text = "Broj računa:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(6, 6)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(294, 20)
        Me.lblTitle1.TabIndex = 308
        Me.lblTitle1.Text = "OSNOVNI PODACI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 186)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label18.Size = New System.Drawing.Size(87, 22)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Datum računa:"
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance59.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance59.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance59.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance59
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance60
        Me.btnListContacts.Location = New System.Drawing.Point(273, 132)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 4
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance61.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        Appearance61.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance61.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance61
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance62
        Me.btnListComp.Location = New System.Drawing.Point(273, 106)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(26, 24)
        Me.btnListComp.TabIndex = 3
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statCompany
        '
        Me.statCompany.AutoEllipsis = True
        Me.statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statCompany.Location = New System.Drawing.Point(6, 108)
        Me.statCompany.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statCompany.Name = "statCompany"
        Me.statCompany.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statCompany.Size = New System.Drawing.Size(87, 22)
        Me.statCompany.TabIndex = 13
        Me.statCompany.Text = "Firma:"
        '
        'statContact
        '
        Me.statContact.AutoEllipsis = True
        Me.statContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statContact.Location = New System.Drawing.Point(6, 133)
        Me.statContact.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statContact.Name = "statContact"
        Me.statContact.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statContact.Size = New System.Drawing.Size(87, 22)
        Me.statContact.TabIndex = 14
        Me.statContact.Text = "Kontakt:"
        '
        'lblBROJ_RACUNA
        '
        Me.lblBROJ_RACUNA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance63.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance63.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance63.TextVAlignAsString = "Middle"
        Me.lblBROJ_RACUNA.Appearance = Appearance63
        Me.lblBROJ_RACUNA.ContextMenuStrip = Me.cmsCoppy
        Me.lblBROJ_RACUNA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBROJ_RACUNA.Location = New System.Drawing.Point(93, 29)
        Me.lblBROJ_RACUNA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBROJ_RACUNA.Name = "lblBROJ_RACUNA"
        Me.lblBROJ_RACUNA.Size = New System.Drawing.Size(206, 23)
        Me.lblBROJ_RACUNA.TabIndex = 0
        '
        'lblUserFactured
        '
        Me.lblUserFactured.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance64.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance64.TextVAlignAsString = "Middle"
        Me.lblUserFactured.Appearance = Appearance64
        Me.lblUserFactured.ContextMenuStrip = Me.cmsCoppy
        Me.lblUserFactured.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUserFactured.Location = New System.Drawing.Point(93, 81)
        Me.lblUserFactured.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserFactured.Name = "lblUserFactured"
        Me.lblUserFactured.Size = New System.Drawing.Size(206, 23)
        Me.lblUserFactured.TabIndex = 347
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance65.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance65.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance65.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance65
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(93, 107)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(206, 23)
        Me.lblCompany.TabIndex = 346
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance66.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance66.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance66
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.Location = New System.Drawing.Point(93, 133)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(206, 23)
        Me.lblContact.TabIndex = 345
        '
        'lblPaymentType
        '
        Me.lblPaymentType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance67.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance67.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance67.TextVAlignAsString = "Middle"
        Me.lblPaymentType.Appearance = Appearance67
        Me.lblPaymentType.ContextMenuStrip = Me.cmsCoppy
        Me.lblPaymentType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPaymentType.Location = New System.Drawing.Point(93, 159)
        Me.lblPaymentType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPaymentType.Name = "lblPaymentType"
        Me.lblPaymentType.Size = New System.Drawing.Size(206, 23)
        Me.lblPaymentType.TabIndex = 344
        '
        'lblSkladiste
        '
        Me.lblSkladiste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance68.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance68.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance68.TextVAlignAsString = "Middle"
        Me.lblSkladiste.Appearance = Appearance68
        Me.lblSkladiste.ContextMenuStrip = Me.cmsCoppy
        Me.lblSkladiste.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSkladiste.Location = New System.Drawing.Point(93, 55)
        Me.lblSkladiste.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSkladiste.Name = "lblSkladiste"
        Me.lblSkladiste.Size = New System.Drawing.Size(207, 23)
        Me.lblSkladiste.TabIndex = 1
        '
        'dtDateDelivered
        '
        Me.dtDateDelivered.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance69.BackColor = System.Drawing.Color.LemonChiffon
        Appearance69.FontData.BoldAsString = "False"
        Appearance69.ForeColor = System.Drawing.Color.Black
        Me.dtDateDelivered.Appearance = Appearance69
        Me.dtDateDelivered.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtDateDelivered.DateButtons.Add(DateButton1)
        Me.dtDateDelivered.Location = New System.Drawing.Point(93, 236)
        Me.dtDateDelivered.Name = "dtDateDelivered"
        Me.dtDateDelivered.NonAutoSizeHeight = 21
        Me.dtDateDelivered.Size = New System.Drawing.Size(206, 21)
        Me.dtDateDelivered.TabIndex = 8
        Me.dtDateDelivered.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'dtDateValuta
        '
        Me.dtDateValuta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance70.BackColor = System.Drawing.Color.LemonChiffon
        Appearance70.FontData.BoldAsString = "False"
        Appearance70.ForeColor = System.Drawing.Color.Black
        Me.dtDateValuta.Appearance = Appearance70
        Me.dtDateValuta.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.dtDateValuta.DateButtons.Add(DateButton2)
        Me.dtDateValuta.Location = New System.Drawing.Point(93, 211)
        Me.dtDateValuta.Name = "dtDateValuta"
        Me.dtDateValuta.NonAutoSizeHeight = 21
        Me.dtDateValuta.Size = New System.Drawing.Size(206, 21)
        Me.dtDateValuta.TabIndex = 7
        Me.dtDateValuta.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'dtDateDocument
        '
        Me.dtDateDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance71.BackColor = System.Drawing.Color.LemonChiffon
        Appearance71.FontData.BoldAsString = "False"
        Appearance71.ForeColor = System.Drawing.Color.Black
        Me.dtDateDocument.Appearance = Appearance71
        Me.dtDateDocument.BackColor = System.Drawing.Color.LemonChiffon
        DateButton3.Caption = "Danas"
        Me.dtDateDocument.DateButtons.Add(DateButton3)
        Me.dtDateDocument.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDateDocument.Location = New System.Drawing.Point(93, 185)
        Me.dtDateDocument.Name = "dtDateDocument"
        Me.dtDateDocument.NonAutoSizeHeight = 21
        Me.dtDateDocument.Size = New System.Drawing.Size(206, 21)
        Me.dtDateDocument.TabIndex = 6
        Me.dtDateDocument.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance72.BackColor = System.Drawing.Color.SteelBlue
        Appearance72.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.Appearance = Appearance72
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UltraTabControl2.Location = New System.Drawing.Point(6, 328)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Appearance73.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance73.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.SelectedTabAppearance = Appearance73
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.UltraTabControl2.Size = New System.Drawing.Size(294, 286)
        Me.UltraTabControl2.TabIndex = 1
        UltraTab6.Key = "BASE"
        UltraTab6.TabPage = Me.UltraTabPageControl7
        UltraTab6.Text = "NAPOMENA"
        UltraTab1.Key = "INTERNA"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "REFERENCE"
        UltraTab2.Key = "FISK"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "FISKALIZACIJA"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab1, UltraTab2})
        Me.UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(290, 260)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(842, 204)
        '
        'UltraTabSharedControlsPage7
        '
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(842, 204)
        '
        'pan4
        '
        Me.pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan4.Controls.Add(Me.btnTransactionsMonri)
        Me.pan4.Controls.Add(Me.btnAkcije)
        Me.pan4.Controls.Add(Me.btn_eRacun)
        Me.pan4.Controls.Add(Me.btnExcel)
        Me.pan4.Controls.Add(Me.btnPrijenos)
        Me.pan4.Controls.Add(Me.btnPP)
        Me.pan4.Controls.Add(Me.btnNP_Detail)
        Me.pan4.Controls.Add(Me.btnPrint_POS)
        Me.pan4.Controls.Add(Me.btnPrint_A4)
        Me.pan4.Controls.Add(Me.btnPlacanja)
        Me.pan4.Controls.Add(Me.btnCoppy)
        Me.pan4.Controls.Add(Me.btnStorn)
        Me.pan4.Controls.Add(Me.btnSendMail)
        Me.pan4.Controls.Add(Me.btnPrintPreview)
        Me.pan4.Controls.Add(Me.btnPrintPreviewEUR)
        Me.pan4.Location = New System.Drawing.Point(914, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(106, 618)
        Me.pan4.TabIndex = 323
        '
        'btnTransactionsMonri
        '
        Me.btnTransactionsMonri.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance74.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnTransactionsMonri.Appearance = Appearance74
        Me.btnTransactionsMonri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTransactionsMonri.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnTransactionsMonri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransactionsMonri.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnTransactionsMonri.Location = New System.Drawing.Point(3, 458)
        Me.btnTransactionsMonri.Name = "btnTransactionsMonri"
        Me.btnTransactionsMonri.Size = New System.Drawing.Size(100, 34)
        Me.btnTransactionsMonri.TabIndex = 35
        Me.btnTransactionsMonri.Text = "Monri Transakcije"
        Me.btnTransactionsMonri.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnTransactionsMonri.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAkcije
        '
        Me.btnAkcije.AcceptsFocus = False
        Me.btnAkcije.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance75.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnAkcije.Appearance = Appearance75
        Me.btnAkcije.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAkcije.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnAkcije.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAkcije.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnAkcije.Location = New System.Drawing.Point(3, 318)
        Me.btnAkcije.Name = "btnAkcije"
        Me.btnAkcije.Size = New System.Drawing.Size(100, 34)
        Me.btnAkcije.TabIndex = 34
        Me.btnAkcije.Text = "Akcije"
        Me.btnAkcije.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAkcije.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_eRacun
        '
        Me.btn_eRacun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance76.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btn_eRacun.Appearance = Appearance76
        Me.btn_eRacun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_eRacun.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btn_eRacun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_eRacun.ImageSize = New System.Drawing.Size(20, 20)
        Me.btn_eRacun.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_eRacun.Location = New System.Drawing.Point(3, 581)
        Me.btn_eRacun.Name = "btn_eRacun"
        Me.btn_eRacun.Size = New System.Drawing.Size(100, 34)
        Me.btn_eRacun.TabIndex = 33
        Me.btn_eRacun.Text = "eRačun"
        Me.btn_eRacun.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_eRacun.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance77.Image = My.Resources.Resources.EXCEL_ICON
        Appearance77.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnExcel.Appearance = Appearance77
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnExcel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnExcel.Location = New System.Drawing.Point(3, 423)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(100, 34)
        Me.btnExcel.TabIndex = 32
        Me.btnExcel.Text = "Izvoz stavki u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrijenos
        '
        Me.btnPrijenos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance78.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrijenos.Appearance = Appearance78
        Me.btnPrijenos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrijenos.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrijenos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrijenos.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrijenos.Location = New System.Drawing.Point(3, 388)
        Me.btnPrijenos.Name = "btnPrijenos"
        Me.btnPrijenos.Size = New System.Drawing.Size(100, 34)
        Me.btnPrijenos.TabIndex = 30
        Me.btnPrijenos.Text = "Prijenos u veleprodaju"
        Me.btnPrijenos.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrijenos.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPP
        '
        Me.btnPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance79.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPP.Appearance = Appearance79
        Me.btnPP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPP.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPP.Location = New System.Drawing.Point(3, 353)
        Me.btnPP.Name = "btnPP"
        Me.btnPP.Size = New System.Drawing.Size(100, 34)
        Me.btnPP.TabIndex = 19
        Me.btnPP.Text = "Posebni porez na mot. vozila"
        Me.btnPP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnNP_Detail
        '
        Me.btnNP_Detail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance80.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnNP_Detail.Appearance = Appearance80
        Me.btnNP_Detail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNP_Detail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnNP_Detail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNP_Detail.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnNP_Detail.Location = New System.Drawing.Point(3, 213)
        Me.btnNP_Detail.Name = "btnNP_Detail"
        Me.btnNP_Detail.Size = New System.Drawing.Size(100, 34)
        Me.btnNP_Detail.TabIndex = 18
        Me.btnNP_Detail.Text = "Načini plaćanja detaljno"
        Me.btnNP_Detail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnNP_Detail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint_POS
        '
        Me.btnPrint_POS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance81.Image = CType(resources.GetObject("Appearance72.Image"), Object)
        Appearance81.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint_POS.Appearance = Appearance81
        Me.btnPrint_POS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint_POS.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrint_POS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint_POS.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint_POS.Location = New System.Drawing.Point(3, 38)
        Me.btnPrint_POS.Name = "btnPrint_POS"
        Me.btnPrint_POS.Size = New System.Drawing.Size(100, 34)
        Me.btnPrint_POS.TabIndex = 17
        Me.btnPrint_POS.Text = "&Ispis POS"
        Me.btnPrint_POS.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint_POS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint_A4
        '
        Me.btnPrint_A4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance82.Image = CType(resources.GetObject("Appearance73.Image"), Object)
        Appearance82.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint_A4.Appearance = Appearance82
        Me.btnPrint_A4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint_A4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrint_A4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint_A4.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint_A4.Location = New System.Drawing.Point(3, 3)
        Me.btnPrint_A4.Name = "btnPrint_A4"
        Me.btnPrint_A4.Size = New System.Drawing.Size(100, 34)
        Me.btnPrint_A4.TabIndex = 16
        Me.btnPrint_A4.Text = "&Ispis A4"
        Me.btnPrint_A4.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint_A4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPlacanja
        '
        Me.btnPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance83.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPlacanja.Appearance = Appearance83
        Me.btnPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPlacanja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPlacanja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlacanja.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPlacanja.Location = New System.Drawing.Point(3, 283)
        Me.btnPlacanja.Name = "btnPlacanja"
        Me.btnPlacanja.Size = New System.Drawing.Size(100, 34)
        Me.btnPlacanja.TabIndex = 7
        Me.btnPlacanja.Text = "Plaćanja"
        Me.btnPlacanja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPlacanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSendMail
        '
        Me.btnSendMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance84.Image = CType(resources.GetObject("Appearance75.Image"), Object)
        Appearance84.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSendMail.Appearance = Appearance84
        Me.btnSendMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMail.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendMail.Location = New System.Drawing.Point(3, 143)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(100, 34)
        Me.btnSendMail.TabIndex = 9
        Me.btnSendMail.Text = "&eMail"
        Me.btnSendMail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSendMail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance85.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance85.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintPreview.Appearance = Appearance85
        Me.btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview.Location = New System.Drawing.Point(3, 73)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(100, 34)
        Me.btnPrintPreview.TabIndex = 10
        Me.btnPrintPreview.Text = "&Pregled dokumenta"
        Me.btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreviewEUR
        '
        Me.btnPrintPreviewEUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance86.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance86.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintPreviewEUR.Appearance = Appearance86
        Me.btnPrintPreviewEUR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreviewEUR.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrintPreviewEUR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreviewEUR.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreviewEUR.Location = New System.Drawing.Point(3, 108)
        Me.btnPrintPreviewEUR.Name = "btnPrintPreviewEUR"
        Me.btnPrintPreviewEUR.Size = New System.Drawing.Size(100, 34)
        Me.btnPrintPreviewEUR.TabIndex = 29
        Me.btnPrintPreviewEUR.Text = "&Pregled dok. - EUR"
        Me.btnPrintPreviewEUR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreviewEUR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.Controls.Add(Me.pan4)
        Me.panMain.Controls.Add(Me.SplitContainer1)
        Me.panMain.Location = New System.Drawing.Point(5, 58)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(1020, 618)
        Me.panMain.TabIndex = 0
        '
        'lblBillType
        '
        Me.lblBillType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBillType.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblBillType.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBillType.ForeColor = System.Drawing.Color.White
        Me.lblBillType.Location = New System.Drawing.Point(596, 5)
        Me.lblBillType.Name = "lblBillType"
        Me.lblBillType.Size = New System.Drawing.Size(37, 50)
        Me.lblBillType.TabIndex = 325
        Me.lblBillType.Text = "-X-"
        Me.lblBillType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_RACUN_INFO
        '
        Me.lbl_RACUN_INFO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance87.ForeColor = System.Drawing.Color.White
        Appearance87.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance87.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance87.TextHAlignAsString = "Right"
        Appearance87.TextVAlignAsString = "Middle"
        Me.lbl_RACUN_INFO.Appearance = Appearance87
        Me.lbl_RACUN_INFO.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_RACUN_INFO.Location = New System.Drawing.Point(637, 5)
        Me.lbl_RACUN_INFO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbl_RACUN_INFO.Name = "lbl_RACUN_INFO"
        Me.lbl_RACUN_INFO.Size = New System.Drawing.Size(388, 50)
        Me.lbl_RACUN_INFO.TabIndex = 327
        Me.lbl_RACUN_INFO.Text = "STORNIRAN RAČUNOM BR.  4545454-4545-4545"
        '
        'UltraGridExcelExporter1
        '
        '
        'txtOtpremnica
        '
        Me.txtOtpremnica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOtpremnica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtOtpremnica.Location = New System.Drawing.Point(91, 213)
        Me.txtOtpremnica.MaxLength = 25
        Me.txtOtpremnica.Name = "txtOtpremnica"
        Me.txtOtpremnica.Size = New System.Drawing.Size(183, 23)
        Me.txtOtpremnica.TabIndex = 409
        '
        'Label30
        '
        Me.Label30.AutoEllipsis = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(3, 213)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(85, 23)
        Me.Label30.TabIndex = 410
        Me.Label30.Text = "Otpremnica:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPROJEKT
        '
        Me.txtPROJEKT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPROJEKT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPROJEKT.Location = New System.Drawing.Point(91, 186)
        Me.txtPROJEKT.MaxLength = 25
        Me.txtPROJEKT.Name = "txtPROJEKT"
        Me.txtPROJEKT.Size = New System.Drawing.Size(183, 23)
        Me.txtPROJEKT.TabIndex = 407
        '
        'Label31
        '
        Me.Label31.AutoEllipsis = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(3, 185)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 23)
        Me.Label31.TabIndex = 408
        Me.Label31.Text = "Projekt:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUGOVOR
        '
        Me.txtUGOVOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUGOVOR.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtUGOVOR.Location = New System.Drawing.Point(91, 160)
        Me.txtUGOVOR.MaxLength = 25
        Me.txtUGOVOR.Name = "txtUGOVOR"
        Me.txtUGOVOR.Size = New System.Drawing.Size(183, 23)
        Me.txtUGOVOR.TabIndex = 405
        '
        'Label32
        '
        Me.Label32.AutoEllipsis = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(3, 158)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(85, 23)
        Me.Label32.TabIndex = 406
        Me.Label32.Text = "Ugovor:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListPoslovnice
        '
        Me.btnListPoslovnice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance88.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance88.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance88.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListPoslovnice.Appearance = Appearance88
        Me.btnListPoslovnice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListPoslovnice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListPoslovnice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListPoslovnice.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance89.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListPoslovnice.HotTrackAppearance = Appearance89
        Me.btnListPoslovnice.Location = New System.Drawing.Point(268, 297)
        Me.btnListPoslovnice.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListPoslovnice.Name = "btnListPoslovnice"
        Me.btnListPoslovnice.ShowOutline = False
        Me.btnListPoslovnice.Size = New System.Drawing.Size(26, 24)
        Me.btnListPoslovnice.TabIndex = 395
        Me.btnListPoslovnice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListPoslovnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtGLN
        '
        Me.txtGLN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGLN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGLN.Location = New System.Drawing.Point(93, 298)
        Me.txtGLN.MaxLength = 13
        Me.txtGLN.Name = "txtGLN"
        Me.txtGLN.Size = New System.Drawing.Size(172, 23)
        Me.txtGLN.TabIndex = 393
        '
        'Label33
        '
        Me.Label33.AutoEllipsis = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(4, 295)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(86, 30)
        Me.Label33.TabIndex = 394
        Me.Label33.Text = "GLN isporuke:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_FIN_Bill_MP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1029, 729)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.lbl_RACUN_INFO)
        Me.Controls.Add(Me.lblBillType)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1023, 607)
        Me.Name = "frm_FIN_Bill_MP"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppy.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        Me.pan5.PerformLayout()
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.panFISK.ResumeLayout(False)
        Me.panFISK.PerformLayout()
        CType(Me.cmbPoslProc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParagon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan3.ResumeLayout(False)
        Me.panAvans.ResumeLayout(False)
        Me.panPP.ResumeLayout(False)
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPN.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.txtPartnerNarudzbaBroj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateDelivered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateValuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.pan4.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        CType(Me.txtOtpremnica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPROJEKT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUGOVOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGLN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
