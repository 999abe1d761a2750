Partial Class frm_SER_ServisniNalog_OPTOMETRIJA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SER_ServisniNalog_OPTOMETRIJA))
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.txtOpis_KON = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTitle5 = New System.Windows.Forms.Label()
        Me.txtOpis_TH = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTitle3 = New System.Windows.Forms.Label()
        Me.txtOpis_DG = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddGUEST = New Infragistics.Win.Misc.UltraButton()
        Me.btnDeleteGUEST = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetailGUEST = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtNapomena_INTERNA = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtNapomena = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle4 = New System.Windows.Forms.Label()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.lblBirthday = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRezervacija = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage4 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblOrganizationUnit = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListOrganizationUnits = New Infragistics.Win.Misc.UltraButton()
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton()
        Me.statSER_NALOG_STATUS = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.statSER_DATE_PRIJEM = New System.Windows.Forms.Label()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.statBASE_Contact = New System.Windows.Forms.Label()
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton()
        Me.statSER_NALOG_VRSTA = New System.Windows.Forms.Label()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.statSER_DODJELJEN = New System.Windows.Forms.Label()
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel()
        Me.dtDatePrijem = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.btnListRadnje = New Infragistics.Win.Misc.UltraButton()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton()
        Me.btnRacuni = New Infragistics.Win.Misc.UltraButton()
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnListNalazi = New Infragistics.Win.Misc.UltraButton()
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton()
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintNalaz = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.btnListSO = New Infragistics.Win.Misc.UltraButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.pan5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.txtOpis_KON, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpis_TH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpis_DG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.txtNapomena_INTERNA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.txtNapomena, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppy.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.dtDatePrijem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan4.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.pan5)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(403, 584)
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan5.Controls.Add(Me.Panel1)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(403, 584)
        Me.pan5.TabIndex = 322
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SplitContainer3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(403, 584)
        Me.Panel1.TabIndex = 7
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtOpis_KON)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblTitle5)
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtOpis_TH)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblTitle3)
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtOpis_DG)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblTitle2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.txtOpis)
        Me.SplitContainer3.Panel2Collapsed = True
        Me.SplitContainer3.Size = New System.Drawing.Size(401, 582)
        Me.SplitContainer3.SplitterDistance = 346
        Me.SplitContainer3.TabIndex = 45
        '
        'txtOpis_KON
        '
        Me.txtOpis_KON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOpis_KON.Location = New System.Drawing.Point(1, 479)
        Me.txtOpis_KON.MaxLength = 1000
        Me.txtOpis_KON.Multiline = True
        Me.txtOpis_KON.Name = "txtOpis_KON"
        Me.txtOpis_KON.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOpis_KON.Size = New System.Drawing.Size(401, 100)
        Me.txtOpis_KON.TabIndex = 3
        '
        'lblTitle5
        '
        Me.lblTitle5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle5.AutoEllipsis = True
        Me.lblTitle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle5.ForeColor = System.Drawing.Color.White
        Me.lblTitle5.Location = New System.Drawing.Point(-1, 457)
        Me.lblTitle5.Name = "lblTitle5"
        Me.lblTitle5.Size = New System.Drawing.Size(401, 20)
        Me.lblTitle5.TabIndex = 483
        Me.lblTitle5.Text = "KONTROLA / POTREBNI NALAZI ZA KONTROLU"
        Me.lblTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOpis_TH
        '
        Me.txtOpis_TH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOpis_TH.Location = New System.Drawing.Point(-1, 354)
        Me.txtOpis_TH.MaxLength = 1000
        Me.txtOpis_TH.Multiline = True
        Me.txtOpis_TH.Name = "txtOpis_TH"
        Me.txtOpis_TH.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOpis_TH.Size = New System.Drawing.Size(401, 100)
        Me.txtOpis_TH.TabIndex = 2
        '
        'lblTitle3
        '
        Me.lblTitle3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle3.AutoEllipsis = True
        Me.lblTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle3.ForeColor = System.Drawing.Color.White
        Me.lblTitle3.Location = New System.Drawing.Point(-1, 332)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(401, 20)
        Me.lblTitle3.TabIndex = 481
        Me.lblTitle3.Text = "TERAPIJA"
        Me.lblTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOpis_DG
        '
        Me.txtOpis_DG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOpis_DG.Location = New System.Drawing.Point(1, 228)
        Me.txtOpis_DG.MaxLength = 2000
        Me.txtOpis_DG.Multiline = True
        Me.txtOpis_DG.Name = "txtOpis_DG"
        Me.txtOpis_DG.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOpis_DG.Size = New System.Drawing.Size(401, 100)
        Me.txtOpis_DG.TabIndex = 1
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(0, 206)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(401, 20)
        Me.lblTitle2.TabIndex = 479
        Me.lblTitle2.Text = "DIJAGNOZA"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOpis
        '
        Me.txtOpis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOpis.Location = New System.Drawing.Point(0, 0)
        Me.txtOpis.MaxLength = 4000
        Me.txtOpis.Multiline = True
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOpis.Size = New System.Drawing.Size(401, 203)
        Me.txtOpis.TabIndex = 0
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.SplitContainer4)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(403, 584)
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.grdStavke)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.SplitContainer4.Panel2.Controls.Add(Me.UltraButton1)
        Me.SplitContainer4.Panel2.Controls.Add(Me.btnAddGUEST)
        Me.SplitContainer4.Panel2.Controls.Add(Me.btnDeleteGUEST)
        Me.SplitContainer4.Panel2.Controls.Add(Me.btnDetailGUEST)
        Me.SplitContainer4.Size = New System.Drawing.Size(403, 584)
        Me.SplitContainer4.SplitterDistance = 346
        Me.SplitContainer4.TabIndex = 11
        '
        'grdStavke
        '
        Me.grdStavke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance1
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdStavke.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStavke.Location = New System.Drawing.Point(0, 0)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(346, 584)
        Me.grdStavke.TabIndex = 1
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = My.Resources.Resources.Settings
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton1.Appearance = Appearance2
        Me.UltraButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraButton1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.UltraButton1.HotTrackAppearance = Appearance3
        Me.UltraButton1.Location = New System.Drawing.Point(4, 99)
        Me.UltraButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.ShowOutline = False
        Me.UltraButton1.Size = New System.Drawing.Size(39, 28)
        Me.UltraButton1.TabIndex = 10
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddGUEST
        '
        Me.btnAddGUEST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Resources.add
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddGUEST.Appearance = Appearance4
        Me.btnAddGUEST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddGUEST.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnAddGUEST.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddGUEST.HotTrackAppearance = Appearance5
        Me.btnAddGUEST.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddGUEST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddGUEST.Location = New System.Drawing.Point(4, 6)
        Me.btnAddGUEST.Name = "btnAddGUEST"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddGUEST.PressedAppearance = Appearance6
        Me.btnAddGUEST.Size = New System.Drawing.Size(39, 28)
        Me.btnAddGUEST.TabIndex = 7
        Me.btnAddGUEST.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddGUEST.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDeleteGUEST
        '
        Me.btnDeleteGUEST.AcceptsFocus = False
        Me.btnDeleteGUEST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeleteGUEST.Appearance = Appearance7
        Me.btnDeleteGUEST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeleteGUEST.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDeleteGUEST.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteGUEST.HotTrackAppearance = Appearance8
        Me.btnDeleteGUEST.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDeleteGUEST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteGUEST.Location = New System.Drawing.Point(4, 68)
        Me.btnDeleteGUEST.Name = "btnDeleteGUEST"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteGUEST.PressedAppearance = Appearance9
        Me.btnDeleteGUEST.Size = New System.Drawing.Size(39, 28)
        Me.btnDeleteGUEST.TabIndex = 9
        Me.btnDeleteGUEST.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDeleteGUEST.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetailGUEST
        '
        Me.btnDetailGUEST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetailGUEST.Appearance = Appearance10
        Me.btnDetailGUEST.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetailGUEST.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDetailGUEST.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetailGUEST.HotTrackAppearance = Appearance11
        Me.btnDetailGUEST.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetailGUEST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetailGUEST.Location = New System.Drawing.Point(4, 37)
        Me.btnDetailGUEST.Name = "btnDetailGUEST"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetailGUEST.PressedAppearance = Appearance12
        Me.btnDetailGUEST.Size = New System.Drawing.Size(39, 28)
        Me.btnDetailGUEST.TabIndex = 8
        Me.btnDetailGUEST.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetailGUEST.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.txtNapomena_INTERNA)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(315, 217)
        '
        'txtNapomena_INTERNA
        '
        Me.txtNapomena_INTERNA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNapomena_INTERNA.Location = New System.Drawing.Point(0, 0)
        Me.txtNapomena_INTERNA.MaxLength = 2000
        Me.txtNapomena_INTERNA.Multiline = True
        Me.txtNapomena_INTERNA.Name = "txtNapomena_INTERNA"
        Me.txtNapomena_INTERNA.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNapomena_INTERNA.Size = New System.Drawing.Size(315, 217)
        Me.txtNapomena_INTERNA.TabIndex = 6
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.txtNapomena)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(315, 207)
        '
        'txtNapomena
        '
        Me.txtNapomena.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNapomena.Location = New System.Drawing.Point(0, 0)
        Me.txtNapomena.MaxLength = 2000
        Me.txtNapomena.Multiline = True
        Me.txtNapomena.Name = "txtNapomena"
        Me.txtNapomena.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNapomena.Size = New System.Drawing.Size(315, 207)
        Me.txtNapomena.TabIndex = 0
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
        'pan3
        '
        Me.pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.SplitContainer2)
        Me.pan3.Controls.Add(Me.btnArticleList)
        Me.pan3.Controls.Add(Me.btnGridSettings)
        Me.pan3.Controls.Add(Me.lblTitle4)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(150, 46)
        Me.pan3.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(4, 31)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnAdd)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnDelete)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnDetail)
        Me.SplitContainer2.Size = New System.Drawing.Size(142, 10)
        Me.SplitContainer2.SplitterDistance = 84
        Me.SplitContainer2.TabIndex = 2
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = My.Resources.Resources.add
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAdd.Appearance = Appearance13
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.HotTrackAppearance = Appearance14
        Me.btnAdd.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(4, 6)
        Me.btnAdd.Name = "btnAdd"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.PressedAppearance = Appearance15
        Me.btnAdd.Size = New System.Drawing.Size(45, 28)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDelete
        '
        Me.btnDelete.AcceptsFocus = False
        Me.btnDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDelete.Appearance = Appearance16
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance17
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(4, 67)
        Me.btnDelete.Name = "btnDelete"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance18
        Me.btnDelete.Size = New System.Drawing.Size(45, 28)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Me.btnDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetail.Appearance = Appearance19
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance20
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetail.Location = New System.Drawing.Point(4, 37)
        Me.btnDetail.Name = "btnDetail"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance21
        Me.btnDetail.Size = New System.Drawing.Size(45, 28)
        Me.btnDetail.TabIndex = 1
        Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArticleList
        '
        Me.btnArticleList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = My.Resources.Resources.LIST
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnArticleList.Appearance = Appearance22
        Me.btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnArticleList.HotTrackAppearance = Appearance23
        Me.btnArticleList.Location = New System.Drawing.Point(91, 4)
        Me.btnArticleList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnArticleList.Name = "btnArticleList"
        Me.btnArticleList.ShowOutline = False
        Me.btnArticleList.Size = New System.Drawing.Size(26, 24)
        Me.btnArticleList.TabIndex = 0
        Me.btnArticleList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArticleList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGridSettings
        '
        Me.btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.Image = My.Resources.Resources.Settings
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance24
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance25
        Me.btnGridSettings.Location = New System.Drawing.Point(120, 4)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(26, 24)
        Me.btnGridSettings.TabIndex = 1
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
        Me.lblTitle4.Size = New System.Drawing.Size(82, 20)
        Me.lblTitle4.TabIndex = 0
        Me.lblTitle4.Text = "IZVRŠENI RADOVI "
        Me.lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bwFileSave
        '
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnExcel)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Location = New System.Drawing.Point(5, 686)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(856, 45)
        Me.pan2.TabIndex = 0
        '
        'btnExcel
        '
        Appearance26.Image = My.Resources.Resources.EXCEL_ICON
        Appearance26.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnExcel.Appearance = Appearance26
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnExcel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExcel.Location = New System.Drawing.Point(3, 5)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(152, 34)
        Me.btnExcel.TabIndex = 34
        Me.btnExcel.Text = "Izvoz stavki u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnExcel.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor2 = System.Drawing.Color.DarkGray
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance27
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance28
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(757, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance29
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor2 = System.Drawing.Color.DarkGray
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance30
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance31
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(757, 8)
        Me.btnClose.Name = "btnClose"
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance32
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor2 = System.Drawing.Color.DarkGray
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.Image = My.Resources.Resources.save
        Appearance33.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance33
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance34
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(657, 7)
        Me.btnSave.Name = "btnSave"
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance35
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.BackColor2 = System.Drawing.Color.DarkGray
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.Image = My.Resources.Resources.edit
        Appearance36.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance36
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance37
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(657, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance38
        Me.btnEdit.Size = New System.Drawing.Size(94, 28)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmijeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pan3)
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(746, 623)
        Me.SplitContainer1.SplitterDistance = 268
        Me.SplitContainer1.TabIndex = 0
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnListSO)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblSO)
        Me.pan1.Controls.Add(Me.lblBirthday)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.lblRezervacija)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.UltraTabControl1)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.lblOrganizationUnit)
        Me.pan1.Controls.Add(Me.btnListOrganizationUnits)
        Me.pan1.Controls.Add(Me.btnInfo)
        Me.pan1.Controls.Add(Me.UltraTabControl2)
        Me.pan1.Controls.Add(Me.lblNalogStatus)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.btnListNalogStatus)
        Me.pan1.Controls.Add(Me.statSER_NALOG_STATUS)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.statSER_DATE_PRIJEM)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.statBASE_Contact)
        Me.pan1.Controls.Add(Me.btnListNalogType)
        Me.pan1.Controls.Add(Me.statSER_NALOG_VRSTA)
        Me.pan1.Controls.Add(Me.btnListUsers)
        Me.pan1.Controls.Add(Me.statSER_DODJELJEN)
        Me.pan1.Controls.Add(Me.lblUserAssigned)
        Me.pan1.Controls.Add(Me.lblNalogType)
        Me.pan1.Controls.Add(Me.dtDatePrijem)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(746, 623)
        Me.pan1.TabIndex = 0
        '
        'lblBirthday
        '
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblBirthday.Appearance = Appearance39
        Me.lblBirthday.Location = New System.Drawing.Point(107, 101)
        Me.lblBirthday.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBirthday.Name = "lblBirthday"
        Me.lblBirthday.Size = New System.Drawing.Size(217, 30)
        Me.lblBirthday.TabIndex = 481
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 105)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(102, 29)
        Me.Label2.TabIndex = 480
        Me.Label2.Text = "Datum rođenja:"
        '
        'lblRezervacija
        '
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance40.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblRezervacija.Appearance = Appearance40
        Me.lblRezervacija.Location = New System.Drawing.Point(107, 301)
        Me.lblRezervacija.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblRezervacija.Name = "lblRezervacija"
        Me.lblRezervacija.Size = New System.Drawing.Size(217, 30)
        Me.lblRezervacija.TabIndex = 479
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 305)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(102, 29)
        Me.Label1.TabIndex = 478
        Me.Label1.Text = "Rezervacija:"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.Color.SteelBlue
        Appearance41.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl1.Appearance = Appearance41
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UltraTabControl1.Location = New System.Drawing.Point(335, 8)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance42.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl1.SelectedTabAppearance = Appearance42
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(407, 610)
        Me.UltraTabControl1.TabIndex = 8
        UltraTab1.Key = "PLAN"
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "NALAZ         ."
        UltraTab2.Key = "FACTURE"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "USLUGE I ROBA ZA FAKTURIRANJE"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(403, 584)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(842, 204)
        '
        'UltraTabSharedControlsPage4
        '
        Me.UltraTabSharedControlsPage4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage4.Name = "UltraTabSharedControlsPage4"
        Me.UltraTabSharedControlsPage4.Size = New System.Drawing.Size(842, 204)
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 169)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(102, 29)
        Me.Label18.TabIndex = 477
        Me.Label18.Text = "Organizacijska jedinica:"
        '
        'lblOrganizationUnit
        '
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance43.TextVAlignAsString = "Middle"
        Me.lblOrganizationUnit.Appearance = Appearance43
        Me.lblOrganizationUnit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOrganizationUnit.Location = New System.Drawing.Point(108, 169)
        Me.lblOrganizationUnit.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblOrganizationUnit.Name = "lblOrganizationUnit"
        Me.lblOrganizationUnit.Size = New System.Drawing.Size(176, 30)
        Me.lblOrganizationUnit.TabIndex = 476
        '
        'btnListOrganizationUnits
        '
        Appearance44.Image = My.Resources.Resources.find2
        Appearance44.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance44.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListOrganizationUnits.Appearance = Appearance44
        Me.btnListOrganizationUnits.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListOrganizationUnits.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListOrganizationUnits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListOrganizationUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListOrganizationUnits.HotTrackAppearance = Appearance45
        Me.btnListOrganizationUnits.Location = New System.Drawing.Point(291, 170)
        Me.btnListOrganizationUnits.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListOrganizationUnits.Name = "btnListOrganizationUnits"
        Me.btnListOrganizationUnits.ShowOutline = False
        Me.btnListOrganizationUnits.Size = New System.Drawing.Size(35, 30)
        Me.btnListOrganizationUnits.TabIndex = 4
        Me.btnListOrganizationUnits.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListOrganizationUnits.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnInfo
        '
        Appearance46.Image = My.Resources.Resources.INFO_LETTER
        Appearance46.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnInfo.Appearance = Appearance46
        Me.btnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnInfo.HotTrackAppearance = Appearance47
        Me.btnInfo.Location = New System.Drawing.Point(303, 3)
        Me.btnInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.ShowOutline = False
        Me.btnInfo.Size = New System.Drawing.Size(26, 24)
        Me.btnInfo.TabIndex = 418
        Me.btnInfo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnInfo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor = System.Drawing.Color.SteelBlue
        Appearance48.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.Appearance = Appearance48
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UltraTabControl2.Location = New System.Drawing.Point(7, 377)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance49.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.SelectedTabAppearance = Appearance49
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl2.Size = New System.Drawing.Size(319, 243)
        Me.UltraTabControl2.TabIndex = 7
        UltraTab3.Key = "INTERNA"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "NAPOMENA-INTERNA"
        UltraTab4.Key = "BASE"
        UltraTab4.TabPage = Me.UltraTabPageControl7
        UltraTab4.Text = "NAPOMENA"
        UltraTab4.Visible = False
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab4})
        Me.UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(251, 140)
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
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(315, 217)
        '
        'lblNalogStatus
        '
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance50.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNalogStatus.Appearance = Appearance50
        Me.lblNalogStatus.Location = New System.Drawing.Point(107, 256)
        Me.lblNalogStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalogStatus.Name = "lblNalogStatus"
        Me.lblNalogStatus.Size = New System.Drawing.Size(176, 30)
        Me.lblNalogStatus.TabIndex = 361
        '
        'lblContact
        '
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance51.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance51
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Location = New System.Drawing.Point(108, 67)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(176, 30)
        Me.lblContact.TabIndex = 359
        '
        'btnListNalogStatus
        '
        Appearance52.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        Appearance52.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance52.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalogStatus.Appearance = Appearance52
        Me.btnListNalogStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalogStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNalogStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalogStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalogStatus.HotTrackAppearance = Appearance53
        Me.btnListNalogStatus.Location = New System.Drawing.Point(290, 257)
        Me.btnListNalogStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNalogStatus.Name = "btnListNalogStatus"
        Me.btnListNalogStatus.ShowOutline = False
        Me.btnListNalogStatus.Size = New System.Drawing.Size(35, 30)
        Me.btnListNalogStatus.TabIndex = 6
        Me.btnListNalogStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalogStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statSER_NALOG_STATUS
        '
        Me.statSER_NALOG_STATUS.AutoEllipsis = True
        Me.statSER_NALOG_STATUS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statSER_NALOG_STATUS.Location = New System.Drawing.Point(5, 258)
        Me.statSER_NALOG_STATUS.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statSER_NALOG_STATUS.Name = "statSER_NALOG_STATUS"
        Me.statSER_NALOG_STATUS.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statSER_NALOG_STATUS.Size = New System.Drawing.Size(102, 29)
        Me.statSER_NALOG_STATUS.TabIndex = 346
        Me.statSER_NALOG_STATUS.Text = "Status naloga:"
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(321, 20)
        Me.lblTitle1.TabIndex = 342
        Me.lblTitle1.Text = "OSNOVNI PODACI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statSER_DATE_PRIJEM
        '
        Me.statSER_DATE_PRIJEM.AutoEllipsis = True
        Me.statSER_DATE_PRIJEM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statSER_DATE_PRIJEM.Location = New System.Drawing.Point(5, 29)
        Me.statSER_DATE_PRIJEM.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statSER_DATE_PRIJEM.Name = "statSER_DATE_PRIJEM"
        Me.statSER_DATE_PRIJEM.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statSER_DATE_PRIJEM.Size = New System.Drawing.Size(102, 29)
        Me.statSER_DATE_PRIJEM.TabIndex = 6
        Me.statSER_DATE_PRIJEM.Text = "Datum prijema:"
        '
        'btnListContacts
        '
        Appearance54.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        Appearance54.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance54.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance54
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance55
        Me.btnListContacts.Location = New System.Drawing.Point(291, 68)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(35, 30)
        Me.btnListContacts.TabIndex = 2
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statBASE_Contact
        '
        Me.statBASE_Contact.AutoEllipsis = True
        Me.statBASE_Contact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statBASE_Contact.Location = New System.Drawing.Point(6, 68)
        Me.statBASE_Contact.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statBASE_Contact.Name = "statBASE_Contact"
        Me.statBASE_Contact.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statBASE_Contact.Size = New System.Drawing.Size(102, 29)
        Me.statBASE_Contact.TabIndex = 14
        Me.statBASE_Contact.Text = "Kontakt:"
        '
        'btnListNalogType
        '
        Appearance56.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        Appearance56.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance56.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalogType.Appearance = Appearance56
        Me.btnListNalogType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalogType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNalogType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalogType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance57.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalogType.HotTrackAppearance = Appearance57
        Me.btnListNalogType.Location = New System.Drawing.Point(290, 223)
        Me.btnListNalogType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNalogType.Name = "btnListNalogType"
        Me.btnListNalogType.ShowOutline = False
        Me.btnListNalogType.Size = New System.Drawing.Size(35, 30)
        Me.btnListNalogType.TabIndex = 5
        Me.btnListNalogType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalogType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statSER_NALOG_VRSTA
        '
        Me.statSER_NALOG_VRSTA.AutoEllipsis = True
        Me.statSER_NALOG_VRSTA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statSER_NALOG_VRSTA.Location = New System.Drawing.Point(5, 225)
        Me.statSER_NALOG_VRSTA.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statSER_NALOG_VRSTA.Name = "statSER_NALOG_VRSTA"
        Me.statSER_NALOG_VRSTA.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statSER_NALOG_VRSTA.Size = New System.Drawing.Size(102, 29)
        Me.statSER_NALOG_VRSTA.TabIndex = 324
        Me.statSER_NALOG_VRSTA.Text = "Vrsta naloga:"
        '
        'btnListUsers
        '
        Appearance58.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        Appearance58.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance58.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance58
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance59.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance59
        Me.btnListUsers.Location = New System.Drawing.Point(291, 136)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(35, 30)
        Me.btnListUsers.TabIndex = 3
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statSER_DODJELJEN
        '
        Me.statSER_DODJELJEN.AutoEllipsis = True
        Me.statSER_DODJELJEN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statSER_DODJELJEN.Location = New System.Drawing.Point(6, 137)
        Me.statSER_DODJELJEN.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statSER_DODJELJEN.Name = "statSER_DODJELJEN"
        Me.statSER_DODJELJEN.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statSER_DODJELJEN.Size = New System.Drawing.Size(102, 29)
        Me.statSER_DODJELJEN.TabIndex = 321
        Me.statSER_DODJELJEN.Text = "Odradio:"
        '
        'lblUserAssigned
        '
        Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance60.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblUserAssigned.Appearance = Appearance60
        Me.lblUserAssigned.Location = New System.Drawing.Point(108, 135)
        Me.lblUserAssigned.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserAssigned.Name = "lblUserAssigned"
        Me.lblUserAssigned.Size = New System.Drawing.Size(176, 30)
        Me.lblUserAssigned.TabIndex = 362
        '
        'lblNalogType
        '
        Appearance61.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance61.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNalogType.Appearance = Appearance61
        Me.lblNalogType.Location = New System.Drawing.Point(107, 222)
        Me.lblNalogType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalogType.Name = "lblNalogType"
        Me.lblNalogType.Size = New System.Drawing.Size(176, 30)
        Me.lblNalogType.TabIndex = 360
        '
        'dtDatePrijem
        '
        Appearance62.BackColor = System.Drawing.Color.LemonChiffon
        Appearance62.FontData.BoldAsString = "False"
        Appearance62.ForeColor = System.Drawing.Color.Black
        Me.dtDatePrijem.Appearance = Appearance62
        Me.dtDatePrijem.AutoSize = False
        Me.dtDatePrijem.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtDatePrijem.DateButtons.Add(DateButton1)
        Me.dtDatePrijem.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDatePrijem.Location = New System.Drawing.Point(107, 31)
        Me.dtDatePrijem.Name = "dtDatePrijem"
        Me.dtDatePrijem.NonAutoSizeHeight = 21
        Me.dtDatePrijem.Size = New System.Drawing.Size(218, 30)
        Me.dtDatePrijem.TabIndex = 1
        Me.dtDatePrijem.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'btnListRadnje
        '
        Appearance63.Image = My.Resources.Resources.LIST
        Appearance63.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance63.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListRadnje.Appearance = Appearance63
        Me.btnListRadnje.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListRadnje.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListRadnje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListRadnje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListRadnje.HotTrackAppearance = Appearance64
        Me.btnListRadnje.Location = New System.Drawing.Point(408, 67)
        Me.btnListRadnje.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListRadnje.Name = "btnListRadnje"
        Me.btnListRadnje.ShowOutline = False
        Me.btnListRadnje.Size = New System.Drawing.Size(26, 24)
        Me.btnListRadnje.TabIndex = 474
        Me.btnListRadnje.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListRadnje.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan4
        '
        Me.pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan4.Controls.Add(Me.btnSendMail)
        Me.pan4.Controls.Add(Me.btnRacuni)
        Me.pan4.Controls.Add(Me.btnAkcije)
        Me.pan4.Controls.Add(Me.btnPrint)
        Me.pan4.Controls.Add(Me.btnListNalazi)
        Me.pan4.Controls.Add(Me.btnCoppy)
        Me.pan4.Controls.Add(Me.btnDokumenti)
        Me.pan4.Controls.Add(Me.btnPrintNalaz)
        Me.pan4.Location = New System.Drawing.Point(750, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(106, 623)
        Me.pan4.TabIndex = 323
        '
        'btnSendMail
        '
        Me.btnSendMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance65.Image = CType(resources.GetObject("Appearance75.Image"), Object)
        Appearance65.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSendMail.Appearance = Appearance65
        Me.btnSendMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnSendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMail.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendMail.Location = New System.Drawing.Point(3, 205)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(100, 34)
        Me.btnSendMail.TabIndex = 32
        Me.btnSendMail.Text = "&eMail"
        Me.btnSendMail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSendMail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRacuni
        '
        Me.btnRacuni.AcceptsFocus = False
        Me.btnRacuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance66.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnRacuni.Appearance = Appearance66
        Me.btnRacuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRacuni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnRacuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRacuni.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnRacuni.Location = New System.Drawing.Point(3, 365)
        Me.btnRacuni.Name = "btnRacuni"
        Me.btnRacuni.Size = New System.Drawing.Size(100, 34)
        Me.btnRacuni.TabIndex = 31
        Me.btnRacuni.Text = "Računi vezani za nalog"
        Me.btnRacuni.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRacuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAkcije
        '
        Me.btnAkcije.AcceptsFocus = False
        Me.btnAkcije.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance67.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnAkcije.Appearance = Appearance67
        Me.btnAkcije.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAkcije.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnAkcije.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAkcije.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnAkcije.Location = New System.Drawing.Point(3, 325)
        Me.btnAkcije.Name = "btnAkcije"
        Me.btnAkcije.Size = New System.Drawing.Size(100, 34)
        Me.btnAkcije.TabIndex = 29
        Me.btnAkcije.Text = "Akcije"
        Me.btnAkcije.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAkcije.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance68.Image = CType(resources.GetObject("Appearance69.Image"), Object)
        Appearance68.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrint.Appearance = Appearance68
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint.Location = New System.Drawing.Point(3, 7)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 34)
        Me.btnPrint.TabIndex = 18
        Me.btnPrint.Text = "&Ispis A4"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListNalazi
        '
        Me.btnListNalazi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance69.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnListNalazi.Appearance = Appearance69
        Me.btnListNalazi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListNalazi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNalazi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalazi.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnListNalazi.Location = New System.Drawing.Point(3, 165)
        Me.btnListNalazi.Name = "btnListNalazi"
        Me.btnListNalazi.Size = New System.Drawing.Size(100, 34)
        Me.btnListNalazi.TabIndex = 17
        Me.btnListNalazi.Text = "Nalazi"
        Me.btnListNalazi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalazi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCoppy
        '
        Me.btnCoppy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance70.Image = My.Resources.Resources.DUPLICATE1
        Appearance70.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCoppy.Appearance = Appearance70
        Me.btnCoppy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCoppy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnCoppy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCoppy.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCoppy.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCoppy.Location = New System.Drawing.Point(3, 86)
        Me.btnCoppy.Name = "btnCoppy"
        Me.btnCoppy.Size = New System.Drawing.Size(100, 34)
        Me.btnCoppy.TabIndex = 16
        Me.btnCoppy.Text = "&Dupliciraj"
        Me.btnCoppy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCoppy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDokumenti
        '
        Me.btnDokumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance71.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnDokumenti.Appearance = Appearance71
        Me.btnDokumenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDokumenti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDokumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDokumenti.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDokumenti.Location = New System.Drawing.Point(3, 125)
        Me.btnDokumenti.Name = "btnDokumenti"
        Me.btnDokumenti.Size = New System.Drawing.Size(100, 34)
        Me.btnDokumenti.TabIndex = 15
        Me.btnDokumenti.Text = "Dokumenti"
        Me.btnDokumenti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDokumenti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintNalaz
        '
        Me.btnPrintNalaz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance72.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance72.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrintNalaz.Appearance = Appearance72
        Me.btnPrintNalaz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintNalaz.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnPrintNalaz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintNalaz.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintNalaz.Location = New System.Drawing.Point(3, 47)
        Me.btnPrintNalaz.Name = "btnPrintNalaz"
        Me.btnPrintNalaz.Size = New System.Drawing.Size(100, 34)
        Me.btnPrintNalaz.TabIndex = 12
        Me.btnPrintNalaz.Text = "Pregled "
        Me.btnPrintNalaz.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintNalaz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.panMain.Size = New System.Drawing.Size(856, 623)
        Me.panMain.TabIndex = 0
        '
        'bwFileCount
        '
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
        Me.lblTitle.Size = New System.Drawing.Size(858, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Pregled:"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListSO
        '
        Appearance73.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance73.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance73.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSO.Appearance = Appearance73
        Me.btnListSO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListSO.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListSO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListSO.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance74.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListSO.HotTrackAppearance = Appearance74
        Me.btnListSO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListSO.Location = New System.Drawing.Point(287, 337)
        Me.btnListSO.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListSO.Name = "btnListSO"
        Me.btnListSO.ShowOutline = False
        Me.btnListSO.Size = New System.Drawing.Size(35, 30)
        Me.btnListSO.TabIndex = 484
        Me.btnListSO.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 340)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 21)
        Me.Label6.TabIndex = 483
        Me.Label6.Text = "Prodajni nalog:"
        '
        'lblSO
        '
        Appearance75.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance75.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSO.Appearance = Appearance75
        Me.lblSO.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSO.Location = New System.Drawing.Point(108, 338)
        Me.lblSO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSO.Name = "lblSO"
        Me.lblSO.Size = New System.Drawing.Size(176, 30)
        Me.lblSO.TabIndex = 482
        '
        'frm_SER_ServisniNalog_OPTOMETRIJA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(867, 736)
        Me.Controls.Add(Me.btnListRadnje)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_SER_ServisniNalog_OPTOMETRIJA"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.txtOpis_KON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpis_TH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpis_DG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.txtNapomena_INTERNA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.txtNapomena, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppy.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.dtDatePrijem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan4.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
