Partial Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_IZDATNICA_ORIG))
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
        Dim UltraCalendarLook1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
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
        UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        pan5 = New System.Windows.Forms.Panel()
        Label5 = New System.Windows.Forms.Label()
        lblWO = New Infragistics.Win.Misc.UltraLabel()
        cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Label2 = New System.Windows.Forms.Label()
        lblSO = New Infragistics.Win.Misc.UltraLabel()
        btnBillList = New Infragistics.Win.Misc.UltraButton()
        statUserCreated = New System.Windows.Forms.Label()
        lblStornedDocument = New Infragistics.Win.Misc.UltraLabel()
        lblStornedByDocument = New Infragistics.Win.Misc.UltraLabel()
        btnSNList = New Infragistics.Win.Misc.UltraButton()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        statDateCreated = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        lblBill = New Infragistics.Win.Misc.UltraLabel()
        cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        lblDateCreated = New Infragistics.Win.Misc.UltraLabel()
        lblSN = New Infragistics.Win.Misc.UltraLabel()
        lblUserCreated = New Infragistics.Win.Misc.UltraLabel()
        statCompany = New System.Windows.Forms.Label()
        btnListaSkladista = New Infragistics.Win.Misc.UltraButton()
        btnPrint = New Infragistics.Win.Misc.UltraButton()
        dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Label18 = New System.Windows.Forms.Label()
        lblTitle = New System.Windows.Forms.Label()
        pan1 = New System.Windows.Forms.Panel()
        btnListStrojevi = New Infragistics.Win.Misc.UltraButton()
        Label11 = New System.Windows.Forms.Label()
        lblStroj = New Infragistics.Win.Misc.UltraLabel()
        lblMjestoTroska = New Infragistics.Win.Misc.UltraLabel()
        btnListMjestoTroska = New Infragistics.Win.Misc.UltraButton()
        Label7 = New System.Windows.Forms.Label()
        UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        lblDocLabel = New Infragistics.Win.Misc.UltraLabel()
        lblSKLADISTA = New Infragistics.Win.Misc.UltraLabel()
        Label6 = New System.Windows.Forms.Label()
        lblTitle1 = New System.Windows.Forms.Label()
        pan3 = New System.Windows.Forms.Panel()
        SplitContainer2 = New System.Windows.Forms.SplitContainer()
        btnArticleList_TOUCH = New Infragistics.Win.Misc.UltraButton()
        btnRecalculate_PRICES = New Infragistics.Win.Misc.UltraButton()
        btnRaspolozivost = New Infragistics.Win.Misc.UltraButton()
        btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        btnAutoImport = New Infragistics.Win.Misc.UltraButton()
        btnArticleList = New Infragistics.Win.Misc.UltraButton()
        lblTitle4 = New System.Windows.Forms.Label()
        grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        bwFileSave = New System.ComponentModel.BackgroundWorker()
        pan2 = New System.Windows.Forms.Panel()
        btnCancel = New Infragistics.Win.Misc.UltraButton()
        btnClose = New Infragistics.Win.Misc.UltraButton()
        btnSave = New Infragistics.Win.Misc.UltraButton()
        btnEdit = New Infragistics.Win.Misc.UltraButton()
        SplitContainer1 = New System.Windows.Forms.SplitContainer()
        pan4 = New System.Windows.Forms.Panel()
        btnIzvozSwing = New Infragistics.Win.Misc.UltraButton()
        btnExcel = New Infragistics.Win.Misc.UltraButton()
        btnPrintKolicine = New Infragistics.Win.Misc.UltraButton()
        btnExport = New Infragistics.Win.Misc.UltraButton()
        btnPrintShort = New Infragistics.Win.Misc.UltraButton()
        btnStorn = New Infragistics.Win.Misc.UltraButton()
        panMain = New System.Windows.Forms.Panel()
        bwWORK = New System.ComponentModel.BackgroundWorker()
        ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        bwImportExcel = New System.ComponentModel.BackgroundWorker()
        UltraTabPageControl7.SuspendLayout()
        CType(txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabPageControl2.SuspendLayout()
        pan5.SuspendLayout()
        cmsCoppy.SuspendLayout()
        cmsCoppyCancel.SuspendLayout()
        CType(dtDateDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        pan1.SuspendLayout()
        CType(UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        UltraTabControl2.SuspendLayout()
        pan3.SuspendLayout()
        CType(SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        SplitContainer2.Panel2.SuspendLayout()
        SplitContainer2.SuspendLayout()
        CType(grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        pan2.SuspendLayout()
        CType(SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        SplitContainer1.Panel1.SuspendLayout()
        SplitContainer1.Panel2.SuspendLayout()
        SplitContainer1.SuspendLayout()
        pan4.SuspendLayout()
        panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl7
        '
        UltraTabPageControl7.Controls.Add(txtDescription)
        UltraTabPageControl7.Location = New System.Drawing.Point(2, 24)
        UltraTabPageControl7.Name = "UltraTabPageControl7"
        UltraTabPageControl7.Size = New System.Drawing.Size(235, 218)
        '
        'txtDescription
        '
        txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        txtDescription.Location = New System.Drawing.Point(0, 0)
        txtDescription.MaxLength = 500
        txtDescription.Multiline = True
        txtDescription.Name = "txtDescription"
        txtDescription.Size = New System.Drawing.Size(235, 218)
        txtDescription.TabIndex = 369
        '
        'UltraTabPageControl2
        '
        UltraTabPageControl2.Controls.Add(pan5)
        UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTabPageControl2.Size = New System.Drawing.Size(235, 218)
        '
        'pan5
        '
        pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        pan5.Controls.Add(Label5)
        pan5.Controls.Add(lblWO)
        pan5.Controls.Add(Label2)
        pan5.Controls.Add(lblSO)
        pan5.Controls.Add(btnBillList)
        pan5.Controls.Add(statUserCreated)
        pan5.Controls.Add(lblStornedDocument)
        pan5.Controls.Add(lblStornedByDocument)
        pan5.Controls.Add(btnSNList)
        pan5.Controls.Add(Label3)
        pan5.Controls.Add(Label4)
        pan5.Controls.Add(statDateCreated)
        pan5.Controls.Add(Label1)
        pan5.Controls.Add(Label10)
        pan5.Controls.Add(lblBill)
        pan5.Controls.Add(lblDateCreated)
        pan5.Controls.Add(lblSN)
        pan5.Controls.Add(lblUserCreated)
        pan5.Dock = System.Windows.Forms.DockStyle.Fill
        pan5.Location = New System.Drawing.Point(0, 0)
        pan5.Name = "pan5"
        pan5.Size = New System.Drawing.Size(235, 218)
        pan5.TabIndex = 322
        '
        'Label5
        '
        Label5.AutoEllipsis = True
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label5.Location = New System.Drawing.Point(3, 138)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(87, 22)
        Label5.TabIndex = 386
        Label5.Text = "Radni nalog -SP:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWO
        '
        lblWO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblWO.Appearance = Appearance1
        lblWO.ContextMenuStrip = cmsCoppy
        lblWO.Location = New System.Drawing.Point(92, 137)
        lblWO.Name = "lblWO"
        lblWO.Size = New System.Drawing.Size(139, 23)
        lblWO.TabIndex = 387
        lblWO.Text = "    "
        '
        'cmsCoppy
        '
        cmsCoppy.ImageScalingSize = New System.Drawing.Size(20, 20)
        cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {KopirajToolStripMenuItem})
        cmsCoppy.Name = "ContextMenuStrip1"
        cmsCoppy.Size = New System.Drawing.Size(116, 30)
        cmsCoppy.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        KopirajToolStripMenuItem.AutoToolTip = True
        KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        KopirajToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'Label2
        '
        Label2.AutoEllipsis = True
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label2.Location = New System.Drawing.Point(3, 112)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(87, 22)
        Label2.TabIndex = 384
        Label2.Text = "Prodajni nalog:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSO
        '
        lblSO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblSO.Appearance = Appearance2
        lblSO.ContextMenuStrip = cmsCoppy
        lblSO.Location = New System.Drawing.Point(92, 111)
        lblSO.Name = "lblSO"
        lblSO.Size = New System.Drawing.Size(139, 23)
        lblSO.TabIndex = 385
        '
        'btnBillList
        '
        btnBillList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnBillList.Appearance = Appearance3
        btnBillList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnBillList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnBillList.Cursor = System.Windows.Forms.Cursors.Hand
        btnBillList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnBillList.HotTrackAppearance = Appearance4
        btnBillList.Location = New System.Drawing.Point(205, 84)
        btnBillList.Margin = New System.Windows.Forms.Padding(0)
        btnBillList.Name = "btnBillList"
        btnBillList.ShowOutline = False
        btnBillList.Size = New System.Drawing.Size(26, 24)
        btnBillList.TabIndex = 383
        btnBillList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnBillList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statUserCreated
        '
        statUserCreated.AutoEllipsis = True
        statUserCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        statUserCreated.Location = New System.Drawing.Point(3, 7)
        statUserCreated.Name = "statUserCreated"
        statUserCreated.Size = New System.Drawing.Size(87, 22)
        statUserCreated.TabIndex = 199
        statUserCreated.Text = "Kreirao:"
        statUserCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStornedDocument
        '
        lblStornedDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblStornedDocument.Appearance = Appearance5
        lblStornedDocument.ContextMenuStrip = cmsCoppy
        lblStornedDocument.Location = New System.Drawing.Point(92, 165)
        lblStornedDocument.Name = "lblStornedDocument"
        lblStornedDocument.Size = New System.Drawing.Size(139, 23)
        lblStornedDocument.TabIndex = 375
        '
        'lblStornedByDocument
        '
        lblStornedByDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblStornedByDocument.Appearance = Appearance6
        lblStornedByDocument.ContextMenuStrip = cmsCoppy
        lblStornedByDocument.Location = New System.Drawing.Point(92, 191)
        lblStornedByDocument.Name = "lblStornedByDocument"
        lblStornedByDocument.Size = New System.Drawing.Size(139, 23)
        lblStornedByDocument.TabIndex = 377
        '
        'btnSNList
        '
        btnSNList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = resources.GetObject("Appearance7.Image")
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnSNList.Appearance = Appearance7
        btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnSNList.HotTrackAppearance = Appearance8
        btnSNList.Location = New System.Drawing.Point(205, 59)
        btnSNList.Margin = New System.Windows.Forms.Padding(0)
        btnSNList.Name = "btnSNList"
        btnSNList.ShowOutline = False
        btnSNList.Size = New System.Drawing.Size(26, 24)
        btnSNList.TabIndex = 382
        btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Label3.AutoEllipsis = True
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label3.Location = New System.Drawing.Point(3, 88)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(87, 22)
        Label3.TabIndex = 379
        Label3.Text = "Račun:"
        '
        'Label4
        '
        Label4.AutoEllipsis = True
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label4.Location = New System.Drawing.Point(2, 191)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(87, 29)
        Label4.TabIndex = 376
        Label4.Text = "Storniran dokumentom:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statDateCreated
        '
        statDateCreated.AutoEllipsis = True
        statDateCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        statDateCreated.Location = New System.Drawing.Point(3, 34)
        statDateCreated.Name = "statDateCreated"
        statDateCreated.Size = New System.Drawing.Size(87, 22)
        statDateCreated.TabIndex = 201
        statDateCreated.Text = "Datum kreiranja:"
        statDateCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.AutoEllipsis = True
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label1.Location = New System.Drawing.Point(3, 163)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(87, 26)
        Label1.TabIndex = 374
        Label1.Text = "Storno dokumenta:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.AutoEllipsis = True
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label10.Location = New System.Drawing.Point(3, 63)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(87, 22)
        Label10.TabIndex = 378
        Label10.Text = "Radni nalog:"
        '
        'lblBill
        '
        lblBill.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblBill.Appearance = Appearance9
        lblBill.ContextMenuStrip = cmsCoppyCancel
        lblBill.Location = New System.Drawing.Point(92, 85)
        lblBill.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        lblBill.Name = "lblBill"
        lblBill.Size = New System.Drawing.Size(112, 23)
        lblBill.TabIndex = 381
        '
        'cmsCoppyCancel
        '
        cmsCoppyCancel.ImageScalingSize = New System.Drawing.Size(20, 20)
        cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {KopirajToolStripMenuItem2, CancelToolStripMenuItem})
        cmsCoppyCancel.Name = "ContextMenuStrip1"
        cmsCoppyCancel.Size = New System.Drawing.Size(116, 56)
        cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        KopirajToolStripMenuItem2.AutoToolTip = True
        KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        KopirajToolStripMenuItem2.Size = New System.Drawing.Size(115, 26)
        KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        CancelToolStripMenuItem.AutoToolTip = True
        CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        CancelToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        CancelToolStripMenuItem.Text = "Poništi"
        '
        'lblDateCreated
        '
        lblDateCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblDateCreated.Appearance = Appearance10
        lblDateCreated.ContextMenuStrip = cmsCoppy
        lblDateCreated.Location = New System.Drawing.Point(92, 33)
        lblDateCreated.Name = "lblDateCreated"
        lblDateCreated.Size = New System.Drawing.Size(139, 23)
        lblDateCreated.TabIndex = 373
        '
        'lblSN
        '
        lblSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblSN.Appearance = Appearance11
        lblSN.ContextMenuStrip = cmsCoppyCancel
        lblSN.Location = New System.Drawing.Point(92, 59)
        lblSN.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        lblSN.Name = "lblSN"
        lblSN.Size = New System.Drawing.Size(112, 23)
        lblSN.TabIndex = 380
        '
        'lblUserCreated
        '
        lblUserCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblUserCreated.Appearance = Appearance12
        lblUserCreated.ContextMenuStrip = cmsCoppy
        lblUserCreated.Location = New System.Drawing.Point(92, 7)
        lblUserCreated.Name = "lblUserCreated"
        lblUserCreated.Size = New System.Drawing.Size(139, 23)
        lblUserCreated.TabIndex = 372
        '
        'statCompany
        '
        statCompany.AutoEllipsis = True
        statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        statCompany.Location = New System.Drawing.Point(6, 68)
        statCompany.Name = "statCompany"
        statCompany.Size = New System.Drawing.Size(87, 30)
        statCompany.TabIndex = 13
        statCompany.Text = "Skladište:"
        statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListaSkladista
        '
        btnListaSkladista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = resources.GetObject("Appearance13.Image")
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListaSkladista.Appearance = Appearance13
        btnListaSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnListaSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListaSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        btnListaSkladista.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnListaSkladista.HotTrackAppearance = Appearance14
        btnListaSkladista.Location = New System.Drawing.Point(211, 68)
        btnListaSkladista.Margin = New System.Windows.Forms.Padding(0)
        btnListaSkladista.Name = "btnListaSkladista"
        btnListaSkladista.ShowOutline = False
        btnListaSkladista.Size = New System.Drawing.Size(35, 30)
        btnListaSkladista.TabIndex = 0
        btnListaSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnListaSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        btnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance15.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnPrint.Appearance = Appearance15
        btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        btnPrint.Location = New System.Drawing.Point(3, 3)
        btnPrint.Name = "btnPrint"
        btnPrint.Size = New System.Drawing.Size(100, 34)
        btnPrint.TabIndex = 4
        btnPrint.Text = "&Pregled dokumenta"
        btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtDateDocument
        '
        dtDateDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.LemonChiffon
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.ForeColor = System.Drawing.Color.Black
        dtDateDocument.Appearance = Appearance16
        dtDateDocument.AutoSize = False
        dtDateDocument.BackColor = System.Drawing.Color.LemonChiffon
        UltraCalendarLook1.Caption = "Danas"
        dtDateDocument.DateButtons.Add(UltraCalendarLook1)
        dtDateDocument.Format = "dd.MM.yyyy. HH:mm"
        dtDateDocument.Location = New System.Drawing.Point(95, 170)
        dtDateDocument.Name = "dtDateDocument"
        dtDateDocument.NonAutoSizeHeight = 21
        dtDateDocument.Size = New System.Drawing.Size(151, 27)
        dtDateDocument.TabIndex = 4
        dtDateDocument.Value = New Date(2013, 2, 14, 7, 22, 5, 0)
        '
        'Label18
        '
        Label18.AutoEllipsis = True
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label18.Location = New System.Drawing.Point(6, 166)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(87, 30)
        Label18.TabIndex = 6
        Label18.Text = "Datum dokumenta:"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle
        '
        lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblTitle.AutoEllipsis = True
        lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        lblTitle.ContextMenuStrip = cmsCoppy
        lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        lblTitle.ForeColor = System.Drawing.Color.White
        lblTitle.Location = New System.Drawing.Point(5, 5)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New System.Drawing.Size(876, 50)
        lblTitle.TabIndex = 0
        lblTitle.Text = "IZDATNICA br:  25286700012"
        lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        pan1.Controls.Add(btnListStrojevi)
        pan1.Controls.Add(Label11)
        pan1.Controls.Add(lblStroj)
        pan1.Controls.Add(lblMjestoTroska)
        pan1.Controls.Add(btnListMjestoTroska)
        pan1.Controls.Add(Label7)
        pan1.Controls.Add(UltraTabControl2)
        pan1.Controls.Add(lblDocLabel)
        pan1.Controls.Add(lblSKLADISTA)
        pan1.Controls.Add(Label6)
        pan1.Controls.Add(lblTitle1)
        pan1.Controls.Add(Label18)
        pan1.Controls.Add(btnListaSkladista)
        pan1.Controls.Add(statCompany)
        pan1.Controls.Add(dtDateDocument)
        pan1.Dock = System.Windows.Forms.DockStyle.Fill
        pan1.Location = New System.Drawing.Point(0, 0)
        pan1.Name = "pan1"
        pan1.Size = New System.Drawing.Size(251, 451)
        pan1.TabIndex = 1
        '
        'btnListStrojevi
        '
        btnListStrojevi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.Image = resources.GetObject("Appearance17.Image")
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListStrojevi.Appearance = Appearance17
        btnListStrojevi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnListStrojevi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListStrojevi.Cursor = System.Windows.Forms.Cursors.Hand
        btnListStrojevi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnListStrojevi.HotTrackAppearance = Appearance18
        btnListStrojevi.Location = New System.Drawing.Point(211, 134)
        btnListStrojevi.Margin = New System.Windows.Forms.Padding(0)
        btnListStrojevi.Name = "btnListStrojevi"
        btnListStrojevi.ShowOutline = False
        btnListStrojevi.Size = New System.Drawing.Size(35, 30)
        btnListStrojevi.TabIndex = 450
        btnListStrojevi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnListStrojevi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label11
        '
        Label11.AutoEllipsis = True
        Label11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Label11.Location = New System.Drawing.Point(3, 133)
        Label11.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Label11.Name = "Label11"
        Label11.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Label11.Size = New System.Drawing.Size(87, 30)
        Label11.TabIndex = 451
        Label11.Text = "Stroj:"
        '
        'lblStroj
        '
        lblStroj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblStroj.Appearance = Appearance19
        lblStroj.ContextMenuStrip = cmsCoppyCancel
        lblStroj.Location = New System.Drawing.Point(95, 134)
        lblStroj.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        lblStroj.Name = "lblStroj"
        lblStroj.Size = New System.Drawing.Size(113, 30)
        lblStroj.TabIndex = 452
        '
        'lblMjestoTroska
        '
        lblMjestoTroska.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblMjestoTroska.Appearance = Appearance20
        lblMjestoTroska.ContextMenuStrip = cmsCoppyCancel
        lblMjestoTroska.Location = New System.Drawing.Point(95, 101)
        lblMjestoTroska.Name = "lblMjestoTroska"
        lblMjestoTroska.Size = New System.Drawing.Size(113, 30)
        lblMjestoTroska.TabIndex = 374
        '
        'btnListMjestoTroska
        '
        btnListMjestoTroska.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.Image = resources.GetObject("Appearance21.Image")
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListMjestoTroska.Appearance = Appearance21
        btnListMjestoTroska.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnListMjestoTroska.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListMjestoTroska.Cursor = System.Windows.Forms.Cursors.Hand
        btnListMjestoTroska.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnListMjestoTroska.HotTrackAppearance = Appearance22
        btnListMjestoTroska.Location = New System.Drawing.Point(211, 101)
        btnListMjestoTroska.Margin = New System.Windows.Forms.Padding(0)
        btnListMjestoTroska.Name = "btnListMjestoTroska"
        btnListMjestoTroska.ShowOutline = False
        btnListMjestoTroska.Size = New System.Drawing.Size(35, 30)
        btnListMjestoTroska.TabIndex = 372
        btnListMjestoTroska.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnListMjestoTroska.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label7
        '
        Label7.AutoEllipsis = True
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label7.Location = New System.Drawing.Point(6, 104)
        Label7.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(87, 30)
        Label7.TabIndex = 373
        Label7.Text = "Mjesto troška:"
        '
        'UltraTabControl2
        '
        UltraTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.SteelBlue
        Appearance23.ForeColor = System.Drawing.Color.White
        UltraTabControl2.Appearance = Appearance23
        UltraTabControl2.Controls.Add(UltraTabSharedControlsPage5)
        UltraTabControl2.Controls.Add(UltraTabSharedControlsPage6)
        UltraTabControl2.Controls.Add(UltraTabSharedControlsPage7)
        UltraTabControl2.Controls.Add(UltraTabPageControl7)
        UltraTabControl2.Controls.Add(UltraTabPageControl2)
        UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        UltraTabControl2.Location = New System.Drawing.Point(7, 202)
        UltraTabControl2.Name = "UltraTabControl2"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance24.ForeColor = System.Drawing.Color.White
        UltraTabControl2.SelectedTabAppearance = Appearance24
        UltraTabControl2.SharedControlsPage = UltraTabSharedControlsPage5
        UltraTabControl2.Size = New System.Drawing.Size(239, 244)
        UltraTabControl2.TabIndex = 325
        UltraTab3.Key = "BASE"
        UltraTab3.TabPage = UltraTabPageControl7
        UltraTab3.Text = "NAPOMENA"
        UltraTab1.Key = "INTERNA"
        UltraTab1.TabPage = UltraTabPageControl2
        UltraTab1.Text = "OSTALO"
        UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab3, UltraTab1})
        UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        UltraTabSharedControlsPage5.Size = New System.Drawing.Size(235, 218)
        '
        'UltraTabSharedControlsPage6
        '
        UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        UltraTabSharedControlsPage6.Size = New System.Drawing.Size(842, 204)
        '
        'UltraTabSharedControlsPage7
        '
        UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        UltraTabSharedControlsPage7.Size = New System.Drawing.Size(842, 204)
        '
        'lblDocLabel
        '
        lblDocLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblDocLabel.Appearance = Appearance25
        lblDocLabel.ContextMenuStrip = cmsCoppy
        lblDocLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        lblDocLabel.Location = New System.Drawing.Point(95, 34)
        lblDocLabel.Name = "lblDocLabel"
        lblDocLabel.Size = New System.Drawing.Size(150, 30)
        lblDocLabel.TabIndex = 371
        '
        'lblSKLADISTA
        '
        lblSKLADISTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblSKLADISTA.Appearance = Appearance26
        lblSKLADISTA.ContextMenuStrip = cmsCoppy
        lblSKLADISTA.Location = New System.Drawing.Point(95, 68)
        lblSKLADISTA.Name = "lblSKLADISTA"
        lblSKLADISTA.Size = New System.Drawing.Size(113, 30)
        lblSKLADISTA.TabIndex = 370
        '
        'Label6
        '
        Label6.AutoEllipsis = True
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label6.Location = New System.Drawing.Point(6, 31)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(87, 30)
        Label6.TabIndex = 312
        Label6.Text = "Broj dokumenta:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle1
        '
        lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblTitle1.AutoEllipsis = True
        lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        lblTitle1.ForeColor = System.Drawing.Color.White
        lblTitle1.Location = New System.Drawing.Point(6, 6)
        lblTitle1.Name = "lblTitle1"
        lblTitle1.Size = New System.Drawing.Size(240, 20)
        lblTitle1.TabIndex = 308
        lblTitle1.Text = "OSNOVNI PODACI"
        lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan3
        '
        pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        pan3.Controls.Add(SplitContainer2)
        pan3.Dock = System.Windows.Forms.DockStyle.Fill
        pan3.Location = New System.Drawing.Point(0, 0)
        pan3.Name = "pan3"
        pan3.Size = New System.Drawing.Size(510, 451)
        pan3.TabIndex = 2
        '
        'SplitContainer2
        '
        SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        SplitContainer2.Location = New System.Drawing.Point(0, 0)
        SplitContainer2.Name = "SplitContainer2"
        SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        SplitContainer2.Panel1Collapsed = True
        '
        'SplitContainer2.Panel2
        '
        SplitContainer2.Panel2.Controls.Add(btnArticleList_TOUCH)
        SplitContainer2.Panel2.Controls.Add(btnRecalculate_PRICES)
        SplitContainer2.Panel2.Controls.Add(btnRaspolozivost)
        SplitContainer2.Panel2.Controls.Add(btnGridSettings)
        SplitContainer2.Panel2.Controls.Add(btnAutoImport)
        SplitContainer2.Panel2.Controls.Add(btnArticleList)
        SplitContainer2.Panel2.Controls.Add(lblTitle4)
        SplitContainer2.Panel2.Controls.Add(grdStavke)
        SplitContainer2.Size = New System.Drawing.Size(510, 451)
        SplitContainer2.SplitterDistance = 144
        SplitContainer2.TabIndex = 4
        '
        'btnArticleList_TOUCH
        '
        btnArticleList_TOUCH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.Image = My.Resources.Resources.touch_icon
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnArticleList_TOUCH.Appearance = Appearance27
        btnArticleList_TOUCH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnArticleList_TOUCH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnArticleList_TOUCH.Cursor = System.Windows.Forms.Cursors.Hand
        btnArticleList_TOUCH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnArticleList_TOUCH.HotTrackAppearance = Appearance28
        btnArticleList_TOUCH.Location = New System.Drawing.Point(426, 2)
        btnArticleList_TOUCH.Margin = New System.Windows.Forms.Padding(0)
        btnArticleList_TOUCH.Name = "btnArticleList_TOUCH"
        btnArticleList_TOUCH.ShowOutline = False
        btnArticleList_TOUCH.Size = New System.Drawing.Size(26, 24)
        btnArticleList_TOUCH.TabIndex = 690
        btnArticleList_TOUCH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnArticleList_TOUCH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRecalculate_PRICES
        '
        btnRecalculate_PRICES.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.Image = My.Resources.Resources.RECALCULATE
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnRecalculate_PRICES.Appearance = Appearance29
        btnRecalculate_PRICES.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnRecalculate_PRICES.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnRecalculate_PRICES.Cursor = System.Windows.Forms.Cursors.Hand
        btnRecalculate_PRICES.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnRecalculate_PRICES.HotTrackAppearance = Appearance30
        btnRecalculate_PRICES.Location = New System.Drawing.Point(267, 2)
        btnRecalculate_PRICES.Margin = New System.Windows.Forms.Padding(0)
        btnRecalculate_PRICES.Name = "btnRecalculate_PRICES"
        btnRecalculate_PRICES.ShowOutline = False
        btnRecalculate_PRICES.Size = New System.Drawing.Size(26, 24)
        btnRecalculate_PRICES.TabIndex = 689
        btnRecalculate_PRICES.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnRecalculate_PRICES.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRaspolozivost
        '
        btnRaspolozivost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnRaspolozivost.Appearance = Appearance31
        btnRaspolozivost.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnRaspolozivost.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnRaspolozivost.Cursor = System.Windows.Forms.Cursors.Hand
        btnRaspolozivost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnRaspolozivost.HotTrackAppearance = Appearance32
        btnRaspolozivost.Location = New System.Drawing.Point(296, 2)
        btnRaspolozivost.Margin = New System.Windows.Forms.Padding(0)
        btnRaspolozivost.Name = "btnRaspolozivost"
        btnRaspolozivost.ShowOutline = False
        btnRaspolozivost.Size = New System.Drawing.Size(101, 24)
        btnRaspolozivost.TabIndex = 327
        btnRaspolozivost.Text = "Raspoloživost"
        btnRaspolozivost.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnRaspolozivost.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGridSettings
        '
        btnGridSettings.AcceptsFocus = False
        btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.Image = My.Resources.Resources.Settings
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnGridSettings.Appearance = Appearance33
        btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnGridSettings.HotTrackAppearance = Appearance34
        btnGridSettings.Location = New System.Drawing.Point(480, 2)
        btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        btnGridSettings.Name = "btnGridSettings"
        btnGridSettings.ShowOutline = False
        btnGridSettings.Size = New System.Drawing.Size(26, 24)
        btnGridSettings.TabIndex = 326
        btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAutoImport
        '
        btnAutoImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.Image = My.Resources.Resources.IMPORT
        Appearance35.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance35.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnAutoImport.Appearance = Appearance35
        btnAutoImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnAutoImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnAutoImport.Cursor = System.Windows.Forms.Cursors.Hand
        btnAutoImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnAutoImport.HotTrackAppearance = Appearance36
        btnAutoImport.Location = New System.Drawing.Point(399, 2)
        btnAutoImport.Margin = New System.Windows.Forms.Padding(0)
        btnAutoImport.Name = "btnAutoImport"
        btnAutoImport.ShowOutline = False
        btnAutoImport.Size = New System.Drawing.Size(26, 24)
        btnAutoImport.TabIndex = 10
        btnAutoImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnAutoImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArticleList
        '
        btnArticleList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.Image = My.Resources.Resources.LIST
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnArticleList.Appearance = Appearance37
        btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnArticleList.HotTrackAppearance = Appearance38
        btnArticleList.Location = New System.Drawing.Point(453, 2)
        btnArticleList.Margin = New System.Windows.Forms.Padding(0)
        btnArticleList.Name = "btnArticleList"
        btnArticleList.ShowOutline = False
        btnArticleList.Size = New System.Drawing.Size(26, 24)
        btnArticleList.TabIndex = 8
        btnArticleList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnArticleList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle4
        '
        lblTitle4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lblTitle4.AutoEllipsis = True
        lblTitle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        lblTitle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        lblTitle4.ForeColor = System.Drawing.Color.White
        lblTitle4.Location = New System.Drawing.Point(4, 5)
        lblTitle4.Name = "lblTitle4"
        lblTitle4.Size = New System.Drawing.Size(258, 20)
        lblTitle4.TabIndex = 0
        lblTitle4.Text = "STAVKE"
        lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdStavke
        '
        grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Raised
        grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        grdStavke.DisplayLayout.Appearance = Appearance39
        grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        grdStavke.Location = New System.Drawing.Point(4, 28)
        grdStavke.Name = "grdStavke"
        grdStavke.Size = New System.Drawing.Size(505, 421)
        grdStavke.TabIndex = 1
        '
        'pan2
        '
        pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        pan2.Controls.Add(btnCancel)
        pan2.Controls.Add(btnClose)
        pan2.Controls.Add(btnSave)
        pan2.Controls.Add(btnEdit)
        pan2.Location = New System.Drawing.Point(5, 513)
        pan2.Name = "pan2"
        pan2.Size = New System.Drawing.Size(876, 45)
        pan2.TabIndex = 321
        '
        'btnCancel
        '
        btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor2 = System.Drawing.Color.DarkGray
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.Image = resources.GetObject("Appearance38.Image")
        Appearance40.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnCancel.Appearance = Appearance40
        btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnCancel.HotTrackAppearance = Appearance41
        btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        btnCancel.Location = New System.Drawing.Point(776, 7)
        btnCancel.Name = "btnCancel"
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnCancel.PressedAppearance = Appearance42
        btnCancel.Size = New System.Drawing.Size(94, 28)
        btnCancel.TabIndex = 2
        btnCancel.Text = "&Odustani"
        btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor2 = System.Drawing.Color.DarkGray
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.Image = My.Resources.Resources.Izlaz
        btnClose.Appearance = Appearance43
        btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnClose.HotTrackAppearance = Appearance44
        btnClose.ImageSize = New System.Drawing.Size(20, 20)
        btnClose.Location = New System.Drawing.Point(776, 8)
        btnClose.Name = "btnClose"
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnClose.PressedAppearance = Appearance45
        btnClose.Size = New System.Drawing.Size(94, 28)
        btnClose.TabIndex = 323
        btnClose.Text = "&Zatvori"
        btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor2 = System.Drawing.Color.DarkGray
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.Image = My.Resources.Resources.save
        Appearance46.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnSave.Appearance = Appearance46
        btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnSave.HotTrackAppearance = Appearance47
        btnSave.ImageSize = New System.Drawing.Size(20, 20)
        btnSave.Location = New System.Drawing.Point(677, 7)
        btnSave.Name = "btnSave"
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnSave.PressedAppearance = Appearance48
        btnSave.Size = New System.Drawing.Size(94, 28)
        btnSave.TabIndex = 6
        btnSave.Text = "&Spremi"
        btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor2 = System.Drawing.Color.DarkGray
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.Image = My.Resources.Resources.edit
        Appearance49.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnEdit.Appearance = Appearance49
        btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnEdit.HotTrackAppearance = Appearance50
        btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        btnEdit.Location = New System.Drawing.Point(677, 7)
        btnEdit.Name = "btnEdit"
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        btnEdit.PressedAppearance = Appearance51
        btnEdit.Size = New System.Drawing.Size(94, 28)
        btnEdit.TabIndex = 7
        btnEdit.Text = "&Izmjeni"
        btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SplitContainer1.Location = New System.Drawing.Point(0, 0)
        SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        SplitContainer1.Panel1.Controls.Add(pan1)
        '
        'SplitContainer1.Panel2
        '
        SplitContainer1.Panel2.Controls.Add(pan3)
        SplitContainer1.Size = New System.Drawing.Size(765, 451)
        SplitContainer1.SplitterDistance = 251
        SplitContainer1.TabIndex = 322
        '
        'pan4
        '
        pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        pan4.Controls.Add(btnIzvozSwing)
        pan4.Controls.Add(btnExcel)
        pan4.Controls.Add(btnPrintKolicine)
        pan4.Controls.Add(btnExport)
        pan4.Controls.Add(btnPrintShort)
        pan4.Controls.Add(btnPrint)
        pan4.Controls.Add(btnStorn)
        pan4.Location = New System.Drawing.Point(770, 0)
        pan4.Name = "pan4"
        pan4.Size = New System.Drawing.Size(106, 451)
        pan4.TabIndex = 323
        '
        'btnIzvozSwing
        '
        btnIzvozSwing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnIzvozSwing.Appearance = Appearance52
        btnIzvozSwing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnIzvozSwing.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnIzvozSwing.Cursor = System.Windows.Forms.Cursors.Hand
        btnIzvozSwing.ImageSize = New System.Drawing.Size(20, 20)
        btnIzvozSwing.Location = New System.Drawing.Point(0, 414)
        btnIzvozSwing.Name = "btnIzvozSwing"
        btnIzvozSwing.Size = New System.Drawing.Size(103, 34)
        btnIzvozSwing.TabIndex = 20
        btnIzvozSwing.Text = "Izvoz SWING"
        btnIzvozSwing.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnIzvozSwing.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        btnExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance53.Image = My.Resources.Resources.EXCEL_ICON
        Appearance53.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnExcel.Appearance = Appearance53
        btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        btnExcel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        btnExcel.ImageSize = New System.Drawing.Size(20, 20)
        btnExcel.Location = New System.Drawing.Point(3, 181)
        btnExcel.Name = "btnExcel"
        btnExcel.Size = New System.Drawing.Size(100, 34)
        btnExcel.TabIndex = 14
        btnExcel.Text = "Izvoz excel"
        btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintKolicine
        '
        btnPrintKolicine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance54.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance54.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnPrintKolicine.Appearance = Appearance54
        btnPrintKolicine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnPrintKolicine.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnPrintKolicine.Cursor = System.Windows.Forms.Cursors.Hand
        btnPrintKolicine.ImageSize = New System.Drawing.Size(20, 20)
        btnPrintKolicine.Location = New System.Drawing.Point(3, 75)
        btnPrintKolicine.Name = "btnPrintKolicine"
        btnPrintKolicine.Size = New System.Drawing.Size(100, 34)
        btnPrintKolicine.TabIndex = 13
        btnPrintKolicine.Text = "&Pregled samo količine"
        btnPrintKolicine.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnPrintKolicine.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExport
        '
        btnExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnExport.Appearance = Appearance55
        btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        btnExport.ImageSize = New System.Drawing.Size(20, 20)
        btnExport.Location = New System.Drawing.Point(3, 146)
        btnExport.Name = "btnExport"
        btnExport.Size = New System.Drawing.Size(100, 34)
        btnExport.TabIndex = 12
        btnExport.Text = "Izvezi podatke u datoteku"
        btnExport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintShort
        '
        btnPrintShort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance56.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnPrintShort.Appearance = Appearance56
        btnPrintShort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnPrintShort.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnPrintShort.Cursor = System.Windows.Forms.Cursors.Hand
        btnPrintShort.ImageSize = New System.Drawing.Size(20, 20)
        btnPrintShort.Location = New System.Drawing.Point(3, 39)
        btnPrintShort.Name = "btnPrintShort"
        btnPrintShort.Size = New System.Drawing.Size(100, 34)
        btnPrintShort.TabIndex = 11
        btnPrintShort.Text = "&Pregled bez VPC/MPC"
        btnPrintShort.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnPrintShort.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnStorn
        '
        btnStorn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance57.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnStorn.Appearance = Appearance57
        btnStorn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnStorn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnStorn.Cursor = System.Windows.Forms.Cursors.Hand
        btnStorn.ImageSize = New System.Drawing.Size(20, 20)
        btnStorn.Location = New System.Drawing.Point(3, 111)
        btnStorn.Name = "btnStorn"
        btnStorn.Size = New System.Drawing.Size(100, 34)
        btnStorn.TabIndex = 10
        btnStorn.Text = "Storniraj"
        btnStorn.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnStorn.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panMain
        '
        panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        panMain.Controls.Add(pan4)
        panMain.Controls.Add(SplitContainer1)
        panMain.Location = New System.Drawing.Point(5, 58)
        panMain.Name = "panMain"
        panMain.Size = New System.Drawing.Size(876, 451)
        panMain.TabIndex = 324
        '
        'frm_RM_IZDATNICA_ORIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(pan2)
        Me.Controls.Add(lblTitle)
        Me.Controls.Add(panMain)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_RM_IZDATNICA_ORIG"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        UltraTabPageControl7.ResumeLayout(False)
        UltraTabPageControl7.PerformLayout()
        CType(txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        UltraTabPageControl2.ResumeLayout(False)
        pan5.ResumeLayout(False)
        cmsCoppy.ResumeLayout(False)
        cmsCoppyCancel.ResumeLayout(False)
        CType(dtDateDocument, System.ComponentModel.ISupportInitialize).EndInit()
        pan1.ResumeLayout(False)
        CType(UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        UltraTabControl2.ResumeLayout(False)
        pan3.ResumeLayout(False)
        SplitContainer2.Panel2.ResumeLayout(False)
        CType(SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer2.ResumeLayout(False)
        CType(grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        pan2.ResumeLayout(False)
        SplitContainer1.Panel1.ResumeLayout(False)
        SplitContainer1.Panel2.ResumeLayout(False)
        CType(SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer1.ResumeLayout(False)
        pan4.ResumeLayout(False)
        panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
