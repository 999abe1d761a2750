Partial Class frm_PN_PutniNalog
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim UltraScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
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
        Dim UltraScrollBarLook2 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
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
        Dim UltraScrollBarLook3 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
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
        Dim UltraScrollBarLook4 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PN_PutniNalog))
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
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnDeleteAkontacija = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetailAkontacija = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddAkontacija = New Infragistics.Win.Misc.UltraButton()
        Me.grdIAkontacija = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.btnDeleteDnev = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetaiDnev = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddDnev = New Infragistics.Win.Misc.UltraButton()
        Me.grdDnevnice = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan5 = New System.Windows.Forms.Panel()
        Me.btnDeletePut = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetaiPut = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddPut = New Infragistics.Win.Misc.UltraButton()
        Me.grdTrosakPrijevoz = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan6 = New System.Windows.Forms.Panel()
        Me.btnDeleteRest = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetaiRest = New Infragistics.Win.Misc.UltraButton()
        Me.btnAddRest = New Infragistics.Win.Misc.UltraButton()
        Me.grdRest = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan7 = New System.Windows.Forms.Panel()
        Me.txtIzvjestaj = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnIzvjestaj = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnListVozila = New Infragistics.Win.Misc.UltraButton()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnListCompanies = New Infragistics.Win.Misc.UltraButton()
        Me.ttTip = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.dtDatePN = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.numDNEVNICA = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.numTrajanje = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.txtZadatak = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtTroskoviTerete = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtOdrediste = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCompanyName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVozilo = New Infragistics.Win.Misc.UltraLabel()
        Me.lblBrojPN = New Infragistics.Win.Misc.UltraLabel()
        Me.panTroskovi = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.dtIsplata = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblTrosakUkupno = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblTrosTOTAL = New System.Windows.Forms.Label()
        Me.lblTrosOstalo = New System.Windows.Forms.Label()
        Me.lblTrosPrijevoz = New System.Windows.Forms.Label()
        Me.lblTrosDnevnice = New System.Windows.Forms.Label()
        Me.lblTrosAkontacija = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPN = New Infragistics.Win.Misc.UltraButton()
        Me.btnPutniRacun = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tb = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.UltraCalendarCombo1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.pan4.SuspendLayout()
        CType(Me.grdIAkontacija, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.grdDnevnice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.pan5.SuspendLayout()
        CType(Me.grdTrosakPrijevoz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.pan6.SuspendLayout()
        CType(Me.grdRest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.pan7.SuspendLayout()
        CType(Me.txtIzvjestaj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppy.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.dtDatePN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDNEVNICA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTrajanje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZadatak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTroskoviTerete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOdrediste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTroskovi.SuspendLayout()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtIsplata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        CType(Me.tb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.UltraCalendarCombo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.pan4)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(756, 184)
        '
        'pan4
        '
        Me.pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan4.Controls.Add(Me.btnDeleteAkontacija)
        Me.pan4.Controls.Add(Me.btnDetailAkontacija)
        Me.pan4.Controls.Add(Me.btnAddAkontacija)
        Me.pan4.Controls.Add(Me.grdIAkontacija)
        Me.pan4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan4.Location = New System.Drawing.Point(0, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(756, 184)
        Me.pan4.TabIndex = 2
        '
        'btnDeleteAkontacija
        '
        Me.btnDeleteAkontacija.AcceptsFocus = False
        Me.btnDeleteAkontacija.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = My.Resources.Resources.Izbaci
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeleteAkontacija.Appearance = Appearance1
        Me.btnDeleteAkontacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeleteAkontacija.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDeleteAkontacija.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteAkontacija.HotTrackAppearance = Appearance2
        Me.btnDeleteAkontacija.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDeleteAkontacija.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteAkontacija.Location = New System.Drawing.Point(711, 64)
        Me.btnDeleteAkontacija.Name = "btnDeleteAkontacija"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteAkontacija.PressedAppearance = Appearance3
        Me.btnDeleteAkontacija.Size = New System.Drawing.Size(40, 28)
        Me.btnDeleteAkontacija.TabIndex = 7
        Me.btnDeleteAkontacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDeleteAkontacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetailAkontacija
        '
        Me.btnDetailAkontacija.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.Image = My.Resources.Resources.detalji
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetailAkontacija.Appearance = Appearance4
        Me.btnDetailAkontacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetailAkontacija.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDetailAkontacija.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetailAkontacija.HotTrackAppearance = Appearance5
        Me.btnDetailAkontacija.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetailAkontacija.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetailAkontacija.Location = New System.Drawing.Point(711, 34)
        Me.btnDetailAkontacija.Name = "btnDetailAkontacija"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetailAkontacija.PressedAppearance = Appearance6
        Me.btnDetailAkontacija.Size = New System.Drawing.Size(40, 28)
        Me.btnDetailAkontacija.TabIndex = 6
        Me.btnDetailAkontacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetailAkontacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddAkontacija
        '
        Me.btnAddAkontacija.AcceptsFocus = False
        Me.btnAddAkontacija.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.Image = My.Resources.Resources.add
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddAkontacija.Appearance = Appearance7
        Me.btnAddAkontacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddAkontacija.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnAddAkontacija.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddAkontacija.HotTrackAppearance = Appearance8
        Me.btnAddAkontacija.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddAkontacija.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddAkontacija.Location = New System.Drawing.Point(711, 4)
        Me.btnAddAkontacija.Name = "btnAddAkontacija"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddAkontacija.PressedAppearance = Appearance9
        Me.btnAddAkontacija.Size = New System.Drawing.Size(40, 28)
        Me.btnAddAkontacija.TabIndex = 5
        Me.btnAddAkontacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddAkontacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdIAkontacija
        '
        Me.grdIAkontacija.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdIAkontacija.Cursor = System.Windows.Forms.Cursors.Default
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grdIAkontacija.DisplayLayout.Appearance = Appearance10
        Me.grdIAkontacija.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdIAkontacija.DisplayLayout.InterBandSpacing = 18
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.FontData.SizeInPoints = 9.0!
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.grdIAkontacija.DisplayLayout.Override.CellAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.FontData.SizeInPoints = 10.0!
        Appearance12.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.grdIAkontacija.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.grdIAkontacija.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance13.BorderColor = System.Drawing.Color.White
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.grdIAkontacija.DisplayLayout.Override.RowSelectorAppearance = Appearance13
        Me.grdIAkontacija.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdIAkontacija.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdIAkontacija.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.grdIAkontacija.DisplayLayout.Override.SelectedRowAppearance = Appearance14
        Me.grdIAkontacija.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdIAkontacija.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.grdIAkontacija.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdIAkontacija.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        UltraScrollBarLook1.Appearance = Appearance15
        Me.grdIAkontacija.DisplayLayout.ScrollBarLook = UltraScrollBarLook1
        Me.grdIAkontacija.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdIAkontacija.Location = New System.Drawing.Point(0, 0)
        Me.grdIAkontacija.Name = "grdIAkontacija"
        Me.grdIAkontacija.Size = New System.Drawing.Size(707, 184)
        Me.grdIAkontacija.TabIndex = 4
        Me.grdIAkontacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.pan3)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(756, 184)
        '
        'pan3
        '
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.btnDeleteDnev)
        Me.pan3.Controls.Add(Me.btnDetaiDnev)
        Me.pan3.Controls.Add(Me.btnAddDnev)
        Me.pan3.Controls.Add(Me.grdDnevnice)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(756, 184)
        Me.pan3.TabIndex = 4
        '
        'btnDeleteDnev
        '
        Me.btnDeleteDnev.AcceptsFocus = False
        Me.btnDeleteDnev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.Image = My.Resources.Resources.Izbaci
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeleteDnev.Appearance = Appearance16
        Me.btnDeleteDnev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeleteDnev.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDeleteDnev.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteDnev.HotTrackAppearance = Appearance17
        Me.btnDeleteDnev.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDeleteDnev.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteDnev.Location = New System.Drawing.Point(711, 64)
        Me.btnDeleteDnev.Name = "btnDeleteDnev"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteDnev.PressedAppearance = Appearance18
        Me.btnDeleteDnev.Size = New System.Drawing.Size(40, 28)
        Me.btnDeleteDnev.TabIndex = 7
        Me.btnDeleteDnev.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDeleteDnev.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetaiDnev
        '
        Me.btnDetaiDnev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.Image = My.Resources.Resources.detalji
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetaiDnev.Appearance = Appearance19
        Me.btnDetaiDnev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetaiDnev.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDetaiDnev.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiDnev.HotTrackAppearance = Appearance20
        Me.btnDetaiDnev.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetaiDnev.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetaiDnev.Location = New System.Drawing.Point(711, 34)
        Me.btnDetaiDnev.Name = "btnDetaiDnev"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiDnev.PressedAppearance = Appearance21
        Me.btnDetaiDnev.Size = New System.Drawing.Size(40, 28)
        Me.btnDetaiDnev.TabIndex = 6
        Me.btnDetaiDnev.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetaiDnev.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddDnev
        '
        Me.btnAddDnev.AcceptsFocus = False
        Me.btnAddDnev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.Image = My.Resources.Resources.add
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddDnev.Appearance = Appearance22
        Me.btnAddDnev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddDnev.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnAddDnev.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddDnev.HotTrackAppearance = Appearance23
        Me.btnAddDnev.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddDnev.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddDnev.Location = New System.Drawing.Point(711, 4)
        Me.btnAddDnev.Name = "btnAddDnev"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddDnev.PressedAppearance = Appearance24
        Me.btnAddDnev.Size = New System.Drawing.Size(40, 28)
        Me.btnAddDnev.TabIndex = 5
        Me.btnAddDnev.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddDnev.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdDnevnice
        '
        Me.grdDnevnice.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDnevnice.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grdDnevnice.DisplayLayout.Appearance = Appearance25
        Me.grdDnevnice.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdDnevnice.DisplayLayout.InterBandSpacing = 18
        Appearance26.FontData.BoldAsString = "True"
        Appearance26.FontData.SizeInPoints = 9.0!
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.grdDnevnice.DisplayLayout.Override.CellAppearance = Appearance26
        Me.grdDnevnice.DisplayLayout.Override.FixedRowSortOrder = Infragistics.Win.UltraWinGrid.FixedRowSortOrder.Sorted
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.FontData.SizeInPoints = 10.0!
        Appearance27.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.grdDnevnice.DisplayLayout.Override.HeaderAppearance = Appearance27
        Me.grdDnevnice.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance28.BorderColor = System.Drawing.Color.White
        Appearance28.ForeColor = System.Drawing.Color.White
        Me.grdDnevnice.DisplayLayout.Override.RowSelectorAppearance = Appearance28
        Me.grdDnevnice.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdDnevnice.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdDnevnice.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.grdDnevnice.DisplayLayout.Override.SelectedRowAppearance = Appearance29
        Me.grdDnevnice.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdDnevnice.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.grdDnevnice.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdDnevnice.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        UltraScrollBarLook2.Appearance = Appearance30
        Me.grdDnevnice.DisplayLayout.ScrollBarLook = UltraScrollBarLook2
        Me.grdDnevnice.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdDnevnice.Location = New System.Drawing.Point(0, 0)
        Me.grdDnevnice.Name = "grdDnevnice"
        Me.grdDnevnice.Size = New System.Drawing.Size(707, 184)
        Me.grdDnevnice.TabIndex = 4
        Me.grdDnevnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.pan5)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(756, 184)
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan5.Controls.Add(Me.btnDeletePut)
        Me.pan5.Controls.Add(Me.btnDetaiPut)
        Me.pan5.Controls.Add(Me.btnAddPut)
        Me.pan5.Controls.Add(Me.grdTrosakPrijevoz)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(756, 184)
        Me.pan5.TabIndex = 3
        '
        'btnDeletePut
        '
        Me.btnDeletePut.AcceptsFocus = False
        Me.btnDeletePut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = My.Resources.Resources.Izbaci
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeletePut.Appearance = Appearance31
        Me.btnDeletePut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeletePut.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDeletePut.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeletePut.HotTrackAppearance = Appearance32
        Me.btnDeletePut.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDeletePut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeletePut.Location = New System.Drawing.Point(711, 64)
        Me.btnDeletePut.Name = "btnDeletePut"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeletePut.PressedAppearance = Appearance33
        Me.btnDeletePut.Size = New System.Drawing.Size(40, 28)
        Me.btnDeletePut.TabIndex = 7
        Me.btnDeletePut.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDeletePut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetaiPut
        '
        Me.btnDetaiPut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.Image = My.Resources.Resources.detalji
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetaiPut.Appearance = Appearance34
        Me.btnDetaiPut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetaiPut.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDetaiPut.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiPut.HotTrackAppearance = Appearance35
        Me.btnDetaiPut.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetaiPut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetaiPut.Location = New System.Drawing.Point(711, 34)
        Me.btnDetaiPut.Name = "btnDetaiPut"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiPut.PressedAppearance = Appearance36
        Me.btnDetaiPut.Size = New System.Drawing.Size(40, 28)
        Me.btnDetaiPut.TabIndex = 6
        Me.btnDetaiPut.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetaiPut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddPut
        '
        Me.btnAddPut.AcceptsFocus = False
        Me.btnAddPut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.Image = My.Resources.Resources.add
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddPut.Appearance = Appearance37
        Me.btnAddPut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddPut.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnAddPut.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddPut.HotTrackAppearance = Appearance38
        Me.btnAddPut.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddPut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddPut.Location = New System.Drawing.Point(711, 4)
        Me.btnAddPut.Name = "btnAddPut"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddPut.PressedAppearance = Appearance39
        Me.btnAddPut.Size = New System.Drawing.Size(40, 28)
        Me.btnAddPut.TabIndex = 5
        Me.btnAddPut.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddPut.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdTrosakPrijevoz
        '
        Me.grdTrosakPrijevoz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTrosakPrijevoz.Cursor = System.Windows.Forms.Cursors.Default
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grdTrosakPrijevoz.DisplayLayout.Appearance = Appearance40
        Me.grdTrosakPrijevoz.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdTrosakPrijevoz.DisplayLayout.InterBandSpacing = 18
        Appearance41.FontData.BoldAsString = "True"
        Appearance41.FontData.SizeInPoints = 9.0!
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.grdTrosakPrijevoz.DisplayLayout.Override.CellAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.FontData.SizeInPoints = 10.0!
        Appearance42.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.grdTrosakPrijevoz.DisplayLayout.Override.HeaderAppearance = Appearance42
        Me.grdTrosakPrijevoz.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance43.BorderColor = System.Drawing.Color.White
        Appearance43.ForeColor = System.Drawing.Color.White
        Me.grdTrosakPrijevoz.DisplayLayout.Override.RowSelectorAppearance = Appearance43
        Me.grdTrosakPrijevoz.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdTrosakPrijevoz.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdTrosakPrijevoz.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance44.ForeColor = System.Drawing.Color.White
        Me.grdTrosakPrijevoz.DisplayLayout.Override.SelectedRowAppearance = Appearance44
        Me.grdTrosakPrijevoz.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdTrosakPrijevoz.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.grdTrosakPrijevoz.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdTrosakPrijevoz.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        UltraScrollBarLook3.Appearance = Appearance45
        Me.grdTrosakPrijevoz.DisplayLayout.ScrollBarLook = UltraScrollBarLook3
        Me.grdTrosakPrijevoz.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdTrosakPrijevoz.Location = New System.Drawing.Point(0, 0)
        Me.grdTrosakPrijevoz.Name = "grdTrosakPrijevoz"
        Me.grdTrosakPrijevoz.Size = New System.Drawing.Size(707, 184)
        Me.grdTrosakPrijevoz.TabIndex = 4
        Me.grdTrosakPrijevoz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.pan6)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(756, 184)
        '
        'pan6
        '
        Me.pan6.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan6.Controls.Add(Me.btnDeleteRest)
        Me.pan6.Controls.Add(Me.btnDetaiRest)
        Me.pan6.Controls.Add(Me.btnAddRest)
        Me.pan6.Controls.Add(Me.grdRest)
        Me.pan6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan6.Location = New System.Drawing.Point(0, 0)
        Me.pan6.Name = "pan6"
        Me.pan6.Size = New System.Drawing.Size(756, 184)
        Me.pan6.TabIndex = 4
        '
        'btnDeleteRest
        '
        Me.btnDeleteRest.AcceptsFocus = False
        Me.btnDeleteRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.DarkGray
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.Image = My.Resources.Resources.Izbaci
        Appearance46.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeleteRest.Appearance = Appearance46
        Me.btnDeleteRest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDeleteRest.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDeleteRest.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteRest.HotTrackAppearance = Appearance47
        Me.btnDeleteRest.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDeleteRest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeleteRest.Location = New System.Drawing.Point(711, 64)
        Me.btnDeleteRest.Name = "btnDeleteRest"
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDeleteRest.PressedAppearance = Appearance48
        Me.btnDeleteRest.Size = New System.Drawing.Size(40, 28)
        Me.btnDeleteRest.TabIndex = 7
        Me.btnDeleteRest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDeleteRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetaiRest
        '
        Me.btnDetaiRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.Color.White
        Appearance49.BackColor2 = System.Drawing.Color.DarkGray
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.Image = My.Resources.Resources.detalji
        Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetaiRest.Appearance = Appearance49
        Me.btnDetaiRest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetaiRest.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDetaiRest.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiRest.HotTrackAppearance = Appearance50
        Me.btnDetaiRest.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetaiRest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetaiRest.Location = New System.Drawing.Point(711, 34)
        Me.btnDetaiRest.Name = "btnDetaiRest"
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetaiRest.PressedAppearance = Appearance51
        Me.btnDetaiRest.Size = New System.Drawing.Size(40, 28)
        Me.btnDetaiRest.TabIndex = 6
        Me.btnDetaiRest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetaiRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAddRest
        '
        Me.btnAddRest.AcceptsFocus = False
        Me.btnAddRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.DarkGray
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance52.Image = My.Resources.Resources.add
        Appearance52.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance52.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddRest.Appearance = Appearance52
        Me.btnAddRest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddRest.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnAddRest.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance53.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddRest.HotTrackAppearance = Appearance53
        Me.btnAddRest.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAddRest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAddRest.Location = New System.Drawing.Point(711, 4)
        Me.btnAddRest.Name = "btnAddRest"
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAddRest.PressedAppearance = Appearance54
        Me.btnAddRest.Size = New System.Drawing.Size(40, 28)
        Me.btnAddRest.TabIndex = 5
        Me.btnAddRest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAddRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdRest
        '
        Me.grdRest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRest.Cursor = System.Windows.Forms.Cursors.Default
        Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grdRest.DisplayLayout.Appearance = Appearance55
        Me.grdRest.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdRest.DisplayLayout.InterBandSpacing = 18
        Me.grdRest.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance56.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance56.BorderColor = System.Drawing.Color.White
        Appearance56.ForeColor = System.Drawing.Color.White
        Me.grdRest.DisplayLayout.Override.RowSelectorAppearance = Appearance56
        Me.grdRest.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdRest.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdRest.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance57.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance57.ForeColor = System.Drawing.Color.White
        Me.grdRest.DisplayLayout.Override.SelectedRowAppearance = Appearance57
        Me.grdRest.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdRest.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.grdRest.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdRest.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Appearance58.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        UltraScrollBarLook4.Appearance = Appearance58
        Me.grdRest.DisplayLayout.ScrollBarLook = UltraScrollBarLook4
        Me.grdRest.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdRest.Location = New System.Drawing.Point(0, 0)
        Me.grdRest.Name = "grdRest"
        Me.grdRest.Size = New System.Drawing.Size(707, 184)
        Me.grdRest.TabIndex = 4
        Me.grdRest.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.pan7)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(756, 184)
        '
        'pan7
        '
        Me.pan7.Controls.Add(Me.txtIzvjestaj)
        Me.pan7.Controls.Add(Me.btnIzvjestaj)
        Me.pan7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan7.Location = New System.Drawing.Point(0, 0)
        Me.pan7.Name = "pan7"
        Me.pan7.Size = New System.Drawing.Size(756, 184)
        Me.pan7.TabIndex = 14
        '
        'txtIzvjestaj
        '
        Me.txtIzvjestaj.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIzvjestaj.AutoSize = False
        Me.txtIzvjestaj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIzvjestaj.Location = New System.Drawing.Point(0, 0)
        Me.txtIzvjestaj.MaxLength = 1000
        Me.txtIzvjestaj.Multiline = True
        Me.txtIzvjestaj.Name = "txtIzvjestaj"
        Me.txtIzvjestaj.Size = New System.Drawing.Size(705, 181)
        Me.txtIzvjestaj.TabIndex = 407
        '
        'btnIzvjestaj
        '
        Me.btnIzvjestaj.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance59.BackColor = System.Drawing.Color.White
        Appearance59.BackColor2 = System.Drawing.Color.DarkGray
        Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance59.Image = My.Resources.Resources.detalji
        Appearance59.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance59.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnIzvjestaj.Appearance = Appearance59
        Me.btnIzvjestaj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIzvjestaj.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnIzvjestaj.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance60.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIzvjestaj.HotTrackAppearance = Appearance60
        Me.btnIzvjestaj.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIzvjestaj.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIzvjestaj.Location = New System.Drawing.Point(711, 4)
        Me.btnIzvjestaj.Name = "btnIzvjestaj"
        Appearance61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIzvjestaj.PressedAppearance = Appearance61
        Me.btnIzvjestaj.Size = New System.Drawing.Size(40, 28)
        Me.btnIzvjestaj.TabIndex = 14
        Me.btnIzvjestaj.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIzvjestaj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance62.BackColor2 = System.Drawing.Color.DarkGray
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance62.Image = CType(resources.GetObject("Appearance62.Image"), Object)
        Appearance62.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance62
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance63.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance63
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(661, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance64
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance65.BackColor2 = System.Drawing.Color.DarkGray
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance65.Image = My.Resources.Resources.edit
        Appearance65.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance65
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance66
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(561, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance67
        Me.btnEdit.Size = New System.Drawing.Size(94, 30)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmijeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance68.BackColor2 = System.Drawing.Color.DarkGray
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance68.Image = My.Resources.Resources.save
        Appearance68.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance68
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance69.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance69
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(561, 7)
        Me.btnSave.Name = "btnSave"
        Appearance70.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance70
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Location = New System.Drawing.Point(5, 662)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(760, 45)
        Me.pan2.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance71.BackColor2 = System.Drawing.Color.DarkGray
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance71.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance71
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance72.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance72
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(661, 8)
        Me.btnClose.Name = "btnClose"
        Appearance73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance73
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListVozila
        '
        Me.btnListVozila.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance74.BackColor = System.Drawing.Color.White
        Appearance74.BackColor2 = System.Drawing.Color.DarkGray
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance74.Image = CType(resources.GetObject("Appearance74.Image"), Object)
        Appearance74.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance74.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListVozila.Appearance = Appearance74
        Me.btnListVozila.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListVozila.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnListVozila.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance75.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListVozila.HotTrackAppearance = Appearance75
        Me.btnListVozila.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListVozila.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListVozila.Location = New System.Drawing.Point(303, 135)
        Me.btnListVozila.Name = "btnListVozila"
        Appearance76.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListVozila.PressedAppearance = Appearance76
        Me.btnListVozila.Size = New System.Drawing.Size(27, 25)
        Me.btnListVozila.TabIndex = 4
        Me.ttInfo.SetToolTip(Me.btnListVozila, "Lista firmi")
        Me.btnListVozila.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListVozila.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BackColor2 = System.Drawing.Color.DarkGray
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance77.Image = CType(resources.GetObject("Appearance77.Image"), Object)
        Appearance77.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance77.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance77
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListContacts.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance78
        Me.btnListContacts.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListContacts.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListContacts.Location = New System.Drawing.Point(303, 103)
        Me.btnListContacts.Name = "btnListContacts"
        Appearance79.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListContacts.PressedAppearance = Appearance79
        Me.btnListContacts.Size = New System.Drawing.Size(27, 25)
        Me.btnListContacts.TabIndex = 3
        Me.ttInfo.SetToolTip(Me.btnListContacts, "Lista firmi")
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListCompanies
        '
        Me.btnListCompanies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance80.BackColor = System.Drawing.Color.White
        Appearance80.BackColor2 = System.Drawing.Color.DarkGray
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance80.Image = CType(resources.GetObject("Appearance80.Image"), Object)
        Appearance80.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance80.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListCompanies.Appearance = Appearance80
        Me.btnListCompanies.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListCompanies.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnListCompanies.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance81.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListCompanies.HotTrackAppearance = Appearance81
        Me.btnListCompanies.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListCompanies.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListCompanies.Location = New System.Drawing.Point(303, 70)
        Me.btnListCompanies.Name = "btnListCompanies"
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListCompanies.PressedAppearance = Appearance82
        Me.btnListCompanies.Size = New System.Drawing.Size(27, 25)
        Me.btnListCompanies.TabIndex = 2
        Me.ttInfo.SetToolTip(Me.btnListCompanies, "Lista firmi")
        Me.btnListCompanies.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListCompanies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'ttTip
        '
        Me.ttTip.ContainingControl = Me
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.panMain)
        Me.SplitContainer1.Size = New System.Drawing.Size(760, 384)
        Me.SplitContainer1.SplitterDistance = 635
        Me.SplitContainer1.TabIndex = 0
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.dtDatePN)
        Me.pan1.Controls.Add(Me.numDNEVNICA)
        Me.pan1.Controls.Add(Me.numTrajanje)
        Me.pan1.Controls.Add(Me.txtZadatak)
        Me.pan1.Controls.Add(Me.txtTroskoviTerete)
        Me.pan1.Controls.Add(Me.txtOdrediste)
        Me.pan1.Controls.Add(Me.lblCompanyName)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblVozilo)
        Me.pan1.Controls.Add(Me.lblBrojPN)
        Me.pan1.Controls.Add(Me.panTroskovi)
        Me.pan1.Controls.Add(Me.Label9)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.btnListVozila)
        Me.pan1.Controls.Add(Me.Label14)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.btnListCompanies)
        Me.pan1.Controls.Add(Me.Label10)
        Me.pan1.Controls.Add(Me.Label7)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(635, 384)
        Me.pan1.TabIndex = 0
        '
        'dtDatePN
        '
        Me.dtDatePN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance83.BackColor = System.Drawing.Color.LemonChiffon
        Appearance83.FontData.BoldAsString = "False"
        Appearance83.ForeColor = System.Drawing.Color.Black
        Me.dtDatePN.Appearance = Appearance83
        Me.dtDatePN.AutoSize = False
        Me.dtDatePN.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtDatePN.DateButtons.Add(DateButton1)
        Me.dtDatePN.Format = "dd.MM.yyyy. "
        Me.dtDatePN.Location = New System.Drawing.Point(101, 39)
        Me.dtDatePN.Name = "dtDatePN"
        Me.dtDatePN.NonAutoSizeHeight = 21
        Me.dtDatePN.Size = New System.Drawing.Size(198, 27)
        Me.dtDatePN.TabIndex = 1
        Me.dtDatePN.Value = New Date(2013, 2, 14, 7, 22, 5, 0)
        '
        'numDNEVNICA
        '
        Appearance84.BackColor = System.Drawing.Color.LemonChiffon
        Appearance84.ForeColor = System.Drawing.Color.Black
        Me.numDNEVNICA.Appearance = Appearance84
        Me.numDNEVNICA.AutoSize = False
        Me.numDNEVNICA.BackColor = System.Drawing.Color.LemonChiffon
        Me.numDNEVNICA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numDNEVNICA.Location = New System.Drawing.Point(103, 255)
        Me.numDNEVNICA.MaxValue = 100000
        Me.numDNEVNICA.MinValue = 0
        Me.numDNEVNICA.Name = "numDNEVNICA"
        Me.numDNEVNICA.NullText = "0"
        Me.numDNEVNICA.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numDNEVNICA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numDNEVNICA.Size = New System.Drawing.Size(131, 27)
        Me.numDNEVNICA.TabIndex = 8
        Me.numDNEVNICA.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'numTrajanje
        '
        Appearance85.BackColor = System.Drawing.Color.LemonChiffon
        Appearance85.ForeColor = System.Drawing.Color.Black
        Me.numTrajanje.Appearance = Appearance85
        Me.numTrajanje.AutoSize = False
        Me.numTrajanje.BackColor = System.Drawing.Color.LemonChiffon
        Me.numTrajanje.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numTrajanje.Location = New System.Drawing.Point(103, 195)
        Me.numTrajanje.MaxValue = 100000
        Me.numTrajanje.MinValue = 0
        Me.numTrajanje.Name = "numTrajanje"
        Me.numTrajanje.NullText = "0"
        Me.numTrajanje.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numTrajanje.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.numTrajanje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numTrajanje.Size = New System.Drawing.Size(72, 27)
        Me.numTrajanje.TabIndex = 6
        Me.numTrajanje.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtZadatak
        '
        Me.txtZadatak.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZadatak.AutoSize = False
        Me.txtZadatak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtZadatak.Location = New System.Drawing.Point(103, 288)
        Me.txtZadatak.MaxLength = 1000
        Me.txtZadatak.Multiline = True
        Me.txtZadatak.Name = "txtZadatak"
        Me.txtZadatak.Size = New System.Drawing.Size(529, 93)
        Me.txtZadatak.TabIndex = 9
        '
        'txtTroskoviTerete
        '
        Me.txtTroskoviTerete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTroskoviTerete.AutoSize = False
        Me.txtTroskoviTerete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtTroskoviTerete.Location = New System.Drawing.Point(103, 225)
        Me.txtTroskoviTerete.MaxLength = 150
        Me.txtTroskoviTerete.Name = "txtTroskoviTerete"
        Me.txtTroskoviTerete.Size = New System.Drawing.Size(226, 27)
        Me.txtTroskoviTerete.TabIndex = 7
        '
        'txtOdrediste
        '
        Me.txtOdrediste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOdrediste.AutoSize = False
        Me.txtOdrediste.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtOdrediste.Location = New System.Drawing.Point(103, 165)
        Me.txtOdrediste.MaxLength = 150
        Me.txtOdrediste.Name = "txtOdrediste"
        Me.txtOdrediste.Size = New System.Drawing.Size(226, 27)
        Me.txtOdrediste.TabIndex = 5
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance86.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance86.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCompanyName.Appearance = Appearance86
        Me.lblCompanyName.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompanyName.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblCompanyName.Location = New System.Drawing.Point(103, 69)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(196, 27)
        Me.lblCompanyName.TabIndex = 403
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance87.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance87
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblContact.Location = New System.Drawing.Point(103, 101)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(196, 27)
        Me.lblContact.TabIndex = 402
        '
        'lblVozilo
        '
        Me.lblVozilo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance88.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance88.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblVozilo.Appearance = Appearance88
        Me.lblVozilo.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblVozilo.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblVozilo.Location = New System.Drawing.Point(103, 133)
        Me.lblVozilo.Name = "lblVozilo"
        Me.lblVozilo.Size = New System.Drawing.Size(196, 27)
        Me.lblVozilo.TabIndex = 401
        '
        'lblBrojPN
        '
        Me.lblBrojPN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance89.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance89.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblBrojPN.Appearance = Appearance89
        Me.lblBrojPN.ContextMenuStrip = Me.cmsCoppy
        Me.lblBrojPN.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblBrojPN.Location = New System.Drawing.Point(101, 9)
        Me.lblBrojPN.Name = "lblBrojPN"
        Me.lblBrojPN.Size = New System.Drawing.Size(196, 27)
        Me.lblBrojPN.TabIndex = 0
        '
        'panTroskovi
        '
        Me.panTroskovi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTroskovi.Controls.Add(Me.Label19)
        Me.panTroskovi.Controls.Add(Me.txtDescription)
        Me.panTroskovi.Controls.Add(Me.dtIsplata)
        Me.panTroskovi.Controls.Add(Me.Label18)
        Me.panTroskovi.Controls.Add(Me.lblTrosakUkupno)
        Me.panTroskovi.Controls.Add(Me.Label17)
        Me.panTroskovi.Controls.Add(Me.lblTrosTOTAL)
        Me.panTroskovi.Controls.Add(Me.lblTrosOstalo)
        Me.panTroskovi.Controls.Add(Me.lblTrosPrijevoz)
        Me.panTroskovi.Controls.Add(Me.lblTrosDnevnice)
        Me.panTroskovi.Controls.Add(Me.lblTrosAkontacija)
        Me.panTroskovi.Controls.Add(Me.Label16)
        Me.panTroskovi.Controls.Add(Me.Label15)
        Me.panTroskovi.Controls.Add(Me.Label13)
        Me.panTroskovi.Controls.Add(Me.Label12)
        Me.panTroskovi.Controls.Add(Me.Label11)
        Me.panTroskovi.Location = New System.Drawing.Point(362, 9)
        Me.panTroskovi.Name = "panTroskovi"
        Me.panTroskovi.Size = New System.Drawing.Size(250, 273)
        Me.panTroskovi.TabIndex = 399
        '
        'Label19
        '
        Me.Label19.AutoEllipsis = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(3, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 20)
        Me.Label19.TabIndex = 412
        Me.Label19.Text = "Napomena:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.AutoSize = False
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(3, 229)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(236, 41)
        Me.txtDescription.TabIndex = 2
        '
        'dtIsplata
        '
        Me.dtIsplata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance90.BackColor = System.Drawing.Color.LemonChiffon
        Appearance90.FontData.BoldAsString = "False"
        Appearance90.ForeColor = System.Drawing.Color.Black
        Me.dtIsplata.Appearance = Appearance90
        Me.dtIsplata.AutoSize = False
        Me.dtIsplata.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.dtIsplata.DateButtons.Add(DateButton2)
        Me.dtIsplata.Format = "dd.MM.yyyy. "
        Me.dtIsplata.Location = New System.Drawing.Point(96, 186)
        Me.dtIsplata.Name = "dtIsplata"
        Me.dtIsplata.NonAutoSizeHeight = 21
        Me.dtIsplata.Size = New System.Drawing.Size(143, 27)
        Me.dtIsplata.TabIndex = 1
        Me.dtIsplata.Value = New Date(2013, 2, 14, 7, 22, 5, 0)
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(3, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 29)
        Me.Label18.TabIndex = 410
        Me.Label18.Text = "Datum isplate:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTrosakUkupno
        '
        Me.lblTrosakUkupno.AutoEllipsis = True
        Me.lblTrosakUkupno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrosakUkupno.ForeColor = System.Drawing.Color.Black
        Me.lblTrosakUkupno.Location = New System.Drawing.Point(117, 93)
        Me.lblTrosakUkupno.Name = "lblTrosakUkupno"
        Me.lblTrosakUkupno.Size = New System.Drawing.Size(74, 25)
        Me.lblTrosakUkupno.TabIndex = 390
        Me.lblTrosakUkupno.Text = " 0,00"
        Me.lblTrosakUkupno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoEllipsis = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(3, 93)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 25)
        Me.Label17.TabIndex = 389
        Me.Label17.Text = "Trošak ukupno:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTrosTOTAL
        '
        Me.lblTrosTOTAL.AutoEllipsis = True
        Me.lblTrosTOTAL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrosTOTAL.ForeColor = System.Drawing.Color.Black
        Me.lblTrosTOTAL.Location = New System.Drawing.Point(117, 151)
        Me.lblTrosTOTAL.Name = "lblTrosTOTAL"
        Me.lblTrosTOTAL.Size = New System.Drawing.Size(74, 25)
        Me.lblTrosTOTAL.TabIndex = 388
        Me.lblTrosTOTAL.Text = " 0,00"
        Me.lblTrosTOTAL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTrosOstalo
        '
        Me.lblTrosOstalo.AutoEllipsis = True
        Me.lblTrosOstalo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrosOstalo.ForeColor = System.Drawing.Color.Black
        Me.lblTrosOstalo.Location = New System.Drawing.Point(117, 60)
        Me.lblTrosOstalo.Name = "lblTrosOstalo"
        Me.lblTrosOstalo.Size = New System.Drawing.Size(74, 25)
        Me.lblTrosOstalo.TabIndex = 387
        Me.lblTrosOstalo.Text = " 0,00"
        Me.lblTrosOstalo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTrosPrijevoz
        '
        Me.lblTrosPrijevoz.AutoEllipsis = True
        Me.lblTrosPrijevoz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrosPrijevoz.ForeColor = System.Drawing.Color.Black
        Me.lblTrosPrijevoz.Location = New System.Drawing.Point(117, 34)
        Me.lblTrosPrijevoz.Name = "lblTrosPrijevoz"
        Me.lblTrosPrijevoz.Size = New System.Drawing.Size(74, 25)
        Me.lblTrosPrijevoz.TabIndex = 386
        Me.lblTrosPrijevoz.Text = " 0,00"
        Me.lblTrosPrijevoz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTrosDnevnice
        '
        Me.lblTrosDnevnice.AutoEllipsis = True
        Me.lblTrosDnevnice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrosDnevnice.ForeColor = System.Drawing.Color.Black
        Me.lblTrosDnevnice.Location = New System.Drawing.Point(117, 8)
        Me.lblTrosDnevnice.Name = "lblTrosDnevnice"
        Me.lblTrosDnevnice.Size = New System.Drawing.Size(74, 25)
        Me.lblTrosDnevnice.TabIndex = 385
        Me.lblTrosDnevnice.Text = " 0,00"
        Me.lblTrosDnevnice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTrosAkontacija
        '
        Me.lblTrosAkontacija.AutoEllipsis = True
        Me.lblTrosAkontacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrosAkontacija.ForeColor = System.Drawing.Color.Black
        Me.lblTrosAkontacija.Location = New System.Drawing.Point(117, 115)
        Me.lblTrosAkontacija.Name = "lblTrosAkontacija"
        Me.lblTrosAkontacija.Size = New System.Drawing.Size(74, 25)
        Me.lblTrosAkontacija.TabIndex = 384
        Me.lblTrosAkontacija.Text = " 0,00"
        Me.lblTrosAkontacija.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoEllipsis = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 151)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 25)
        Me.Label16.TabIndex = 382
        Me.Label16.Text = "Za uplatu / isplatu:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoEllipsis = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(3, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 25)
        Me.Label15.TabIndex = 381
        Me.Label15.Text = "Ostalo:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(3, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 25)
        Me.Label13.TabIndex = 380
        Me.Label13.Text = "Prijevoz:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoEllipsis = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(3, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 25)
        Me.Label12.TabIndex = 379
        Me.Label12.Text = "Dnevnice:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(3, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 25)
        Me.Label11.TabIndex = 378
        Me.Label11.Text = "Akontacija:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(12, 288)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 29)
        Me.Label9.TabIndex = 398
        Me.Label9.Text = "Svrha putovanja:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 29)
        Me.Label4.TabIndex = 392
        Me.Label4.Text = "Predviđeno trajanje (dana):"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 29)
        Me.Label3.TabIndex = 389
        Me.Label3.Text = "Broj:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(87, 29)
        Me.Label14.TabIndex = 381
        Me.Label14.Text = "Vozilo:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 29)
        Me.Label5.TabIndex = 375
        Me.Label5.Text = "Odobrena dnevnica:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(87, 29)
        Me.Label2.TabIndex = 367
        Me.Label2.Text = "Djelatnik:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(87, 29)
        Me.Label10.TabIndex = 364
        Me.Label10.Text = "Firma:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(12, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 29)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Odredište:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 29)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Troškovi terete:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 29)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Datum:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panMain
        '
        Me.panMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panMain.Controls.Add(Me.btnCoppy)
        Me.panMain.Controls.Add(Me.btnPrintPN)
        Me.panMain.Controls.Add(Me.btnPutniRacun)
        Me.panMain.Controls.Add(Me.btnPrint)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 0)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(121, 384)
        Me.panMain.TabIndex = 0
        '
        'btnCoppy
        '
        Me.btnCoppy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance91.Image = My.Resources.Resources.DUPLICATE1
        Appearance91.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCoppy.Appearance = Appearance91
        Me.btnCoppy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCoppy.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnCoppy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCoppy.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCoppy.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCoppy.Location = New System.Drawing.Point(3, 73)
        Me.btnCoppy.Name = "btnCoppy"
        Me.btnCoppy.Size = New System.Drawing.Size(115, 34)
        Me.btnCoppy.TabIndex = 2
        Me.btnCoppy.Text = "&Dupliciraj"
        Me.btnCoppy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCoppy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPN
        '
        Me.btnPrintPN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance92.Image = My.Resources.Resources.ispis
        Appearance92.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintPN.Appearance = Appearance92
        Me.btnPrintPN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPN.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPrintPN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPN.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPN.Location = New System.Drawing.Point(3, 3)
        Me.btnPrintPN.Name = "btnPrintPN"
        Me.btnPrintPN.Size = New System.Drawing.Size(115, 34)
        Me.btnPrintPN.TabIndex = 0
        Me.btnPrintPN.Text = "&Ispis putnog naloga"
        Me.btnPrintPN.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPutniRacun
        '
        Me.btnPutniRacun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance93.Image = My.Resources.Resources.ispis
        Appearance93.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPutniRacun.Appearance = Appearance93
        Me.btnPutniRacun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPutniRacun.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPutniRacun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPutniRacun.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPutniRacun.Location = New System.Drawing.Point(3, 38)
        Me.btnPutniRacun.Name = "btnPutniRacun"
        Me.btnPutniRacun.Size = New System.Drawing.Size(115, 34)
        Me.btnPutniRacun.TabIndex = 1
        Me.btnPutniRacun.Text = "&Ispis putnog  računa"
        Me.btnPutniRacun.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPutniRacun.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance94.BackColor2 = System.Drawing.Color.DarkGray
        Appearance94.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance94.Image = CType(resources.GetObject("Appearance94.Image"), Object)
        Appearance94.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint.Appearance = Appearance94
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance95.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance95
        Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrint.Location = New System.Drawing.Point(579, 210)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Appearance96.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.PressedAppearance = Appearance96
        Me.btnPrint.Size = New System.Drawing.Size(86, 33)
        Me.btnPrint.TabIndex = 322
        Me.btnPrint.Text = "&Ispiši "
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.lblTitle.Size = New System.Drawing.Size(760, 50)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Putni nalog"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb
        '
        Appearance97.BackColor = System.Drawing.Color.SteelBlue
        Appearance97.ForeColor = System.Drawing.Color.White
        Me.tb.Appearance = Appearance97
        Me.tb.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.tb.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.tb.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.tb.Controls.Add(Me.UltraTabPageControl7)
        Me.tb.Controls.Add(Me.UltraTabPageControl1)
        Me.tb.Controls.Add(Me.UltraTabPageControl3)
        Me.tb.Controls.Add(Me.UltraTabPageControl4)
        Me.tb.Controls.Add(Me.UltraTabPageControl2)
        Me.tb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb.Location = New System.Drawing.Point(0, 0)
        Me.tb.Name = "tb"
        Appearance98.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance98.ForeColor = System.Drawing.Color.White
        Me.tb.SelectedTabAppearance = Appearance98
        Me.tb.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.tb.Size = New System.Drawing.Size(760, 210)
        Me.tb.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl7
        UltraTab1.Text = "Akontacije"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Dnevnice"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Troškovi prijevoza"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Ostali troškovi"
        UltraTab5.TabPage = Me.UltraTabPageControl2
        UltraTab5.Text = "Izvještaj s puta"
        Me.tb.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.tb.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(756, 184)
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
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(5, 58)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.tb)
        Me.SplitContainer2.Size = New System.Drawing.Size(760, 598)
        Me.SplitContainer2.SplitterDistance = 384
        Me.SplitContainer2.TabIndex = 0
        '
        'UltraCalendarCombo1
        '
        Me.UltraCalendarCombo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance99.BackColor = System.Drawing.Color.LemonChiffon
        Appearance99.FontData.BoldAsString = "False"
        Appearance99.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarCombo1.Appearance = Appearance99
        Me.UltraCalendarCombo1.AutoSize = False
        Me.UltraCalendarCombo1.BackColor = System.Drawing.Color.LemonChiffon
        DateButton3.Caption = "Danas"
        Me.UltraCalendarCombo1.DateButtons.Add(DateButton3)
        Me.UltraCalendarCombo1.Format = "dd.MM.yyyy. HH:mm"
        Me.UltraCalendarCombo1.Location = New System.Drawing.Point(101, 39)
        Me.UltraCalendarCombo1.Name = "UltraCalendarCombo1"
        Me.UltraCalendarCombo1.NonAutoSizeHeight = 21
        Me.UltraCalendarCombo1.Size = New System.Drawing.Size(198, 27)
        Me.UltraCalendarCombo1.TabIndex = 409
        Me.UltraCalendarCombo1.Value = New Date(2013, 2, 14, 7, 22, 5, 0)
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 29)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Datum:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_PN_PutniNalog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(769, 712)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.Name = "frm_PN_PutniNalog"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.pan4.ResumeLayout(False)
        CType(Me.grdIAkontacija, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        CType(Me.grdDnevnice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        CType(Me.grdTrosakPrijevoz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.pan6.ResumeLayout(False)
        CType(Me.grdRest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.pan7.ResumeLayout(False)
        CType(Me.txtIzvjestaj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppy.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        CType(Me.dtDatePN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDNEVNICA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTrajanje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZadatak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTroskoviTerete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOdrediste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTroskovi.ResumeLayout(False)
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtIsplata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        CType(Me.tb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.UltraCalendarCombo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
