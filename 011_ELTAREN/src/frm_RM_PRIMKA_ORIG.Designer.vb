Partial Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_PRIMKA_ORIG))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan5 = New System.Windows.Forms.Panel()
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSN = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip()
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblWO = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip()
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStornedByDocument = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStornedDocument = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.statCompany = New System.Windows.Forms.Label()
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton()
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL = New System.Windows.Forms.Label()
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton()
        Me.cbOtpremnica = New System.Windows.Forms.CheckBox()
        Me.cbOtkupniBlok = New System.Windows.Forms.CheckBox()
        Me.lblUL_RN_IZNOS = New Infragistics.Win.Misc.UltraLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblUL_RN_LABEL = New Infragistics.Win.Misc.UltraLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.lblDocLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSKLADISTA = New Infragistics.Win.Misc.UltraLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDobavljacLabel = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtDateDobavljac = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.statContact = New System.Windows.Forms.Label()
        Me.lblTitle5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.sc3 = New System.Windows.Forms.SplitContainer()
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle6 = New System.Windows.Forms.Label()
        Me.sc4 = New System.Windows.Forms.SplitContainer()
        Me.grdZavisni = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnRedistribute = New Infragistics.Win.Misc.UltraButton()
        Me.btnRecalculate_PRICES = New Infragistics.Win.Misc.UltraButton()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblStavka = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle4 = New System.Windows.Forms.Label()
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton()
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.btnDiscount = New Infragistics.Win.Misc.UltraButton()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnAnalotikaOtkupa = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.sc2 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sc1 = New System.Windows.Forms.SplitContainer()
        Me.btnOldNC = New Infragistics.Win.Misc.UltraButton()
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton()
        Me.btnIzvozSwing = New Infragistics.Win.Misc.UltraButton()
        Me.btnIzdatnica = New Infragistics.Win.Misc.UltraButton()
        Me.btnExport = New Infragistics.Win.Misc.UltraButton()
        Me.btnOtkupniBlok_POS = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton()
        Me.btnOtkupniBlok_A4 = New Infragistics.Win.Misc.UltraButton()
        Me.btnUlazniRačun = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPreview_SamoKolicine = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspisDeklaracija = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspisEtiketa_ALL = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspisDeklaracija_ALL = New Infragistics.Win.Misc.UltraButton()
        Me.btnStorn = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspisEtiketa = New Infragistics.Win.Misc.UltraButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip()
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.OpenFileDialog_Main = New System.Windows.Forms.OpenFileDialog()
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.pan5.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.cmsCoppy.SuspendLayout()
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.txtDobavljacLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateDobavljac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sc3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sc3.Panel1.SuspendLayout()
        Me.sc3.Panel2.SuspendLayout()
        Me.sc3.SuspendLayout()
        CType(Me.sc4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sc4.Panel1.SuspendLayout()
        Me.sc4.Panel2.SuspendLayout()
        Me.sc4.SuspendLayout()
        CType(Me.grdZavisni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        CType(Me.sc2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sc2.Panel1.SuspendLayout()
        Me.sc2.Panel2.SuspendLayout()
        Me.sc2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sc1.Panel1.SuspendLayout()
        Me.sc1.Panel2.SuspendLayout()
        Me.sc1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.txtDescription)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(251, 239)
        '
        'txtDescription
        '
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(251, 239)
        Me.txtDescription.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.pan5)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(251, 239)
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan5.Controls.Add(Me.btnSNList)
        Me.pan5.Controls.Add(Me.Label11)
        Me.pan5.Controls.Add(Me.lblSN)
        Me.pan5.Controls.Add(Me.Label9)
        Me.pan5.Controls.Add(Me.lblWO)
        Me.pan5.Controls.Add(Me.Label10)
        Me.pan5.Controls.Add(Me.lblSO)
        Me.pan5.Controls.Add(Me.lblStornedByDocument)
        Me.pan5.Controls.Add(Me.Label4)
        Me.pan5.Controls.Add(Me.lblStornedDocument)
        Me.pan5.Controls.Add(Me.Label1)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(251, 239)
        Me.pan5.TabIndex = 322
        '
        'btnSNList
        '
        Me.btnSNList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSNList.Appearance = Appearance1
        Me.btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSNList.HotTrackAppearance = Appearance4
        Me.btnSNList.Location = New System.Drawing.Point(219, 3)
        Me.btnSNList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSNList.Name = "btnSNList"
        Me.btnSNList.ShowOutline = False
        Me.btnSNList.Size = New System.Drawing.Size(26, 24)
        Me.btnSNList.TabIndex = 394
        Me.btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 22)
        Me.Label11.TabIndex = 392
        Me.Label11.Text = "Radni nalog:"
        '
        'lblSN
        '
        Me.lblSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSN.Appearance = Appearance5
        Me.lblSN.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSN.Location = New System.Drawing.Point(92, 4)
        Me.lblSN.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(124, 23)
        Me.lblSN.TabIndex = 393
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(116, 56)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(115, 26)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 22)
        Me.Label9.TabIndex = 390
        Me.Label9.Text = "Radni nalog -SP:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWO
        '
        Me.lblWO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblWO.Appearance = Appearance6
        Me.lblWO.ContextMenuStrip = Me.cmsCoppy
        Me.lblWO.Location = New System.Drawing.Point(92, 55)
        Me.lblWO.Name = "lblWO"
        Me.lblWO.Size = New System.Drawing.Size(153, 23)
        Me.lblWO.TabIndex = 391
        Me.lblWO.Text = "    "
        '
        'cmsCoppy
        '
        Me.cmsCoppy.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem})
        Me.cmsCoppy.Name = "ContextMenuStrip1"
        Me.cmsCoppy.Size = New System.Drawing.Size(116, 30)
        Me.cmsCoppy.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 22)
        Me.Label10.TabIndex = 388
        Me.Label10.Text = "Nalog:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSO
        '
        Me.lblSO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSO.Appearance = Appearance7
        Me.lblSO.ContextMenuStrip = Me.cmsCoppy
        Me.lblSO.Location = New System.Drawing.Point(92, 29)
        Me.lblSO.Name = "lblSO"
        Me.lblSO.Size = New System.Drawing.Size(153, 23)
        Me.lblSO.TabIndex = 389
        '
        'lblStornedByDocument
        '
        Me.lblStornedByDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStornedByDocument.Appearance = Appearance2
        Me.lblStornedByDocument.ContextMenuStrip = Me.cmsCoppy
        Me.lblStornedByDocument.Location = New System.Drawing.Point(92, 106)
        Me.lblStornedByDocument.Name = "lblStornedByDocument"
        Me.lblStornedByDocument.Size = New System.Drawing.Size(153, 23)
        Me.lblStornedByDocument.TabIndex = 377
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 29)
        Me.Label4.TabIndex = 376
        Me.Label4.Text = "Storniran dokumentom:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStornedDocument
        '
        Me.lblStornedDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStornedDocument.Appearance = Appearance3
        Me.lblStornedDocument.ContextMenuStrip = Me.cmsCoppy
        Me.lblStornedDocument.Location = New System.Drawing.Point(92, 81)
        Me.lblStornedDocument.Name = "lblStornedDocument"
        Me.lblStornedDocument.Size = New System.Drawing.Size(153, 23)
        Me.lblStornedDocument.TabIndex = 375
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 26)
        Me.Label1.TabIndex = 374
        Me.Label1.Text = "Storno dokumenta:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statCompany
        '
        Me.statCompany.AutoEllipsis = True
        Me.statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statCompany.Location = New System.Drawing.Point(6, 62)
        Me.statCompany.Name = "statCompany"
        Me.statCompany.Size = New System.Drawing.Size(87, 22)
        Me.statCompany.TabIndex = 13
        Me.statCompany.Text = "Skladište:"
        Me.statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListaSkladista
        '
        Me.btnListaSkladista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaSkladista.Appearance = Appearance8
        Me.btnListaSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnListaSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaSkladista.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaSkladista.HotTrackAppearance = Appearance9
        Me.btnListaSkladista.Location = New System.Drawing.Point(229, 62)
        Me.btnListaSkladista.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaSkladista.Name = "btnListaSkladista"
        Me.btnListaSkladista.ShowOutline = False
        Me.btnListaSkladista.Size = New System.Drawing.Size(26, 25)
        Me.btnListaSkladista.TabIndex = 2
        Me.btnListaSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtDateDocument
        '
        Me.dtDateDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.LemonChiffon
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.dtDateDocument.Appearance = Appearance10
        Me.dtDateDocument.AutoSize = False
        Me.dtDateDocument.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.dtDateDocument.DateButtons.Add(DateButton2)
        Me.dtDateDocument.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDateDocument.Location = New System.Drawing.Point(96, 89)
        Me.dtDateDocument.Name = "dtDateDocument"
        Me.dtDateDocument.NonAutoSizeHeight = 21
        Me.dtDateDocument.Size = New System.Drawing.Size(161, 27)
        Me.dtDateDocument.TabIndex = 3
        Me.dtDateDocument.Value = New Date(2013, 2, 14, 7, 19, 11, 0)
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 28)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Datum dokumenta:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle.ContextMenuStrip = Me.cmsCoppy
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(980, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Primka br:  25286700012"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.lblSDZ_DOCUMENT_NAME_EXTERNAL)
        Me.pan1.Controls.Add(Me.btnInfo)
        Me.pan1.Controls.Add(Me.cbOtpremnica)
        Me.pan1.Controls.Add(Me.cbOtkupniBlok)
        Me.pan1.Controls.Add(Me.lblUL_RN_IZNOS)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.lblUL_RN_LABEL)
        Me.pan1.Controls.Add(Me.Label7)
        Me.pan1.Controls.Add(Me.UltraTabControl2)
        Me.pan1.Controls.Add(Me.lblDocLabel)
        Me.pan1.Controls.Add(Me.lblSKLADISTA)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.txtDobavljacLabel)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.dtDateDobavljac)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.statContact)
        Me.pan1.Controls.Add(Me.lblTitle5)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.btnListaSkladista)
        Me.pan1.Controls.Add(Me.statCompany)
        Me.pan1.Controls.Add(Me.dtDateDocument)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(261, 622)
        Me.pan1.TabIndex = 1
        '
        'lblSDZ_DOCUMENT_NAME_EXTERNAL
        '
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL.AutoSize = True
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL.ForeColor = System.Drawing.Color.DarkRed
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL.Location = New System.Drawing.Point(110, 337)
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL.Name = "lblSDZ_DOCUMENT_NAME_EXTERNAL"
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL.Size = New System.Drawing.Size(10, 13)
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL.TabIndex = 420
        Me.lblSDZ_DOCUMENT_NAME_EXTERNAL.Text = "-"
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = My.Resources.Resources.INFO_LETTER
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnInfo.Appearance = Appearance12
        Me.btnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnInfo.HotTrackAppearance = Appearance13
        Me.btnInfo.Location = New System.Drawing.Point(233, 3)
        Me.btnInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.ShowOutline = False
        Me.btnInfo.Size = New System.Drawing.Size(26, 24)
        Me.btnInfo.TabIndex = 419
        Me.btnInfo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnInfo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbOtpremnica
        '
        Me.cbOtpremnica.AutoEllipsis = True
        Me.cbOtpremnica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOtpremnica.Location = New System.Drawing.Point(109, 321)
        Me.cbOtpremnica.Name = "cbOtpremnica"
        Me.cbOtpremnica.Size = New System.Drawing.Size(100, 16)
        Me.cbOtpremnica.TabIndex = 376
        Me.cbOtpremnica.Text = "Otpremnica"
        Me.cbOtpremnica.UseVisualStyleBackColor = False
        '
        'cbOtkupniBlok
        '
        Me.cbOtkupniBlok.AutoEllipsis = True
        Me.cbOtkupniBlok.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOtkupniBlok.Location = New System.Drawing.Point(8, 320)
        Me.cbOtkupniBlok.Name = "cbOtkupniBlok"
        Me.cbOtkupniBlok.Size = New System.Drawing.Size(100, 16)
        Me.cbOtkupniBlok.TabIndex = 375
        Me.cbOtkupniBlok.Text = "Otkupni blok"
        Me.cbOtkupniBlok.UseVisualStyleBackColor = False
        '
        'lblUL_RN_IZNOS
        '
        Me.lblUL_RN_IZNOS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblUL_RN_IZNOS.Appearance = Appearance14
        Me.lblUL_RN_IZNOS.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblUL_RN_IZNOS.Location = New System.Drawing.Point(96, 290)
        Me.lblUL_RN_IZNOS.Name = "lblUL_RN_IZNOS"
        Me.lblUL_RN_IZNOS.Size = New System.Drawing.Size(158, 27)
        Me.lblUL_RN_IZNOS.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 288)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(87, 31)
        Me.Label8.TabIndex = 374
        Me.Label8.Text = "Iznos ulaznog računa:"
        '
        'lblUL_RN_LABEL
        '
        Me.lblUL_RN_LABEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblUL_RN_LABEL.Appearance = Appearance15
        Me.lblUL_RN_LABEL.ContextMenuStrip = Me.cmsCoppy
        Me.lblUL_RN_LABEL.Location = New System.Drawing.Point(96, 260)
        Me.lblUL_RN_LABEL.Name = "lblUL_RN_LABEL"
        Me.lblUL_RN_LABEL.Size = New System.Drawing.Size(158, 27)
        Me.lblUL_RN_LABEL.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 263)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(87, 21)
        Me.Label7.TabIndex = 372
        Me.Label7.Text = "Ulazni račun:"
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.SteelBlue
        Appearance17.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.Appearance = Appearance17
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UltraTabControl2.Location = New System.Drawing.Point(4, 354)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance18.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.SelectedTabAppearance = Appearance18
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.UltraTabControl2.Size = New System.Drawing.Size(255, 265)
        Me.UltraTabControl2.TabIndex = 10
        UltraTab1.Key = "BASE"
        UltraTab1.TabPage = Me.UltraTabPageControl7
        UltraTab1.Text = "NAPOMENA"
        UltraTab2.Key = "INTERNA"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "OSTALO"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(251, 239)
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
        'lblDocLabel
        '
        Me.lblDocLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblDocLabel.Appearance = Appearance19
        Me.lblDocLabel.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblDocLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblDocLabel.Location = New System.Drawing.Point(96, 30)
        Me.lblDocLabel.Name = "lblDocLabel"
        Me.lblDocLabel.Size = New System.Drawing.Size(158, 27)
        Me.lblDocLabel.TabIndex = 0
        '
        'lblSKLADISTA
        '
        Me.lblSKLADISTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSKLADISTA.Appearance = Appearance36
        Me.lblSKLADISTA.ContextMenuStrip = Me.cmsCoppy
        Me.lblSKLADISTA.Location = New System.Drawing.Point(96, 60)
        Me.lblSKLADISTA.Name = "lblSKLADISTA"
        Me.lblSKLADISTA.Size = New System.Drawing.Size(128, 27)
        Me.lblSKLADISTA.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 28)
        Me.Label5.TabIndex = 369
        Me.Label5.Text = "Broj dok. dobavljača:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDobavljacLabel
        '
        Me.txtDobavljacLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDobavljacLabel.AutoSize = False
        Me.txtDobavljacLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDobavljacLabel.Location = New System.Drawing.Point(96, 228)
        Me.txtDobavljacLabel.MaxLength = 50
        Me.txtDobavljacLabel.Name = "txtDobavljacLabel"
        Me.txtDobavljacLabel.Size = New System.Drawing.Size(159, 30)
        Me.txtDobavljacLabel.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 194)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 28)
        Me.Label3.TabIndex = 367
        Me.Label3.Text = "Datum dok. dobavljača:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtDateDobavljac
        '
        Me.dtDateDobavljac.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.LemonChiffon
        Appearance37.FontData.BoldAsString = "False"
        Appearance37.ForeColor = System.Drawing.Color.Black
        Me.dtDateDobavljac.Appearance = Appearance37
        Me.dtDateDobavljac.AutoSize = False
        Me.dtDateDobavljac.BackColor = System.Drawing.Color.LemonChiffon
        DateButton3.Caption = "Danas"
        Me.dtDateDobavljac.DateButtons.Add(DateButton3)
        Me.dtDateDobavljac.Location = New System.Drawing.Point(96, 200)
        Me.dtDateDobavljac.Name = "dtDateDobavljac"
        Me.dtDateDobavljac.NonAutoSizeHeight = 21
        Me.dtDateDobavljac.Size = New System.Drawing.Size(159, 27)
        Me.dtDateDobavljac.TabIndex = 6
        Me.dtDateDobavljac.Value = New Date(2013, 2, 14, 7, 19, 11, 0)
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance38.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance38
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Location = New System.Drawing.Point(96, 171)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(128, 27)
        Me.lblContact.TabIndex = 365
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCompany.Appearance = Appearance39
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Location = New System.Drawing.Point(96, 142)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(128, 27)
        Me.lblCompany.TabIndex = 364
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance40.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance40
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance41
        Me.btnListContacts.Location = New System.Drawing.Point(228, 173)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 5
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance42.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance42
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance43
        Me.btnListComp.Location = New System.Drawing.Point(228, 144)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(26, 24)
        Me.btnListComp.TabIndex = 4
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 145)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(87, 21)
        Me.Label2.TabIndex = 362
        Me.Label2.Text = "Firma:"
        '
        'statContact
        '
        Me.statContact.AutoEllipsis = True
        Me.statContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statContact.Location = New System.Drawing.Point(5, 173)
        Me.statContact.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statContact.Name = "statContact"
        Me.statContact.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statContact.Size = New System.Drawing.Size(87, 21)
        Me.statContact.TabIndex = 363
        Me.statContact.Text = "Kontakt:"
        '
        'lblTitle5
        '
        Me.lblTitle5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle5.AutoEllipsis = True
        Me.lblTitle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle5.ForeColor = System.Drawing.Color.White
        Me.lblTitle5.Location = New System.Drawing.Point(4, 118)
        Me.lblTitle5.Name = "lblTitle5"
        Me.lblTitle5.Size = New System.Drawing.Size(250, 20)
        Me.lblTitle5.TabIndex = 321
        Me.lblTitle5.Text = "PODACI DOBAVLJAČA"
        Me.lblTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 28)
        Me.Label6.TabIndex = 312
        Me.Label6.Text = "Broj dokumenta:"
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
        Me.lblTitle1.Location = New System.Drawing.Point(6, 5)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(250, 20)
        Me.lblTitle1.TabIndex = 308
        Me.lblTitle1.Text = "OSNOVNI PODACI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sc3
        '
        Me.sc3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sc3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.sc3.Location = New System.Drawing.Point(3, 3)
        Me.sc3.Name = "sc3"
        Me.sc3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'sc3.Panel1
        '
        Me.sc3.Panel1.AutoScroll = True
        Me.sc3.Panel1.Controls.Add(Me.btnAutoImport)
        Me.sc3.Panel1.Controls.Add(Me.lblTitle6)
        Me.sc3.Panel1.Controls.Add(Me.sc4)
        '
        'sc3.Panel2
        '
        Me.sc3.Panel2.AutoScroll = True
        Me.sc3.Panel2.Controls.Add(Me.btnRecalculate_PRICES)
        Me.sc3.Panel2.Controls.Add(Me.grdStavke)
        Me.sc3.Panel2.Controls.Add(Me.lblStavka)
        Me.sc3.Panel2.Controls.Add(Me.lblTitle4)
        Me.sc3.Panel2.Controls.Add(Me.btnFilter)
        Me.sc3.Panel2.Controls.Add(Me.btnArticleList)
        Me.sc3.Panel2.Controls.Add(Me.btnGridSettings)
        Me.sc3.Panel2.Controls.Add(Me.btnDiscount)
        Me.sc3.Size = New System.Drawing.Size(595, 619)
        Me.sc3.SplitterDistance = 144
        Me.sc3.TabIndex = 4
        '
        'btnAutoImport
        '
        Me.btnAutoImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.Image = My.Resources.Resources.IMPORT
        Appearance45.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance45.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAutoImport.Appearance = Appearance45
        Me.btnAutoImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAutoImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnAutoImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAutoImport.HotTrackAppearance = Appearance46
        Me.btnAutoImport.Location = New System.Drawing.Point(565, 1)
        Me.btnAutoImport.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAutoImport.Name = "btnAutoImport"
        Me.btnAutoImport.ShowOutline = False
        Me.btnAutoImport.Size = New System.Drawing.Size(26, 24)
        Me.btnAutoImport.TabIndex = 325
        Me.btnAutoImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAutoImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle6
        '
        Me.lblTitle6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle6.AutoEllipsis = True
        Me.lblTitle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle6.ForeColor = System.Drawing.Color.White
        Me.lblTitle6.Location = New System.Drawing.Point(4, 3)
        Me.lblTitle6.Name = "lblTitle6"
        Me.lblTitle6.Size = New System.Drawing.Size(560, 20)
        Me.lblTitle6.TabIndex = 2
        Me.lblTitle6.Text = "ZAVISNI TROŠKOVI"
        Me.lblTitle6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sc4
        '
        Me.sc4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sc4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.sc4.Location = New System.Drawing.Point(4, 26)
        Me.sc4.Name = "sc4"
        '
        'sc4.Panel1
        '
        Me.sc4.Panel1.Controls.Add(Me.grdZavisni)
        '
        'sc4.Panel2
        '
        Me.sc4.Panel2.Controls.Add(Me.btnRedistribute)
        Me.sc4.Size = New System.Drawing.Size(585, 116)
        Me.sc4.SplitterDistance = 451
        Me.sc4.TabIndex = 11
        '
        'grdZavisni
        '
        Me.grdZavisni.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdZavisni.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdZavisni.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdZavisni.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.grdZavisni.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdZavisni.DisplayLayout.Appearance = Appearance47
        Me.grdZavisni.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdZavisni.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdZavisni.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.grdZavisni.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdZavisni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdZavisni.Location = New System.Drawing.Point(0, 0)
        Me.grdZavisni.Name = "grdZavisni"
        Me.grdZavisni.Size = New System.Drawing.Size(451, 116)
        Me.grdZavisni.TabIndex = 3
        '
        'btnRedistribute
        '
        Me.btnRedistribute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnRedistribute.Appearance = Appearance48
        Me.btnRedistribute.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRedistribute.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnRedistribute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRedistribute.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnRedistribute.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnRedistribute.Location = New System.Drawing.Point(3, 5)
        Me.btnRedistribute.Name = "btnRedistribute"
        Me.btnRedistribute.Size = New System.Drawing.Size(119, 34)
        Me.btnRedistribute.TabIndex = 10
        Me.btnRedistribute.Text = "&Rasporedi po stavkama"
        Me.btnRedistribute.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRedistribute.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRecalculate_PRICES
        '
        Me.btnRecalculate_PRICES.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.Image = My.Resources.Resources.RECALCULATE
        Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRecalculate_PRICES.Appearance = Appearance49
        Me.btnRecalculate_PRICES.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRecalculate_PRICES.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnRecalculate_PRICES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRecalculate_PRICES.Enabled = False
        Me.btnRecalculate_PRICES.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRecalculate_PRICES.HotTrackAppearance = Appearance50
        Me.btnRecalculate_PRICES.Location = New System.Drawing.Point(454, 3)
        Me.btnRecalculate_PRICES.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecalculate_PRICES.Name = "btnRecalculate_PRICES"
        Me.btnRecalculate_PRICES.ShowOutline = False
        Me.btnRecalculate_PRICES.Size = New System.Drawing.Size(26, 24)
        Me.btnRecalculate_PRICES.TabIndex = 690
        Me.btnRecalculate_PRICES.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRecalculate_PRICES.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdStavke
        '
        Me.grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance51
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdStavke.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.grdStavke.Location = New System.Drawing.Point(6, 31)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(585, 436)
        Me.grdStavke.TabIndex = 1
        '
        'lblStavka
        '
        Me.lblStavka.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance52.ForeColor = System.Drawing.Color.White
        Appearance52.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance52.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance52.TextHAlignAsString = "Right"
        Appearance52.TextVAlignAsString = "Middle"
        Me.lblStavka.Appearance = Appearance52
        Me.lblStavka.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStavka.Location = New System.Drawing.Point(245, 7)
        Me.lblStavka.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStavka.Name = "lblStavka"
        Me.lblStavka.Size = New System.Drawing.Size(188, 20)
        Me.lblStavka.TabIndex = 686
        Me.lblStavka.Text = "Stavka: xx"
        '
        'lblTitle4
        '
        Me.lblTitle4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle4.AutoEllipsis = True
        Me.lblTitle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle4.ForeColor = System.Drawing.Color.White
        Me.lblTitle4.Location = New System.Drawing.Point(4, 7)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(447, 20)
        Me.lblTitle4.TabIndex = 0
        Me.lblTitle4.Text = "STAVKE"
        Me.lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance53.Image = My.Resources.Resources.BTN_FILTER
        Appearance53.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance53.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFilter.Appearance = Appearance53
        Me.btnFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFilter.HotTrackAppearance = Appearance54
        Me.btnFilter.Location = New System.Drawing.Point(481, 3)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.ShowOutline = False
        Me.btnFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnFilter.TabIndex = 685
        Me.btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArticleList
        '
        Me.btnArticleList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.Image = My.Resources.Resources.LIST
        Appearance55.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance55.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnArticleList.Appearance = Appearance55
        Me.btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance56.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnArticleList.HotTrackAppearance = Appearance56
        Me.btnArticleList.Location = New System.Drawing.Point(535, 3)
        Me.btnArticleList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnArticleList.Name = "btnArticleList"
        Me.btnArticleList.ShowOutline = False
        Me.btnArticleList.Size = New System.Drawing.Size(26, 24)
        Me.btnArticleList.TabIndex = 9
        Me.btnArticleList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArticleList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGridSettings
        '
        Me.btnGridSettings.AcceptsFocus = False
        Me.btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance57.Image = My.Resources.Resources.Settings
        Appearance57.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance57.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance57
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance58.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance58
        Me.btnGridSettings.Location = New System.Drawing.Point(562, 3)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(26, 24)
        Me.btnGridSettings.TabIndex = 325
        Me.btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDiscount
        '
        Me.btnDiscount.AcceptsFocus = False
        Me.btnDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance59.Image = My.Resources.Resources.POPUST
        Appearance59.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance59.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDiscount.Appearance = Appearance59
        Me.btnDiscount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDiscount.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnDiscount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDiscount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnDiscount.HotTrackAppearance = Appearance60
        Me.btnDiscount.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDiscount.Location = New System.Drawing.Point(508, 3)
        Me.btnDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.ShowOutline = False
        Me.btnDiscount.Size = New System.Drawing.Size(26, 24)
        Me.btnDiscount.TabIndex = 327
        Me.btnDiscount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDiscount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnAnalotikaOtkupa)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Location = New System.Drawing.Point(5, 686)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(980, 45)
        Me.pan2.TabIndex = 0
        '
        'btnAnalotikaOtkupa
        '
        Me.btnAnalotikaOtkupa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance61.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance61.BackColor2 = System.Drawing.Color.DarkGray
        Appearance61.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance61.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnAnalotikaOtkupa.Appearance = Appearance61
        Me.btnAnalotikaOtkupa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAnalotikaOtkupa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnAnalotikaOtkupa.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAnalotikaOtkupa.HotTrackAppearance = Appearance62
        Me.btnAnalotikaOtkupa.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnAnalotikaOtkupa.Location = New System.Drawing.Point(6, 9)
        Me.btnAnalotikaOtkupa.Name = "btnAnalotikaOtkupa"
        Appearance63.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAnalotikaOtkupa.PressedAppearance = Appearance63
        Me.btnAnalotikaOtkupa.Size = New System.Drawing.Size(388, 28)
        Me.btnAnalotikaOtkupa.TabIndex = 8
        Me.btnAnalotikaOtkupa.Text = "Analitika prodaje u ovisnosti na prošlu godinu"
        Me.btnAnalotikaOtkupa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAnalotikaOtkupa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.BackColor2 = System.Drawing.Color.DarkGray
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance64.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance64
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance65
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(881, 8)
        Me.btnClose.Name = "btnClose"
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance66
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance67.BackColor2 = System.Drawing.Color.DarkGray
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance67.Image = CType(resources.GetObject("Appearance44.Image"), Object)
        Appearance67.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance67
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance68.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance68
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(881, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance69.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance69
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance70.BackColor2 = System.Drawing.Color.DarkGray
        Appearance70.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance70.Image = My.Resources.Resources.save
        Appearance70.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance70
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance88.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance88
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(781, 7)
        Me.btnSave.Name = "btnSave"
        Appearance89.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance89
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance90.BackColor2 = System.Drawing.Color.DarkGray
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance90.Image = My.Resources.Resources.edit
        Appearance90.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance90
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance91.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance91
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(781, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance92.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance92
        Me.btnEdit.Size = New System.Drawing.Size(94, 28)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "&Izmjeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'sc2
        '
        Me.sc2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sc2.Location = New System.Drawing.Point(0, 0)
        Me.sc2.Name = "sc2"
        '
        'sc2.Panel1
        '
        Me.sc2.Panel1.Controls.Add(Me.pan1)
        '
        'sc2.Panel2
        '
        Me.sc2.Panel2.Controls.Add(Me.Panel1)
        Me.sc2.Size = New System.Drawing.Size(872, 622)
        Me.sc2.SplitterDistance = 261
        Me.sc2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.sc3)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(601, 616)
        Me.Panel1.TabIndex = 5
        '
        'sc1
        '
        Me.sc1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sc1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.sc1.Location = New System.Drawing.Point(5, 58)
        Me.sc1.Margin = New System.Windows.Forms.Padding(2)
        Me.sc1.Name = "sc1"
        '
        'sc1.Panel1
        '
        Me.sc1.Panel1.Controls.Add(Me.sc2)
        '
        'sc1.Panel2
        '
        Me.sc1.Panel2.Controls.Add(Me.btnOldNC)
        Me.sc1.Panel2.Controls.Add(Me.btnDokumenti)
        Me.sc1.Panel2.Controls.Add(Me.btnIzvozSwing)
        Me.sc1.Panel2.Controls.Add(Me.btnIzdatnica)
        Me.sc1.Panel2.Controls.Add(Me.btnExport)
        Me.sc1.Panel2.Controls.Add(Me.btnOtkupniBlok_POS)
        Me.sc1.Panel2.Controls.Add(Me.btnPrint)
        Me.sc1.Panel2.Controls.Add(Me.btnExcel)
        Me.sc1.Panel2.Controls.Add(Me.btnPrintPreview)
        Me.sc1.Panel2.Controls.Add(Me.btnOtkupniBlok_A4)
        Me.sc1.Panel2.Controls.Add(Me.btnUlazniRačun)
        Me.sc1.Panel2.Controls.Add(Me.btnPrintPreview_SamoKolicine)
        Me.sc1.Panel2.Controls.Add(Me.btnIspisDeklaracija)
        Me.sc1.Panel2.Controls.Add(Me.btnIspisEtiketa_ALL)
        Me.sc1.Panel2.Controls.Add(Me.btnIspisDeklaracija_ALL)
        Me.sc1.Panel2.Controls.Add(Me.btnStorn)
        Me.sc1.Panel2.Controls.Add(Me.btnIspisEtiketa)
        Me.sc1.Size = New System.Drawing.Size(980, 622)
        Me.sc1.SplitterDistance = 875
        Me.sc1.SplitterWidth = 3
        Me.sc1.TabIndex = 2
        '
        'btnOldNC
        '
        Me.btnOldNC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance71.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnOldNC.Appearance = Appearance71
        Me.btnOldNC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOldNC.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnOldNC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOldNC.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnOldNC.Location = New System.Drawing.Point(3, 498)
        Me.btnOldNC.Name = "btnOldNC"
        Me.btnOldNC.Size = New System.Drawing.Size(101, 34)
        Me.btnOldNC.TabIndex = 24
        Me.btnOldNC.Text = "Razlika nabavnih cijena"
        Me.btnOldNC.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOldNC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDokumenti
        '
        Me.btnDokumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance72.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnDokumenti.Appearance = Appearance72
        Me.btnDokumenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDokumenti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnDokumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDokumenti.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDokumenti.Location = New System.Drawing.Point(3, 534)
        Me.btnDokumenti.Name = "btnDokumenti"
        Me.btnDokumenti.Size = New System.Drawing.Size(101, 34)
        Me.btnDokumenti.TabIndex = 23
        Me.btnDokumenti.Text = "Dokumenti"
        Me.btnDokumenti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDokumenti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIzvozSwing
        '
        Me.btnIzvozSwing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance73.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIzvozSwing.Appearance = Appearance73
        Me.btnIzvozSwing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIzvozSwing.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnIzvozSwing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIzvozSwing.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIzvozSwing.Location = New System.Drawing.Point(3, 584)
        Me.btnIzvozSwing.Name = "btnIzvozSwing"
        Me.btnIzvozSwing.Size = New System.Drawing.Size(101, 34)
        Me.btnIzvozSwing.TabIndex = 19
        Me.btnIzvozSwing.Text = "Izvoz SWING"
        Me.btnIzvozSwing.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIzvozSwing.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIzdatnica
        '
        Me.btnIzdatnica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance74.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIzdatnica.Appearance = Appearance74
        Me.btnIzdatnica.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIzdatnica.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnIzdatnica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIzdatnica.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIzdatnica.Location = New System.Drawing.Point(3, 462)
        Me.btnIzdatnica.Name = "btnIzdatnica"
        Me.btnIzdatnica.Size = New System.Drawing.Size(101, 34)
        Me.btnIzdatnica.TabIndex = 18
        Me.btnIzdatnica.Text = "Kreiranje Izdatnice"
        Me.btnIzdatnica.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIzdatnica.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance75.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnExport.Appearance = Appearance75
        Me.btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExport.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnExport.Location = New System.Drawing.Point(3, 426)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(101, 34)
        Me.btnExport.TabIndex = 17
        Me.btnExport.Text = "Izvezi podatke u datoteku"
        Me.btnExport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnOtkupniBlok_POS
        '
        Me.btnOtkupniBlok_POS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance76.Image = My.Resources.Resources.PRINT_16
        Appearance76.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnOtkupniBlok_POS.Appearance = Appearance76
        Me.btnOtkupniBlok_POS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOtkupniBlok_POS.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnOtkupniBlok_POS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOtkupniBlok_POS.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnOtkupniBlok_POS.Location = New System.Drawing.Point(3, 354)
        Me.btnOtkupniBlok_POS.Name = "btnOtkupniBlok_POS"
        Me.btnOtkupniBlok_POS.Size = New System.Drawing.Size(101, 34)
        Me.btnOtkupniBlok_POS.TabIndex = 16
        Me.btnOtkupniBlok_POS.Text = "OtkupniBlok POS"
        Me.btnOtkupniBlok_POS.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOtkupniBlok_POS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance77.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance77.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint.Appearance = Appearance77
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint.Location = New System.Drawing.Point(3, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(101, 34)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&Ispis"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance78.Image = My.Resources.Resources.EXCEL_ICON
        Appearance78.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnExcel.Appearance = Appearance78
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnExcel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnExcel.Location = New System.Drawing.Point(3, 390)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(101, 34)
        Me.btnExcel.TabIndex = 15
        Me.btnExcel.Text = "Izvoz stavki u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance79.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance79.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintPreview.Appearance = Appearance79
        Me.btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview.Location = New System.Drawing.Point(3, 38)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(101, 34)
        Me.btnPrintPreview.TabIndex = 12
        Me.btnPrintPreview.Text = "&Pregled dokumenta"
        Me.btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnOtkupniBlok_A4
        '
        Me.btnOtkupniBlok_A4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance80.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance80.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnOtkupniBlok_A4.Appearance = Appearance80
        Me.btnOtkupniBlok_A4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOtkupniBlok_A4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnOtkupniBlok_A4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOtkupniBlok_A4.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnOtkupniBlok_A4.Location = New System.Drawing.Point(3, 318)
        Me.btnOtkupniBlok_A4.Name = "btnOtkupniBlok_A4"
        Me.btnOtkupniBlok_A4.Size = New System.Drawing.Size(101, 34)
        Me.btnOtkupniBlok_A4.TabIndex = 14
        Me.btnOtkupniBlok_A4.Text = "OtkupniBlok A4"
        Me.btnOtkupniBlok_A4.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOtkupniBlok_A4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnUlazniRačun
        '
        Me.btnUlazniRačun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance81.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnUlazniRačun.Appearance = Appearance81
        Me.btnUlazniRačun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnUlazniRačun.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnUlazniRačun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUlazniRačun.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnUlazniRačun.Location = New System.Drawing.Point(2, 283)
        Me.btnUlazniRačun.Name = "btnUlazniRačun"
        Me.btnUlazniRačun.Size = New System.Drawing.Size(101, 34)
        Me.btnUlazniRačun.TabIndex = 8
        Me.btnUlazniRačun.Text = "Ulazni račun"
        Me.btnUlazniRačun.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnUlazniRačun.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview_SamoKolicine
        '
        Me.btnPrintPreview_SamoKolicine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance82.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance82.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintPreview_SamoKolicine.Appearance = Appearance82
        Me.btnPrintPreview_SamoKolicine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview_SamoKolicine.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnPrintPreview_SamoKolicine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview_SamoKolicine.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview_SamoKolicine.Location = New System.Drawing.Point(3, 73)
        Me.btnPrintPreview_SamoKolicine.Name = "btnPrintPreview_SamoKolicine"
        Me.btnPrintPreview_SamoKolicine.Size = New System.Drawing.Size(101, 34)
        Me.btnPrintPreview_SamoKolicine.TabIndex = 13
        Me.btnPrintPreview_SamoKolicine.Text = "&Primka bez nabavnih cijena"
        Me.btnPrintPreview_SamoKolicine.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview_SamoKolicine.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspisDeklaracija
        '
        Me.btnIspisDeklaracija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance83.Image = CType(resources.GetObject("Appearance62.Image"), Object)
        Appearance83.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIspisDeklaracija.Appearance = Appearance83
        Me.btnIspisDeklaracija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisDeklaracija.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnIspisDeklaracija.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisDeklaracija.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnIspisDeklaracija.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIspisDeklaracija.Location = New System.Drawing.Point(2, 248)
        Me.btnIspisDeklaracija.Name = "btnIspisDeklaracija"
        Me.btnIspisDeklaracija.Size = New System.Drawing.Size(101, 34)
        Me.btnIspisDeklaracija.TabIndex = 7
        Me.btnIspisDeklaracija.Text = "&Deklaracija - JEDNA"
        Me.btnIspisDeklaracija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisDeklaracija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspisEtiketa_ALL
        '
        Me.btnIspisEtiketa_ALL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance84.Image = CType(resources.GetObject("Appearance61.Image"), Object)
        Appearance84.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIspisEtiketa_ALL.Appearance = Appearance84
        Me.btnIspisEtiketa_ALL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisEtiketa_ALL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnIspisEtiketa_ALL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisEtiketa_ALL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnIspisEtiketa_ALL.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIspisEtiketa_ALL.Location = New System.Drawing.Point(3, 143)
        Me.btnIspisEtiketa_ALL.Name = "btnIspisEtiketa_ALL"
        Me.btnIspisEtiketa_ALL.Size = New System.Drawing.Size(101, 34)
        Me.btnIspisEtiketa_ALL.TabIndex = 4
        Me.btnIspisEtiketa_ALL.Text = "&Ispis etiketa - KOLIČINA"
        Me.btnIspisEtiketa_ALL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisEtiketa_ALL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspisDeklaracija_ALL
        '
        Me.btnIspisDeklaracija_ALL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance85.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        Appearance85.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIspisDeklaracija_ALL.Appearance = Appearance85
        Me.btnIspisDeklaracija_ALL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisDeklaracija_ALL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnIspisDeklaracija_ALL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisDeklaracija_ALL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnIspisDeklaracija_ALL.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIspisDeklaracija_ALL.Location = New System.Drawing.Point(2, 213)
        Me.btnIspisDeklaracija_ALL.Name = "btnIspisDeklaracija_ALL"
        Me.btnIspisDeklaracija_ALL.Size = New System.Drawing.Size(101, 34)
        Me.btnIspisDeklaracija_ALL.TabIndex = 6
        Me.btnIspisDeklaracija_ALL.Text = "&Deklaracija - KOLIČINA"
        Me.btnIspisDeklaracija_ALL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisDeklaracija_ALL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnStorn
        '
        Me.btnStorn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance86.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnStorn.Appearance = Appearance86
        Me.btnStorn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStorn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnStorn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStorn.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnStorn.Location = New System.Drawing.Point(3, 108)
        Me.btnStorn.Name = "btnStorn"
        Me.btnStorn.Size = New System.Drawing.Size(101, 34)
        Me.btnStorn.TabIndex = 3
        Me.btnStorn.Text = "Storniraj"
        Me.btnStorn.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStorn.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspisEtiketa
        '
        Me.btnIspisEtiketa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance87.Image = CType(resources.GetObject("Appearance59.Image"), Object)
        Appearance87.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIspisEtiketa.Appearance = Appearance87
        Me.btnIspisEtiketa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisEtiketa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005ToolbarButton
        Me.btnIspisEtiketa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisEtiketa.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnIspisEtiketa.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIspisEtiketa.Location = New System.Drawing.Point(3, 178)
        Me.btnIspisEtiketa.Name = "btnIspisEtiketa"
        Me.btnIspisEtiketa.Size = New System.Drawing.Size(101, 34)
        Me.btnIspisEtiketa.TabIndex = 5
        Me.btnIspisEtiketa.Text = "&Ispis etiketa - JEDNA"
        Me.btnIspisEtiketa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisEtiketa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'OpenFileDialog_Main
        '
        Me.OpenFileDialog_Main.FileName = "OpenFileDialog1"
        '
        'frm_RM_PRIMKA_ORIG
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(989, 735)
        Me.Controls.Add(Me.sc1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_RM_PRIMKA_ORIG"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.cmsCoppy.ResumeLayout(False)
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.txtDobavljacLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateDobavljac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sc3.Panel1.ResumeLayout(False)
        Me.sc3.Panel2.ResumeLayout(False)
        CType(Me.sc3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sc3.ResumeLayout(False)
        Me.sc4.Panel1.ResumeLayout(False)
        Me.sc4.Panel2.ResumeLayout(False)
        CType(Me.sc4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sc4.ResumeLayout(False)
        CType(Me.grdZavisni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.sc2.Panel1.ResumeLayout(False)
        Me.sc2.Panel2.ResumeLayout(False)
        CType(Me.sc2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sc2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.sc1.Panel1.ResumeLayout(False)
        Me.sc1.Panel2.ResumeLayout(False)
        CType(Me.sc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sc1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
