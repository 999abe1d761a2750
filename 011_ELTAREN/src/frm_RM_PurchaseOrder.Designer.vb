Partial Class frm_RM_PurchaseOrder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_PurchaseOrder))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton8 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan5 = New System.Windows.Forms.Panel()
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton()
        Me.lblSN = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblWO = New Infragistics.Win.Misc.UltraLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.statDateCreated = New System.Windows.Forms.Label()
        Me.lblDateCreated = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblUserCreated = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.statUserCreated = New System.Windows.Forms.Label()
        Me.statCompany = New System.Windows.Forms.Label()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.dtOrderDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.statContact = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSO_LABELA = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserResponsable = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.btnListStatusi = New Infragistics.Win.Misc.UltraButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.dtDatePlanedEnd = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.panPN = New System.Windows.Forms.Panel()
        Me.lblPovratnaNaknada = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton()
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNetto = New System.Windows.Forms.Label()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblPDV = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnPrintPreviewOrder = New Infragistics.Win.Misc.UltraButton()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnSendMailQuery = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPreviewQuery = New Infragistics.Win.Misc.UltraButton()
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrimka = New Infragistics.Win.Misc.UltraButton()
        Me.btnSkladisniDokumenti = New Infragistics.Win.Misc.UltraButton()
        Me.btnSendMailOrder = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
        Me.lbl_DOC_MV_Type = New System.Windows.Forms.Label()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.pan5.SuspendLayout()
        Me.cmsCoppy.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        CType(Me.dtOrderDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        CType(Me.txtNaziv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        CType(Me.dtDatePlanedEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan3.SuspendLayout()
        Me.panPN.SuspendLayout()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan4.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.txtDescription)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(227, 102)
        '
        'txtDescription
        '
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(0, 0)
        Me.txtDescription.MaxLength = 1250
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(227, 102)
        Me.txtDescription.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.pan5)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(227, 102)
        '
        'pan5
        '
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan5.Controls.Add(Me.btnSNList)
        Me.pan5.Controls.Add(Me.lblSN)
        Me.pan5.Controls.Add(Me.Label4)
        Me.pan5.Controls.Add(Me.lblWO)
        Me.pan5.Controls.Add(Me.Label12)
        Me.pan5.Controls.Add(Me.statDateCreated)
        Me.pan5.Controls.Add(Me.lblDateCreated)
        Me.pan5.Controls.Add(Me.lblUserCreated)
        Me.pan5.Controls.Add(Me.lblPonuda)
        Me.pan5.Controls.Add(Me.Label10)
        Me.pan5.Controls.Add(Me.statUserCreated)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(227, 102)
        Me.pan5.TabIndex = 322
        '
        'btnSNList
        '
        Me.btnSNList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSNList.Appearance = Appearance1
        Me.btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSNList.HotTrackAppearance = Appearance2
        Me.btnSNList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSNList.Location = New System.Drawing.Point(189, 41)
        Me.btnSNList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSNList.Name = "btnSNList"
        Me.btnSNList.ShowOutline = False
        Me.btnSNList.Size = New System.Drawing.Size(30, 30)
        Me.btnSNList.TabIndex = 384
        Me.btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSN
        '
        Me.lblSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblSN.Appearance = Appearance3
        Me.lblSN.ContextMenuStrip = Me.cmsCoppy
        Me.lblSN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSN.Location = New System.Drawing.Point(98, 40)
        Me.lblSN.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(88, 30)
        Me.lblSN.TabIndex = 382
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
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 30)
        Me.Label4.TabIndex = 381
        Me.Label4.Text = "Nalog:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWO
        '
        Me.lblWO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblWO.Appearance = Appearance4
        Me.lblWO.ContextMenuStrip = Me.cmsCoppy
        Me.lblWO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWO.Location = New System.Drawing.Point(98, 72)
        Me.lblWO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblWO.Name = "lblWO"
        Me.lblWO.Size = New System.Drawing.Size(121, 30)
        Me.lblWO.TabIndex = 380
        '
        'Label12
        '
        Me.Label12.AutoEllipsis = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 30)
        Me.Label12.TabIndex = 379
        Me.Label12.Text = "Nalog - SP:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statDateCreated
        '
        Me.statDateCreated.AutoEllipsis = True
        Me.statDateCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateCreated.Location = New System.Drawing.Point(4, 105)
        Me.statDateCreated.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statDateCreated.Name = "statDateCreated"
        Me.statDateCreated.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDateCreated.Size = New System.Drawing.Size(86, 30)
        Me.statDateCreated.TabIndex = 377
        Me.statDateCreated.Text = "Datum kreiranja:"
        Me.statDateCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateCreated
        '
        Me.lblDateCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblDateCreated.Appearance = Appearance5
        Me.lblDateCreated.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblDateCreated.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDateCreated.Location = New System.Drawing.Point(98, 104)
        Me.lblDateCreated.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(121, 30)
        Me.lblDateCreated.TabIndex = 378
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
        'lblUserCreated
        '
        Me.lblUserCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblUserCreated.Appearance = Appearance6
        Me.lblUserCreated.ContextMenuStrip = Me.cmsCoppy
        Me.lblUserCreated.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUserCreated.Location = New System.Drawing.Point(98, 136)
        Me.lblUserCreated.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserCreated.Name = "lblUserCreated"
        Me.lblUserCreated.Size = New System.Drawing.Size(121, 30)
        Me.lblUserCreated.TabIndex = 356
        '
        'lblPonuda
        '
        Me.lblPonuda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblPonuda.Appearance = Appearance7
        Me.lblPonuda.ContextMenuStrip = Me.cmsCoppy
        Me.lblPonuda.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPonuda.Location = New System.Drawing.Point(98, 8)
        Me.lblPonuda.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPonuda.Name = "lblPonuda"
        Me.lblPonuda.Size = New System.Drawing.Size(121, 30)
        Me.lblPonuda.TabIndex = 358
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 30)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Ponuda:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statUserCreated
        '
        Me.statUserCreated.AutoEllipsis = True
        Me.statUserCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statUserCreated.Location = New System.Drawing.Point(5, 136)
        Me.statUserCreated.Name = "statUserCreated"
        Me.statUserCreated.Size = New System.Drawing.Size(86, 30)
        Me.statUserCreated.TabIndex = 199
        Me.statUserCreated.Text = "Kreirao:"
        Me.statUserCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statCompany
        '
        Me.statCompany.AutoEllipsis = True
        Me.statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statCompany.Location = New System.Drawing.Point(6, 127)
        Me.statCompany.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statCompany.Name = "statCompany"
        Me.statCompany.Size = New System.Drawing.Size(86, 30)
        Me.statCompany.TabIndex = 13
        Me.statCompany.Text = "Firma:"
        Me.statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance8
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance9
        Me.btnListContacts.Location = New System.Drawing.Point(205, 157)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(35, 30)
        Me.btnListContacts.TabIndex = 4
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtOrderDate
        '
        Me.dtOrderDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.LemonChiffon
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.dtOrderDate.Appearance = Appearance10
        Me.dtOrderDate.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtOrderDate.DateButtons.Add(DateButton1)
        Me.dtOrderDate.Location = New System.Drawing.Point(95, 224)
        Me.dtOrderDate.Name = "dtOrderDate"
        Me.dtOrderDate.NonAutoSizeHeight = 21
        Me.dtOrderDate.Size = New System.Drawing.Size(145, 21)
        Me.dtOrderDate.TabIndex = 6
        Me.dtOrderDate.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 220)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 30)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Datum naloga:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance11
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance12
        Me.btnListComp.Location = New System.Drawing.Point(205, 126)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(35, 30)
        Me.btnListComp.TabIndex = 3
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statContact
        '
        Me.statContact.AutoEllipsis = True
        Me.statContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statContact.Location = New System.Drawing.Point(6, 158)
        Me.statContact.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statContact.Name = "statContact"
        Me.statContact.Size = New System.Drawing.Size(86, 30)
        Me.statContact.TabIndex = 14
        Me.statContact.Text = "Kontakt:"
        Me.statContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblTitle.Size = New System.Drawing.Size(800, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Narudžba dobavljaču br:  25286700012"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.txtNaziv)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblStatus)
        Me.pan1.Controls.Add(Me.lblSO_LABELA)
        Me.pan1.Controls.Add(Me.lblUserResponsable)
        Me.pan1.Controls.Add(Me.UltraTabControl2)
        Me.pan1.Controls.Add(Me.btnListStatusi)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.btnListUsers)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.statCompany)
        Me.pan1.Controls.Add(Me.statContact)
        Me.pan1.Controls.Add(Me.dtOrderDate)
        Me.pan1.Controls.Add(Me.dtDatePlanedEnd)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(245, 417)
        Me.pan1.TabIndex = 0
        '
        'txtNaziv
        '
        Me.txtNaziv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNaziv.AutoSize = False
        Me.txtNaziv.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNaziv.Location = New System.Drawing.Point(95, 66)
        Me.txtNaziv.MaxLength = 70
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(145, 27)
        Me.txtNaziv.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance13
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(95, 126)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(107, 30)
        Me.lblCompany.TabIndex = 368
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance14.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance14
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.Location = New System.Drawing.Point(95, 157)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(107, 30)
        Me.lblContact.TabIndex = 367
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblStatus.Appearance = Appearance15
        Me.lblStatus.ContextMenuStrip = Me.cmsCoppy
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(95, 188)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(107, 30)
        Me.lblStatus.TabIndex = 366
        '
        'lblSO_LABELA
        '
        Me.lblSO_LABELA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblSO_LABELA.Appearance = Appearance16
        Me.lblSO_LABELA.ContextMenuStrip = Me.cmsCoppy
        Me.lblSO_LABELA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSO_LABELA.Location = New System.Drawing.Point(95, 34)
        Me.lblSO_LABELA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSO_LABELA.Name = "lblSO_LABELA"
        Me.lblSO_LABELA.Size = New System.Drawing.Size(145, 30)
        Me.lblSO_LABELA.TabIndex = 0
        '
        'lblUserResponsable
        '
        Me.lblUserResponsable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance17.TextVAlignAsString = "Middle"
        Me.lblUserResponsable.Appearance = Appearance17
        Me.lblUserResponsable.ContextMenuStrip = Me.cmsCoppy
        Me.lblUserResponsable.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUserResponsable.Location = New System.Drawing.Point(95, 95)
        Me.lblUserResponsable.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserResponsable.Name = "lblUserResponsable"
        Me.lblUserResponsable.Size = New System.Drawing.Size(107, 30)
        Me.lblUserResponsable.TabIndex = 364
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.SteelBlue
        Appearance18.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.Appearance = Appearance18
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.UltraTabControl2.Location = New System.Drawing.Point(7, 284)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance19.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.SelectedTabAppearance = Appearance19
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage5
        Me.UltraTabControl2.Size = New System.Drawing.Size(231, 128)
        Me.UltraTabControl2.TabIndex = 9
        UltraTab6.Key = "BASE"
        UltraTab6.TabPage = Me.UltraTabPageControl7
        UltraTab6.Text = "NAPOMENA"
        UltraTab7.Key = "INTERNA"
        UltraTab7.TabPage = Me.UltraTabPageControl2
        UltraTab7.Text = "OSTALO"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7})
        Me.UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(227, 102)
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
        'btnListStatusi
        '
        Me.btnListStatusi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListStatusi.Appearance = Appearance20
        Me.btnListStatusi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListStatusi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnListStatusi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListStatusi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListStatusi.HotTrackAppearance = Appearance21
        Me.btnListStatusi.Location = New System.Drawing.Point(205, 188)
        Me.btnListStatusi.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListStatusi.Name = "btnListStatusi"
        Me.btnListStatusi.ShowOutline = False
        Me.btnListStatusi.Size = New System.Drawing.Size(35, 30)
        Me.btnListStatusi.TabIndex = 5
        Me.btnListStatusi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListStatusi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 189)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 30)
        Me.Label8.TabIndex = 324
        Me.Label8.Text = "Status:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance22
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance23
        Me.btnListUsers.Location = New System.Drawing.Point(205, 95)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(35, 30)
        Me.btnListUsers.TabIndex = 2
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 96)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 30)
        Me.Label5.TabIndex = 321
        Me.Label5.Text = "Odg. korisnik:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 65)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 30)
        Me.Label3.TabIndex = 318
        Me.Label3.Text = "Naziv:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 251)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 30)
        Me.Label2.TabIndex = 314
        Me.Label2.Text = "Rok isporuke:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 34)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 30)
        Me.Label6.TabIndex = 312
        Me.Label6.Text = "Broj naloga:"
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
        Me.lblTitle1.Size = New System.Drawing.Size(234, 22)
        Me.lblTitle1.TabIndex = 308
        Me.lblTitle1.Text = "OSNOVNI PODACI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtDatePlanedEnd
        '
        Me.dtDatePlanedEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.LemonChiffon
        Appearance24.FontData.BoldAsString = "False"
        Appearance24.ForeColor = System.Drawing.Color.Black
        Me.dtDatePlanedEnd.Appearance = Appearance24
        Me.dtDatePlanedEnd.BackColor = System.Drawing.Color.LemonChiffon
        DateButton8.Caption = "Danas"
        Me.dtDatePlanedEnd.DateButtons.Add(DateButton8)
        Me.dtDatePlanedEnd.Location = New System.Drawing.Point(95, 251)
        Me.dtDatePlanedEnd.Name = "dtDatePlanedEnd"
        Me.dtDatePlanedEnd.NonAutoSizeHeight = 21
        Me.dtDatePlanedEnd.Size = New System.Drawing.Size(145, 21)
        Me.dtDatePlanedEnd.TabIndex = 7
        Me.dtDatePlanedEnd.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        '
        'btnCoppy
        '
        Me.btnCoppy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.Image = My.Resources.Resources.DUPLICATE1
        Appearance25.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCoppy.Appearance = Appearance25
        Me.btnCoppy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCoppy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnCoppy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCoppy.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCoppy.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCoppy.Location = New System.Drawing.Point(2, 337)
        Me.btnCoppy.Name = "btnCoppy"
        Me.btnCoppy.Size = New System.Drawing.Size(100, 34)
        Me.btnCoppy.TabIndex = 1
        Me.btnCoppy.Text = "&Dupliciraj"
        Me.btnCoppy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCoppy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan3
        '
        Me.pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.panPN)
        Me.pan3.Controls.Add(Me.btnAutoImport)
        Me.pan3.Controls.Add(Me.btnArticleList)
        Me.pan3.Controls.Add(Me.btnGridSettings)
        Me.pan3.Controls.Add(Me.lblTitle2)
        Me.pan3.Controls.Add(Me.Label1)
        Me.pan3.Controls.Add(Me.lblNetto)
        Me.pan3.Controls.Add(Me.grdStavke)
        Me.pan3.Controls.Add(Me.lblPDV)
        Me.pan3.Controls.Add(Me.Label7)
        Me.pan3.Controls.Add(Me.Label9)
        Me.pan3.Controls.Add(Me.lblTotal)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(440, 417)
        Me.pan3.TabIndex = 0
        '
        'panPN
        '
        Me.panPN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panPN.Controls.Add(Me.lblPovratnaNaknada)
        Me.panPN.Controls.Add(Me.Label20)
        Me.panPN.Location = New System.Drawing.Point(5, 311)
        Me.panPN.Name = "panPN"
        Me.panPN.Size = New System.Drawing.Size(243, 27)
        Me.panPN.TabIndex = 333
        Me.panPN.Visible = False
        '
        'lblPovratnaNaknada
        '
        Me.lblPovratnaNaknada.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovratnaNaknada.ForeColor = System.Drawing.Color.Black
        Me.lblPovratnaNaknada.Location = New System.Drawing.Point(132, 5)
        Me.lblPovratnaNaknada.Name = "lblPovratnaNaknada"
        Me.lblPovratnaNaknada.Size = New System.Drawing.Size(101, 20)
        Me.lblPovratnaNaknada.TabIndex = 21
        Me.lblPovratnaNaknada.Text = "1.100.000,00"
        Me.lblPovratnaNaknada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label20.Location = New System.Drawing.Point(3, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(149, 20)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Povratna naknada:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAutoImport
        '
        Me.btnAutoImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.Image = My.Resources.Resources.IMPORT
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAutoImport.Appearance = Appearance26
        Me.btnAutoImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAutoImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnAutoImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAutoImport.HotTrackAppearance = Appearance27
        Me.btnAutoImport.Location = New System.Drawing.Point(355, 4)
        Me.btnAutoImport.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAutoImport.Name = "btnAutoImport"
        Me.btnAutoImport.ShowOutline = False
        Me.btnAutoImport.Size = New System.Drawing.Size(26, 24)
        Me.btnAutoImport.TabIndex = 10
        Me.btnAutoImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAutoImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArticleList
        '
        Me.btnArticleList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.Image = My.Resources.Resources.LIST
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnArticleList.Appearance = Appearance28
        Me.btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnArticleList.HotTrackAppearance = Appearance29
        Me.btnArticleList.Location = New System.Drawing.Point(382, 4)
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
        Appearance30.Image = My.Resources.Resources.Settings
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance30
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance31
        Me.btnGridSettings.Location = New System.Drawing.Point(409, 4)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(26, 24)
        Me.btnGridSettings.TabIndex = 7
        Me.btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(2, 6)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(377, 20)
        Me.lblTitle2.TabIndex = 0
        Me.lblTitle2.Text = "ARTIKLI"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(127, 308)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Netto:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNetto
        '
        Me.lblNetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNetto.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNetto.ForeColor = System.Drawing.Color.Black
        Me.lblNetto.Location = New System.Drawing.Point(211, 308)
        Me.lblNetto.Name = "lblNetto"
        Me.lblNetto.Size = New System.Drawing.Size(225, 26)
        Me.lblNetto.TabIndex = 3
        Me.lblNetto.Text = "1.100.000,00"
        Me.lblNetto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdStavke
        '
        Me.grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance32
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdStavke.Location = New System.Drawing.Point(2, 31)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(433, 274)
        Me.grdStavke.TabIndex = 1
        '
        'lblPDV
        '
        Me.lblPDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPDV.ForeColor = System.Drawing.Color.Black
        Me.lblPDV.Location = New System.Drawing.Point(211, 335)
        Me.lblPDV.Name = "lblPDV"
        Me.lblPDV.Size = New System.Drawing.Size(225, 26)
        Me.lblPDV.TabIndex = 4
        Me.lblPDV.Text = "1.100.000,00"
        Me.lblPDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 335)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 26)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "PDV:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 368)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(169, 40)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Za platiti:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(211, 368)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(225, 40)
        Me.lblTotal.TabIndex = 5
        Me.lblTotal.Text = "1.100.000,00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrintPreviewOrder
        '
        Me.btnPrintPreviewOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance33.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrintPreviewOrder.Appearance = Appearance33
        Me.btnPrintPreviewOrder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreviewOrder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnPrintPreviewOrder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreviewOrder.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreviewOrder.Location = New System.Drawing.Point(3, 3)
        Me.btnPrintPreviewOrder.Name = "btnPrintPreviewOrder"
        Me.btnPrintPreviewOrder.Size = New System.Drawing.Size(100, 34)
        Me.btnPrintPreviewOrder.TabIndex = 0
        Me.btnPrintPreviewOrder.Text = "&Pregled narudžbe"
        Me.btnPrintPreviewOrder.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreviewOrder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Location = New System.Drawing.Point(5, 481)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(800, 45)
        Me.pan2.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.Image = My.Resources.Resources.save
        Appearance34.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance34
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance35
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(601, 7)
        Me.btnSave.Name = "btnSave"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance36
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance37
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance38
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(700, 8)
        Me.btnClose.Name = "btnClose"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance39
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor2 = System.Drawing.Color.DarkGray
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.Image = My.Resources.Resources.edit
        Appearance40.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance40
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance41
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(601, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance42
        Me.btnEdit.Size = New System.Drawing.Size(94, 28)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "&Izmijeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor2 = System.Drawing.Color.DarkGray
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.Image = My.Resources.Resources.Cancel
        Appearance43.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance43
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance44
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(700, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance45
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.SplitContainer1.Size = New System.Drawing.Size(689, 417)
        Me.SplitContainer1.SplitterDistance = 245
        Me.SplitContainer1.TabIndex = 0
        '
        'pan4
        '
        Me.pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan4.Controls.Add(Me.btnExcel)
        Me.pan4.Controls.Add(Me.btnSendMailQuery)
        Me.pan4.Controls.Add(Me.btnPrintPreviewQuery)
        Me.pan4.Controls.Add(Me.btnDokumenti)
        Me.pan4.Controls.Add(Me.btnPrimka)
        Me.pan4.Controls.Add(Me.btnSkladisniDokumenti)
        Me.pan4.Controls.Add(Me.btnCoppy)
        Me.pan4.Controls.Add(Me.btnPrintPreviewOrder)
        Me.pan4.Controls.Add(Me.btnSendMailOrder)
        Me.pan4.Location = New System.Drawing.Point(694, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(106, 417)
        Me.pan4.TabIndex = 1
        '
        'btnSendMailQuery
        '
        Me.btnSendMailQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.Image = CType(resources.GetObject("Appearance44.Image"), Object)
        Appearance46.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSendMailQuery.Appearance = Appearance46
        Me.btnSendMailQuery.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMailQuery.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnSendMailQuery.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMailQuery.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendMailQuery.Location = New System.Drawing.Point(3, 110)
        Me.btnSendMailQuery.Name = "btnSendMailQuery"
        Me.btnSendMailQuery.Size = New System.Drawing.Size(100, 34)
        Me.btnSendMailQuery.TabIndex = 385
        Me.btnSendMailQuery.Text = "&eMail upit"
        Me.btnSendMailQuery.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSendMailQuery.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreviewQuery
        '
        Me.btnPrintPreviewQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance47.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrintPreviewQuery.Appearance = Appearance47
        Me.btnPrintPreviewQuery.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreviewQuery.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnPrintPreviewQuery.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreviewQuery.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreviewQuery.Location = New System.Drawing.Point(3, 38)
        Me.btnPrintPreviewQuery.Name = "btnPrintPreviewQuery"
        Me.btnPrintPreviewQuery.Size = New System.Drawing.Size(100, 34)
        Me.btnPrintPreviewQuery.TabIndex = 384
        Me.btnPrintPreviewQuery.Text = "&Pregled upita"
        Me.btnPrintPreviewQuery.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreviewQuery.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDokumenti
        '
        Me.btnDokumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnDokumenti.Appearance = Appearance48
        Me.btnDokumenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDokumenti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnDokumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDokumenti.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDokumenti.Location = New System.Drawing.Point(1, 297)
        Me.btnDokumenti.Name = "btnDokumenti"
        Me.btnDokumenti.Size = New System.Drawing.Size(100, 34)
        Me.btnDokumenti.TabIndex = 383
        Me.btnDokumenti.Text = "Dokumenti"
        Me.btnDokumenti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDokumenti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrimka
        '
        Me.btnPrimka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrimka.Appearance = Appearance49
        Me.btnPrimka.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrimka.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnPrimka.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrimka.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrimka.Location = New System.Drawing.Point(1, 262)
        Me.btnPrimka.Name = "btnPrimka"
        Me.btnPrimka.Size = New System.Drawing.Size(100, 34)
        Me.btnPrimka.TabIndex = 5
        Me.btnPrimka.Text = "Primka"
        Me.btnPrimka.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrimka.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSkladisniDokumenti
        '
        Me.btnSkladisniDokumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSkladisniDokumenti.Appearance = Appearance50
        Me.btnSkladisniDokumenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkladisniDokumenti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnSkladisniDokumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSkladisniDokumenti.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSkladisniDokumenti.Location = New System.Drawing.Point(1, 227)
        Me.btnSkladisniDokumenti.Name = "btnSkladisniDokumenti"
        Me.btnSkladisniDokumenti.Size = New System.Drawing.Size(100, 34)
        Me.btnSkladisniDokumenti.TabIndex = 4
        Me.btnSkladisniDokumenti.Text = "Skladišni dokumenti"
        Me.btnSkladisniDokumenti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSkladisniDokumenti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSendMailOrder
        '
        Me.btnSendMailOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance51.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        Appearance51.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSendMailOrder.Appearance = Appearance51
        Me.btnSendMailOrder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMailOrder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnSendMailOrder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMailOrder.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendMailOrder.Location = New System.Drawing.Point(3, 74)
        Me.btnSendMailOrder.Name = "btnSendMailOrder"
        Me.btnSendMailOrder.Size = New System.Drawing.Size(100, 34)
        Me.btnSendMailOrder.TabIndex = 17
        Me.btnSendMailOrder.Text = "&eMail narudžba"
        Me.btnSendMailOrder.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSendMailOrder.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.panMain.Size = New System.Drawing.Size(800, 417)
        Me.panMain.TabIndex = 0
        '
        'lbl_DOC_MV_Type
        '
        Me.lbl_DOC_MV_Type.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_DOC_MV_Type.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lbl_DOC_MV_Type.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_DOC_MV_Type.ForeColor = System.Drawing.Color.White
        Me.lbl_DOC_MV_Type.Location = New System.Drawing.Point(701, 5)
        Me.lbl_DOC_MV_Type.Name = "lbl_DOC_MV_Type"
        Me.lbl_DOC_MV_Type.Size = New System.Drawing.Size(104, 50)
        Me.lbl_DOC_MV_Type.TabIndex = 328
        Me.lbl_DOC_MV_Type.Text = "-X-"
        Me.lbl_DOC_MV_Type.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.Image = My.Resources.Resources.EXCEL_ICON
        Appearance52.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnExcel.Appearance = Appearance52
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnExcel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnExcel.Location = New System.Drawing.Point(3, 146)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(101, 34)
        Me.btnExcel.TabIndex = 386
        Me.btnExcel.Text = "Izvoz stavki u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_RM_PurchaseOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(808, 529)
        Me.Controls.Add(Me.lbl_DOC_MV_Type)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.panMain)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_RM_PurchaseOrder"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        Me.cmsCoppy.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        CType(Me.dtOrderDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.txtNaziv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        CType(Me.dtDatePlanedEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan3.ResumeLayout(False)
        Me.panPN.ResumeLayout(False)
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan4.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
