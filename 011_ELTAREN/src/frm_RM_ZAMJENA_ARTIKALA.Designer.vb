Partial Class frm_RM_ZAMJENA_ARTIKALA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_ZAMJENA_ARTIKALA))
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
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
        UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        pan5 = New System.Windows.Forms.Panel()
        Label5 = New System.Windows.Forms.Label()
        lblWO = New Infragistics.Win.Misc.UltraLabel()
        cmsCoppy = New System.Windows.Forms.ContextMenuStrip(components)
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
        cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(components)
        KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        lblDateCreated = New Infragistics.Win.Misc.UltraLabel()
        lblSN = New Infragistics.Win.Misc.UltraLabel()
        lblUserCreated = New Infragistics.Win.Misc.UltraLabel()
        statCompany = New System.Windows.Forms.Label()
        btnListaSkladista = New Infragistics.Win.Misc.UltraButton()
        dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Label18 = New System.Windows.Forms.Label()
        lblTitle = New System.Windows.Forms.Label()
        pan1 = New System.Windows.Forms.Panel()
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
        btnRecalculate_PRICES = New Infragistics.Win.Misc.UltraButton()
        btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        btnAutoImport = New Infragistics.Win.Misc.UltraButton()
        btnArticleList = New Infragistics.Win.Misc.UltraButton()
        lblTitle4 = New System.Windows.Forms.Label()
        grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        bwFileSave = New System.ComponentModel.BackgroundWorker()
        pan2 = New System.Windows.Forms.Panel()
        btnCancel = New Infragistics.Win.Misc.UltraButton()
        btnSave = New Infragistics.Win.Misc.UltraButton()
        btnClose = New Infragistics.Win.Misc.UltraButton()
        btnEdit = New Infragistics.Win.Misc.UltraButton()
        SplitContainer1 = New System.Windows.Forms.SplitContainer()
        pan4 = New System.Windows.Forms.Panel()
        btnPrintPreview = New Infragistics.Win.Misc.UltraButton()
        btnExcel = New Infragistics.Win.Misc.UltraButton()
        btnExport = New Infragistics.Win.Misc.UltraButton()
        btnStorn = New Infragistics.Win.Misc.UltraButton()
        panMain = New System.Windows.Forms.Panel()
        bwWORK = New System.ComponentModel.BackgroundWorker()
        ttInfo = New System.Windows.Forms.ToolTip(components)
        UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(components)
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
        SuspendLayout()
        ' 
        ' UltraTabPageControl7
        ' 
        UltraTabPageControl7.Controls.Add(txtDescription)
        UltraTabPageControl7.Location = New System.Drawing.Point(2, 24)
        UltraTabPageControl7.Name = "UltraTabPageControl7"
        UltraTabPageControl7.Size = New System.Drawing.Size(203, 224)
        ' 
        ' txtDescription
        ' 
        txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        txtDescription.Location = New System.Drawing.Point(0, 0)
        txtDescription.MaxLength = 500
        txtDescription.Multiline = True
        txtDescription.Name = "txtDescription"
        txtDescription.Size = New System.Drawing.Size(203, 224)
        txtDescription.TabIndex = 369
        ' 
        ' UltraTabPageControl2
        ' 
        UltraTabPageControl2.Controls.Add(pan5)
        UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTabPageControl2.Size = New System.Drawing.Size(203, 224)
        ' 
        ' pan5
        ' 
        pan5.BackColor = System.Drawing.Color.FromArgb(CByte(190), CByte(214), CByte(235))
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
        pan5.Size = New System.Drawing.Size(203, 224)
        pan5.TabIndex = 322
        ' 
        ' Label5
        ' 
        Label5.AutoEllipsis = True
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label5.Location = New System.Drawing.Point(3, 138)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(87, 22)
        Label5.TabIndex = 386
        Label5.Text = "Radni nalog -SP:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblWO
        ' 
        lblWO.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblWO.Appearance = Appearance1
        lblWO.ContextMenuStrip = cmsCoppy
        lblWO.Location = New System.Drawing.Point(92, 137)
        lblWO.Name = "lblWO"
        lblWO.Size = New System.Drawing.Size(106, 23)
        lblWO.TabIndex = 387
        lblWO.Text = "    "
        ' 
        ' cmsCoppy
        ' 
        cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {KopirajToolStripMenuItem})
        cmsCoppy.Name = "ContextMenuStrip1"
        cmsCoppy.Size = New System.Drawing.Size(112, 26)
        cmsCoppy.Text = "Kopiraj"
        ' 
        ' KopirajToolStripMenuItem
        ' 
        KopirajToolStripMenuItem.AutoToolTip = True
        KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        KopirajToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        KopirajToolStripMenuItem.Text = "Kopiraj"
        ' 
        ' Label2
        ' 
        Label2.AutoEllipsis = True
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label2.Location = New System.Drawing.Point(3, 112)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(87, 22)
        Label2.TabIndex = 384
        Label2.Text = "Prodajni nalog:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblSO
        ' 
        lblSO.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblSO.Appearance = Appearance2
        lblSO.ContextMenuStrip = cmsCoppy
        lblSO.Location = New System.Drawing.Point(92, 111)
        lblSO.Name = "lblSO"
        lblSO.Size = New System.Drawing.Size(106, 23)
        lblSO.TabIndex = 385
        ' 
        ' btnBillList
        ' 
        btnBillList.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Bottom
        btnBillList.Appearance = Appearance3
        btnBillList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnBillList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnBillList.Cursor = System.Windows.Forms.Cursors.Hand
        btnBillList.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnBillList.HotTrackAppearance = Appearance4
        btnBillList.Location = New System.Drawing.Point(174, 83)
        btnBillList.Margin = New System.Windows.Forms.Padding(0)
        btnBillList.Name = "btnBillList"
        btnBillList.ShowOutline = False
        btnBillList.Size = New System.Drawing.Size(26, 24)
        btnBillList.TabIndex = 383
        btnBillList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnBillList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' statUserCreated
        ' 
        statUserCreated.AutoEllipsis = True
        statUserCreated.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        statUserCreated.Location = New System.Drawing.Point(3, 7)
        statUserCreated.Name = "statUserCreated"
        statUserCreated.Size = New System.Drawing.Size(87, 22)
        statUserCreated.TabIndex = 199
        statUserCreated.Text = "Kreirao:"
        statUserCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblStornedDocument
        ' 
        lblStornedDocument.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblStornedDocument.Appearance = Appearance5
        lblStornedDocument.ContextMenuStrip = cmsCoppy
        lblStornedDocument.Location = New System.Drawing.Point(92, 165)
        lblStornedDocument.Name = "lblStornedDocument"
        lblStornedDocument.Size = New System.Drawing.Size(106, 23)
        lblStornedDocument.TabIndex = 375
        ' 
        ' lblStornedByDocument
        ' 
        lblStornedByDocument.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblStornedByDocument.Appearance = Appearance6
        lblStornedByDocument.ContextMenuStrip = cmsCoppy
        lblStornedByDocument.Location = New System.Drawing.Point(92, 191)
        lblStornedByDocument.Name = "lblStornedByDocument"
        lblStornedByDocument.Size = New System.Drawing.Size(106, 23)
        lblStornedByDocument.TabIndex = 377
        ' 
        ' btnSNList
        ' 
        btnSNList.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Bottom
        btnSNList.Appearance = Appearance7
        btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnSNList.HotTrackAppearance = Appearance8
        btnSNList.Location = New System.Drawing.Point(174, 58)
        btnSNList.Margin = New System.Windows.Forms.Padding(0)
        btnSNList.Name = "btnSNList"
        btnSNList.ShowOutline = False
        btnSNList.Size = New System.Drawing.Size(26, 24)
        btnSNList.TabIndex = 382
        btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' Label3
        ' 
        Label3.AutoEllipsis = True
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label3.Location = New System.Drawing.Point(3, 88)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(87, 22)
        Label3.TabIndex = 379
        Label3.Text = "Račun:"
        ' 
        ' Label4
        ' 
        Label4.AutoEllipsis = True
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label4.Location = New System.Drawing.Point(2, 191)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(87, 29)
        Label4.TabIndex = 376
        Label4.Text = "Storniran dokumentom:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' statDateCreated
        ' 
        statDateCreated.AutoEllipsis = True
        statDateCreated.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        statDateCreated.Location = New System.Drawing.Point(3, 34)
        statDateCreated.Name = "statDateCreated"
        statDateCreated.Size = New System.Drawing.Size(87, 22)
        statDateCreated.TabIndex = 201
        statDateCreated.Text = "Datum kreiranja:"
        statDateCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label1
        ' 
        Label1.AutoEllipsis = True
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label1.Location = New System.Drawing.Point(3, 163)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(87, 26)
        Label1.TabIndex = 374
        Label1.Text = "Storno dokumenta:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' Label10
        ' 
        Label10.AutoEllipsis = True
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label10.Location = New System.Drawing.Point(3, 63)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(87, 22)
        Label10.TabIndex = 378
        Label10.Text = "Radni nalog:"
        ' 
        ' lblBill
        ' 
        lblBill.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblBill.Appearance = Appearance9
        lblBill.ContextMenuStrip = cmsCoppyCancel
        lblBill.Location = New System.Drawing.Point(92, 85)
        lblBill.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        lblBill.Name = "lblBill"
        lblBill.Size = New System.Drawing.Size(80, 23)
        lblBill.TabIndex = 381
        ' 
        ' cmsCoppyCancel
        ' 
        cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {KopirajToolStripMenuItem2, CancelToolStripMenuItem})
        cmsCoppyCancel.Name = "ContextMenuStrip1"
        cmsCoppyCancel.Size = New System.Drawing.Size(112, 48)
        cmsCoppyCancel.Text = "Kopiraj"
        ' 
        ' KopirajToolStripMenuItem2
        ' 
        KopirajToolStripMenuItem2.AutoToolTip = True
        KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        KopirajToolStripMenuItem2.Text = "Kopiraj"
        ' 
        ' CancelToolStripMenuItem
        ' 
        CancelToolStripMenuItem.AutoToolTip = True
        CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        CancelToolStripMenuItem.Text = "Poništi"
        ' 
        ' lblDateCreated
        ' 
        lblDateCreated.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblDateCreated.Appearance = Appearance10
        lblDateCreated.ContextMenuStrip = cmsCoppy
        lblDateCreated.Location = New System.Drawing.Point(92, 33)
        lblDateCreated.Name = "lblDateCreated"
        lblDateCreated.Size = New System.Drawing.Size(106, 23)
        lblDateCreated.TabIndex = 373
        ' 
        ' lblSN
        ' 
        lblSN.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblSN.Appearance = Appearance11
        lblSN.ContextMenuStrip = cmsCoppyCancel
        lblSN.Location = New System.Drawing.Point(92, 59)
        lblSN.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        lblSN.Name = "lblSN"
        lblSN.Size = New System.Drawing.Size(80, 23)
        lblSN.TabIndex = 380
        ' 
        ' lblUserCreated
        ' 
        lblUserCreated.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblUserCreated.Appearance = Appearance12
        lblUserCreated.ContextMenuStrip = cmsCoppy
        lblUserCreated.Location = New System.Drawing.Point(92, 7)
        lblUserCreated.Name = "lblUserCreated"
        lblUserCreated.Size = New System.Drawing.Size(106, 23)
        lblUserCreated.TabIndex = 372
        ' 
        ' statCompany
        ' 
        statCompany.AutoEllipsis = True
        statCompany.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        statCompany.Location = New System.Drawing.Point(6, 66)
        statCompany.Name = "statCompany"
        statCompany.Size = New System.Drawing.Size(87, 22)
        statCompany.TabIndex = 13
        statCompany.Text = "Skladište:"
        statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' btnListaSkladista
        ' 
        btnListaSkladista.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Bottom
        btnListaSkladista.Appearance = Appearance13
        btnListaSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnListaSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnListaSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        btnListaSkladista.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListaSkladista.HotTrackAppearance = Appearance14
        btnListaSkladista.Location = New System.Drawing.Point(187, 66)
        btnListaSkladista.Margin = New System.Windows.Forms.Padding(0)
        btnListaSkladista.Name = "btnListaSkladista"
        btnListaSkladista.ShowOutline = False
        btnListaSkladista.Size = New System.Drawing.Size(26, 24)
        btnListaSkladista.TabIndex = 0
        btnListaSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnListaSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' dtDateDocument
        ' 
        dtDateDocument.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance15.BackColor = System.Drawing.Color.LemonChiffon
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.ForeColor = System.Drawing.Color.Black
        dtDateDocument.Appearance = Appearance15
        dtDateDocument.AutoSize = False
        dtDateDocument.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        dtDateDocument.DateButtons.Add(DateButton1)
        dtDateDocument.Format = "dd.MM.yyyy. HH:mm"
        dtDateDocument.Location = New System.Drawing.Point(95, 95)
        dtDateDocument.Name = "dtDateDocument"
        dtDateDocument.NonAutoSizeHeight = 21
        dtDateDocument.Size = New System.Drawing.Size(119, 27)
        dtDateDocument.TabIndex = 4
        dtDateDocument.Value = New Date(2013, 2, 14, 7, 22, 5, 0)
        ' 
        ' Label18
        ' 
        Label18.AutoEllipsis = True
        Label18.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label18.Location = New System.Drawing.Point(6, 93)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(87, 28)
        Label18.TabIndex = 6
        Label18.Text = "Datum dokumenta:"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblTitle
        ' 
        lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        lblTitle.AutoEllipsis = True
        lblTitle.BackColor = System.Drawing.Color.FromArgb(CByte(36), CByte(77), CByte(113))
        lblTitle.ContextMenuStrip = cmsCoppy
        lblTitle.Font = New System.Drawing.Font("Tahoma", 24F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        lblTitle.ForeColor = System.Drawing.Color.White
        lblTitle.Location = New System.Drawing.Point(5, 5)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New System.Drawing.Size(975, 50)
        lblTitle.TabIndex = 0
        lblTitle.Text = "ZAMJENA ARTIKALA br:  25286700012"
        lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' pan1
        ' 
        pan1.BackColor = System.Drawing.Color.FromArgb(CByte(190), CByte(214), CByte(235))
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
        pan1.Size = New System.Drawing.Size(219, 381)
        pan1.TabIndex = 1
        ' 
        ' UltraTabControl2
        ' 
        UltraTabControl2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance16.BackColor = System.Drawing.Color.SteelBlue
        Appearance16.ForeColor = System.Drawing.Color.White
        UltraTabControl2.Appearance = Appearance16
        UltraTabControl2.Controls.Add(UltraTabSharedControlsPage5)
        UltraTabControl2.Controls.Add(UltraTabSharedControlsPage6)
        UltraTabControl2.Controls.Add(UltraTabSharedControlsPage7)
        UltraTabControl2.Controls.Add(UltraTabPageControl7)
        UltraTabControl2.Controls.Add(UltraTabPageControl2)
        UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold)
        UltraTabControl2.Location = New System.Drawing.Point(7, 126)
        UltraTabControl2.Name = "UltraTabControl2"
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CByte(36), CByte(77), CByte(113))
        Appearance17.ForeColor = System.Drawing.Color.White
        UltraTabControl2.SelectedTabAppearance = Appearance17
        UltraTabControl2.SharedControlsPage = UltraTabSharedControlsPage5
        UltraTabControl2.Size = New System.Drawing.Size(207, 250)
        UltraTabControl2.TabIndex = 325
        UltraTab6.Key = "BASE"
        UltraTab6.TabPage = UltraTabPageControl7
        UltraTab6.Text = "NAPOMENA"
        UltraTab7.Key = "INTERNA"
        UltraTab7.TabPage = UltraTabPageControl2
        UltraTab7.Text = "OSTALO"
        UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7})
        UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' UltraTabSharedControlsPage5
        ' 
        UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        UltraTabSharedControlsPage5.Size = New System.Drawing.Size(203, 224)
        ' 
        ' UltraTabSharedControlsPage6
        ' 
        UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        UltraTabSharedControlsPage6.Size = New System.Drawing.Size(842, 204)
        ' 
        ' UltraTabSharedControlsPage7
        ' 
        UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        UltraTabSharedControlsPage7.Size = New System.Drawing.Size(842, 204)
        ' 
        ' lblDocLabel
        ' 
        lblDocLabel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblDocLabel.Appearance = Appearance18
        lblDocLabel.ContextMenuStrip = cmsCoppy
        lblDocLabel.Font = New System.Drawing.Font("Tahoma", 11.25F, System.Drawing.FontStyle.Bold)
        lblDocLabel.Location = New System.Drawing.Point(95, 34)
        lblDocLabel.Name = "lblDocLabel"
        lblDocLabel.Size = New System.Drawing.Size(117, 27)
        lblDocLabel.TabIndex = 371
        ' 
        ' lblSKLADISTA
        ' 
        lblSKLADISTA.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Bottom
        lblSKLADISTA.Appearance = Appearance19
        lblSKLADISTA.ContextMenuStrip = cmsCoppy
        lblSKLADISTA.Location = New System.Drawing.Point(95, 64)
        lblSKLADISTA.Name = "lblSKLADISTA"
        lblSKLADISTA.Size = New System.Drawing.Size(89, 27)
        lblSKLADISTA.TabIndex = 370
        ' 
        ' Label6
        ' 
        Label6.AutoEllipsis = True
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Label6.Location = New System.Drawing.Point(6, 31)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(87, 28)
        Label6.TabIndex = 312
        Label6.Text = "Broj dokumenta:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' lblTitle1
        ' 
        lblTitle1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        lblTitle1.AutoEllipsis = True
        lblTitle1.BackColor = System.Drawing.Color.FromArgb(CByte(36), CByte(77), CByte(113))
        lblTitle1.Font = New System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(238))
        lblTitle1.ForeColor = System.Drawing.Color.White
        lblTitle1.Location = New System.Drawing.Point(6, 6)
        lblTitle1.Name = "lblTitle1"
        lblTitle1.Size = New System.Drawing.Size(208, 20)
        lblTitle1.TabIndex = 308
        lblTitle1.Text = "OSNOVNI PODACI"
        lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' pan3
        ' 
        pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        pan3.BackColor = System.Drawing.Color.FromArgb(CByte(190), CByte(214), CByte(235))
        pan3.Controls.Add(SplitContainer2)
        pan3.Dock = System.Windows.Forms.DockStyle.Fill
        pan3.Location = New System.Drawing.Point(0, 0)
        pan3.Name = "pan3"
        pan3.Size = New System.Drawing.Size(642, 381)
        pan3.TabIndex = 2
        ' 
        ' SplitContainer2
        ' 
        SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        SplitContainer2.Location = New System.Drawing.Point(0, 0)
        SplitContainer2.Name = "SplitContainer2"
        SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        SplitContainer2.Panel1Collapsed = True
        ' 
        ' SplitContainer2.Panel2
        ' 
        SplitContainer2.Panel2.Controls.Add(btnRecalculate_PRICES)
        SplitContainer2.Panel2.Controls.Add(btnGridSettings)
        SplitContainer2.Panel2.Controls.Add(btnAutoImport)
        SplitContainer2.Panel2.Controls.Add(btnArticleList)
        SplitContainer2.Panel2.Controls.Add(lblTitle4)
        SplitContainer2.Panel2.Controls.Add(grdStavke)
        SplitContainer2.Size = New System.Drawing.Size(642, 381)
        SplitContainer2.SplitterDistance = 144
        SplitContainer2.TabIndex = 4
        ' 
        ' btnRecalculate_PRICES
        ' 
        btnRecalculate_PRICES.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance20.Image = My.Resources.Resources.RECALCULATE
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Bottom
        btnRecalculate_PRICES.Appearance = Appearance20
        btnRecalculate_PRICES.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnRecalculate_PRICES.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnRecalculate_PRICES.Cursor = System.Windows.Forms.Cursors.Hand
        btnRecalculate_PRICES.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnRecalculate_PRICES.HotTrackAppearance = Appearance21
        btnRecalculate_PRICES.Location = New System.Drawing.Point(529, 2)
        btnRecalculate_PRICES.Margin = New System.Windows.Forms.Padding(0)
        btnRecalculate_PRICES.Name = "btnRecalculate_PRICES"
        btnRecalculate_PRICES.ShowOutline = False
        btnRecalculate_PRICES.Size = New System.Drawing.Size(26, 24)
        btnRecalculate_PRICES.TabIndex = 691
        btnRecalculate_PRICES.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnRecalculate_PRICES.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnGridSettings
        ' 
        btnGridSettings.AcceptsFocus = False
        btnGridSettings.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance22.Image = My.Resources.Resources.Settings
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Bottom
        btnGridSettings.Appearance = Appearance22
        btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnGridSettings.HotTrackAppearance = Appearance23
        btnGridSettings.Location = New System.Drawing.Point(613, 2)
        btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        btnGridSettings.Name = "btnGridSettings"
        btnGridSettings.ShowOutline = False
        btnGridSettings.Size = New System.Drawing.Size(26, 24)
        btnGridSettings.TabIndex = 326
        btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnAutoImport
        ' 
        btnAutoImport.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance24.Image = My.Resources.Resources.IMPORT
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Bottom
        btnAutoImport.Appearance = Appearance24
        btnAutoImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnAutoImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnAutoImport.Cursor = System.Windows.Forms.Cursors.Hand
        btnAutoImport.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnAutoImport.HotTrackAppearance = Appearance25
        btnAutoImport.Location = New System.Drawing.Point(557, 2)
        btnAutoImport.Margin = New System.Windows.Forms.Padding(0)
        btnAutoImport.Name = "btnAutoImport"
        btnAutoImport.ShowOutline = False
        btnAutoImport.Size = New System.Drawing.Size(26, 24)
        btnAutoImport.TabIndex = 10
        btnAutoImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnAutoImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnArticleList
        ' 
        btnArticleList.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Appearance26.Image = My.Resources.Resources.LIST
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Bottom
        btnArticleList.Appearance = Appearance26
        btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnArticleList.HotTrackAppearance = Appearance27
        btnArticleList.Location = New System.Drawing.Point(585, 2)
        btnArticleList.Margin = New System.Windows.Forms.Padding(0)
        btnArticleList.Name = "btnArticleList"
        btnArticleList.ShowOutline = False
        btnArticleList.Size = New System.Drawing.Size(26, 24)
        btnArticleList.TabIndex = 8
        btnArticleList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnArticleList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' lblTitle4
        ' 
        lblTitle4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        lblTitle4.AutoEllipsis = True
        lblTitle4.BackColor = System.Drawing.Color.FromArgb(CByte(36), CByte(77), CByte(113))
        lblTitle4.Font = New System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(238))
        lblTitle4.ForeColor = System.Drawing.Color.White
        lblTitle4.Location = New System.Drawing.Point(4, 5)
        lblTitle4.Name = "lblTitle4"
        lblTitle4.Size = New System.Drawing.Size(522, 20)
        lblTitle4.TabIndex = 0
        lblTitle4.Text = "STAVKE"
        lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' 
        ' grdStavke
        ' 
        grdStavke.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CByte(221), CByte(234), CByte(244))
        grdStavke.DisplayLayout.Appearance = Appearance28
        grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        grdStavke.Location = New System.Drawing.Point(3, 28)
        grdStavke.Name = "grdStavke"
        grdStavke.Size = New System.Drawing.Size(634, 351)
        grdStavke.TabIndex = 1
        ' 
        ' pan2
        ' 
        pan2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        pan2.BackColor = System.Drawing.Color.FromArgb(CByte(190), CByte(214), CByte(235))
        pan2.Controls.Add(btnCancel)
        pan2.Controls.Add(btnClose)
        pan2.Controls.Add(btnEdit)
        pan2.Controls.Add(btnSave)
        pan2.Location = New System.Drawing.Point(5, 443)
        pan2.Name = "pan2"
        pan2.Size = New System.Drawing.Size(975, 45)
        pan2.TabIndex = 321
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Appearance29.BackColor2 = System.Drawing.Color.DarkGray
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        Appearance29.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnCancel.Appearance = Appearance29
        btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnCancel.HotTrackAppearance = Appearance30
        btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        btnCancel.Location = New System.Drawing.Point(876, 7)
        btnCancel.Name = "btnCancel"
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnCancel.PressedAppearance = Appearance31
        btnCancel.Size = New System.Drawing.Size(94, 28)
        btnCancel.TabIndex = 2
        btnCancel.Text = "&Odustani"
        btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnSave
        ' 
        btnSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Appearance32.BackColor2 = System.Drawing.Color.DarkGray
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.Image = My.Resources.Resources.save
        Appearance32.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnSave.Appearance = Appearance32
        btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnSave.HotTrackAppearance = Appearance33
        btnSave.ImageSize = New System.Drawing.Size(20, 20)
        btnSave.Location = New System.Drawing.Point(776, 7)
        btnSave.Name = "btnSave"
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnSave.PressedAppearance = Appearance34
        btnSave.Size = New System.Drawing.Size(94, 28)
        btnSave.TabIndex = 6
        btnSave.Text = "&Spremi"
        btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Appearance35.BackColor2 = System.Drawing.Color.DarkGray
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.Image = My.Resources.Resources.Izlaz
        btnClose.Appearance = Appearance35
        btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        btnClose.Font = New System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(238))
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnClose.HotTrackAppearance = Appearance36
        btnClose.ImageSize = New System.Drawing.Size(20, 20)
        btnClose.Location = New System.Drawing.Point(876, 8)
        btnClose.Name = "btnClose"
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnClose.PressedAppearance = Appearance37
        btnClose.Size = New System.Drawing.Size(94, 28)
        btnClose.TabIndex = 323
        btnClose.Text = "&Zatvori"
        btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnEdit
        ' 
        btnEdit.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Appearance38.BackColor2 = System.Drawing.Color.DarkGray
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.Image = My.Resources.Resources.edit
        Appearance38.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnEdit.Appearance = Appearance38
        btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnEdit.HotTrackAppearance = Appearance39
        btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        btnEdit.Location = New System.Drawing.Point(776, 7)
        btnEdit.Name = "btnEdit"
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnEdit.PressedAppearance = Appearance40
        btnEdit.Size = New System.Drawing.Size(94, 28)
        btnEdit.TabIndex = 7
        btnEdit.Text = "&Izmjeni"
        btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' SplitContainer1
        ' 
        SplitContainer1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        SplitContainer1.Location = New System.Drawing.Point(0, 0)
        SplitContainer1.Name = "SplitContainer1"
        ' 
        ' SplitContainer1.Panel1
        ' 
        SplitContainer1.Panel1.Controls.Add(pan1)
        ' 
        ' SplitContainer1.Panel2
        ' 
        SplitContainer1.Panel2.Controls.Add(pan3)
        SplitContainer1.Size = New System.Drawing.Size(865, 381)
        SplitContainer1.SplitterDistance = 219
        SplitContainer1.TabIndex = 322
        ' 
        ' pan4
        ' 
        pan4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        pan4.Controls.Add(btnPrintPreview)
        pan4.Controls.Add(btnExcel)
        pan4.Controls.Add(btnExport)
        pan4.Controls.Add(btnStorn)
        pan4.Location = New System.Drawing.Point(869, 0)
        pan4.Name = "pan4"
        pan4.Size = New System.Drawing.Size(106, 381)
        pan4.TabIndex = 323
        ' 
        ' btnPrintPreview
        ' 
        btnPrintPreview.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance41.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance41.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnPrintPreview.Appearance = Appearance41
        btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
        btnPrintPreview.ImageSize = New System.Drawing.Size(20, 20)
        btnPrintPreview.Location = New System.Drawing.Point(3, 4)
        btnPrintPreview.Name = "btnPrintPreview"
        btnPrintPreview.Size = New System.Drawing.Size(100, 34)
        btnPrintPreview.TabIndex = 15
        btnPrintPreview.Text = "&Pregled dokumenta"
        btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnExcel
        ' 
        btnExcel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance42.Image = My.Resources.Resources.EXCEL_ICON
        Appearance42.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnExcel.Appearance = Appearance42
        btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        btnExcel.Font = New System.Drawing.Font("Tahoma", 8.25F)
        btnExcel.ImageSize = New System.Drawing.Size(20, 20)
        btnExcel.Location = New System.Drawing.Point(3, 109)
        btnExcel.Name = "btnExcel"
        btnExcel.Size = New System.Drawing.Size(100, 34)
        btnExcel.TabIndex = 14
        btnExcel.Text = "Izvoz excel"
        btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnExport
        ' 
        btnExport.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance43.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnExport.Appearance = Appearance43
        btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        btnExport.ImageSize = New System.Drawing.Size(20, 20)
        btnExport.Location = New System.Drawing.Point(3, 74)
        btnExport.Name = "btnExport"
        btnExport.Size = New System.Drawing.Size(100, 34)
        btnExport.TabIndex = 12
        btnExport.Text = "Izvezi podatke u datoteku"
        btnExport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnStorn
        ' 
        btnStorn.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Appearance44.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        btnStorn.Appearance = Appearance44
        btnStorn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        btnStorn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnStorn.Cursor = System.Windows.Forms.Cursors.Hand
        btnStorn.ImageSize = New System.Drawing.Size(20, 20)
        btnStorn.Location = New System.Drawing.Point(3, 39)
        btnStorn.Name = "btnStorn"
        btnStorn.Size = New System.Drawing.Size(100, 34)
        btnStorn.TabIndex = 10
        btnStorn.Text = "Storniraj"
        btnStorn.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        btnStorn.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' panMain
        ' 
        panMain.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        panMain.Controls.Add(pan4)
        panMain.Controls.Add(SplitContainer1)
        panMain.Location = New System.Drawing.Point(5, 58)
        panMain.Name = "panMain"
        panMain.Size = New System.Drawing.Size(975, 381)
        panMain.TabIndex = 324
        ' 
        ' frm_RM_ZAMJENA_ARTIKALA
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(984, 492)
        Controls.Add(pan2)
        Controls.Add(lblTitle)
        Controls.Add(panMain)
        KeyPreview = True
        MinimizeBox = False
        Name = "frm_RM_ZAMJENA_ARTIKALA"
        ShowIcon = False
        ShowInTaskbar = True
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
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
        ResumeLayout(False)
    End Sub
End Class
