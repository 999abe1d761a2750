Partial Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_OTPREMNICA))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statCompany = New System.Windows.Forms.Label()
        Me.btnListaSkladista = New Infragistics.Win.Misc.UltraButton()
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton()
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnListPoslovnice = New Infragistics.Win.Misc.UltraButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLocationDeliverly = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton()
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSN = New Infragistics.Win.Misc.UltraLabel()
        Me.btnBillList = New Infragistics.Win.Misc.UltraButton()
        Me.btnSOList = New Infragistics.Win.Misc.UltraButton()
        Me.lblBill = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblStornedByDocument = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStornedDocument = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDocLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSKLADISTA = New Infragistics.Win.Misc.UltraLabel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.statContact = New System.Windows.Forms.Label()
        Me.lblTitle5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitle3 = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.btnRaspolozivost = New Infragistics.Win.Misc.UltraButton()
        Me.btnRecalculate_PRICES = New Infragistics.Win.Misc.UltraButton()
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle4 = New System.Windows.Forms.Label()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnDiscount = New Infragistics.Win.Misc.UltraButton()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnIzvozSwing = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPreview_Prices = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint_POS = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint_A4 = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton()
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton()
        Me.btnStorn = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExport = New Infragistics.Win.Misc.UltraButton()
        Me.cmsCoppy.SuspendLayout()
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.txtLocationDeliverly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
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
        'statCompany
        '
        Me.statCompany.AutoEllipsis = True
        Me.statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statCompany.Location = New System.Drawing.Point(6, 64)
        Me.statCompany.Name = "statCompany"
        Me.statCompany.Size = New System.Drawing.Size(87, 22)
        Me.statCompany.TabIndex = 13
        Me.statCompany.Text = "Skladište:"
        Me.statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListaSkladista
        '
        Me.btnListaSkladista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaSkladista.Appearance = Appearance1
        Me.btnListaSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnListaSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaSkladista.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaSkladista.HotTrackAppearance = Appearance2
        Me.btnListaSkladista.Location = New System.Drawing.Point(223, 63)
        Me.btnListaSkladista.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaSkladista.Name = "btnListaSkladista"
        Me.btnListaSkladista.ShowOutline = False
        Me.btnListaSkladista.Size = New System.Drawing.Size(30, 27)
        Me.btnListaSkladista.TabIndex = 0
        Me.btnListaSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtDateDocument
        '
        Me.dtDateDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.LemonChiffon
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.dtDateDocument.Appearance = Appearance3
        Me.dtDateDocument.AutoSize = False
        Me.dtDateDocument.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtDateDocument.DateButtons.Add(DateButton1)
        Me.dtDateDocument.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDateDocument.Location = New System.Drawing.Point(95, 91)
        Me.dtDateDocument.Name = "dtDateDocument"
        Me.dtDateDocument.NonAutoSizeHeight = 21
        Me.dtDateDocument.Size = New System.Drawing.Size(160, 27)
        Me.dtDateDocument.TabIndex = 4
        Me.dtDateDocument.Value = New Date(2013, 8, 26, 0, 0, 0, 0)
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 85)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 28)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Datum dokumenta:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblTitle.Size = New System.Drawing.Size(975, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Otpremnica br:  25286700012"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnListProfitniCentri)
        Me.pan1.Controls.Add(Me.lblProfitniCentar)
        Me.pan1.Controls.Add(Me.Label22)
        Me.pan1.Controls.Add(Me.btnListPoslovnice)
        Me.pan1.Controls.Add(Me.Label7)
        Me.pan1.Controls.Add(Me.txtLocationDeliverly)
        Me.pan1.Controls.Add(Me.btnInfo)
        Me.pan1.Controls.Add(Me.btnSNList)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.lblSN)
        Me.pan1.Controls.Add(Me.btnBillList)
        Me.pan1.Controls.Add(Me.btnSOList)
        Me.pan1.Controls.Add(Me.lblBill)
        Me.pan1.Controls.Add(Me.lblSO)
        Me.pan1.Controls.Add(Me.Label10)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.lblStornedByDocument)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.lblStornedDocument)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.txtDescription)
        Me.pan1.Controls.Add(Me.lblDocLabel)
        Me.pan1.Controls.Add(Me.lblSKLADISTA)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.statContact)
        Me.pan1.Controls.Add(Me.lblTitle5)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblTitle3)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.btnListaSkladista)
        Me.pan1.Controls.Add(Me.statCompany)
        Me.pan1.Controls.Add(Me.dtDateDocument)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(260, 520)
        Me.pan1.TabIndex = 1
        '
        'btnListProfitniCentri
        '
        Me.btnListProfitniCentri.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListProfitniCentri.Appearance = Appearance4
        Me.btnListProfitniCentri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListProfitniCentri.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnListProfitniCentri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListProfitniCentri.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListProfitniCentri.HotTrackAppearance = Appearance5
        Me.btnListProfitniCentri.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListProfitniCentri.Location = New System.Drawing.Point(227, 344)
        Me.btnListProfitniCentri.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListProfitniCentri.Name = "btnListProfitniCentri"
        Me.btnListProfitniCentri.ShowOutline = False
        Me.btnListProfitniCentri.Size = New System.Drawing.Size(30, 27)
        Me.btnListProfitniCentri.TabIndex = 426
        Me.btnListProfitniCentri.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListProfitniCentri.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblProfitniCentar
        '
        Me.lblProfitniCentar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblProfitniCentar.Appearance = Appearance6
        Me.lblProfitniCentar.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblProfitniCentar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProfitniCentar.Location = New System.Drawing.Point(95, 344)
        Me.lblProfitniCentar.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblProfitniCentar.Name = "lblProfitniCentar"
        Me.lblProfitniCentar.Size = New System.Drawing.Size(130, 27)
        Me.lblProfitniCentar.TabIndex = 425
        '
        'Label22
        '
        Me.Label22.AutoEllipsis = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(4, 344)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 22)
        Me.Label22.TabIndex = 424
        Me.Label22.Text = "Profitni centar:"
        '
        'btnListPoslovnice
        '
        Me.btnListPoslovnice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListPoslovnice.Appearance = Appearance7
        Me.btnListPoslovnice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListPoslovnice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnListPoslovnice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListPoslovnice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListPoslovnice.HotTrackAppearance = Appearance8
        Me.btnListPoslovnice.Location = New System.Drawing.Point(227, 205)
        Me.btnListPoslovnice.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListPoslovnice.Name = "btnListPoslovnice"
        Me.btnListPoslovnice.ShowOutline = False
        Me.btnListPoslovnice.Size = New System.Drawing.Size(30, 27)
        Me.btnListPoslovnice.TabIndex = 423
        Me.btnListPoslovnice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListPoslovnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 28)
        Me.Label7.TabIndex = 422
        Me.Label7.Text = "Lokacija dostave:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLocationDeliverly
        '
        Me.txtLocationDeliverly.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocationDeliverly.AutoSize = False
        Me.txtLocationDeliverly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtLocationDeliverly.Location = New System.Drawing.Point(95, 204)
        Me.txtLocationDeliverly.MaxLength = 50
        Me.txtLocationDeliverly.Name = "txtLocationDeliverly"
        Me.txtLocationDeliverly.Size = New System.Drawing.Size(127, 30)
        Me.txtLocationDeliverly.TabIndex = 421
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = My.Resources.Resources.INFO_LETTER
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnInfo.Appearance = Appearance9
        Me.btnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnInfo.HotTrackAppearance = Appearance10
        Me.btnInfo.Location = New System.Drawing.Point(228, 233)
        Me.btnInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.ShowOutline = False
        Me.btnInfo.Size = New System.Drawing.Size(30, 27)
        Me.btnInfo.TabIndex = 420
        Me.btnInfo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnInfo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSNList
        '
        Me.btnSNList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSNList.Appearance = Appearance11
        Me.btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSNList.HotTrackAppearance = Appearance12
        Me.btnSNList.Location = New System.Drawing.Point(228, 316)
        Me.btnSNList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSNList.Name = "btnSNList"
        Me.btnSNList.ShowOutline = False
        Me.btnSNList.Size = New System.Drawing.Size(30, 27)
        Me.btnSNList.TabIndex = 386
        Me.btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 316)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 22)
        Me.Label5.TabIndex = 384
        Me.Label5.Text = "Radni nalog:"
        '
        'lblSN
        '
        Me.lblSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSN.Appearance = Appearance13
        Me.lblSN.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSN.Location = New System.Drawing.Point(95, 316)
        Me.lblSN.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(130, 27)
        Me.lblSN.TabIndex = 385
        '
        'btnBillList
        '
        Me.btnBillList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnBillList.Appearance = Appearance14
        Me.btnBillList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBillList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnBillList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBillList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnBillList.HotTrackAppearance = Appearance15
        Me.btnBillList.Location = New System.Drawing.Point(228, 288)
        Me.btnBillList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBillList.Name = "btnBillList"
        Me.btnBillList.ShowOutline = False
        Me.btnBillList.Size = New System.Drawing.Size(30, 27)
        Me.btnBillList.TabIndex = 383
        Me.btnBillList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBillList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSOList
        '
        Me.btnSOList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSOList.Appearance = Appearance16
        Me.btnSOList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSOList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnSOList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSOList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSOList.HotTrackAppearance = Appearance17
        Me.btnSOList.Location = New System.Drawing.Point(228, 261)
        Me.btnSOList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSOList.Name = "btnSOList"
        Me.btnSOList.ShowOutline = False
        Me.btnSOList.Size = New System.Drawing.Size(30, 27)
        Me.btnSOList.TabIndex = 382
        Me.btnSOList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSOList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblBill
        '
        Me.lblBill.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblBill.Appearance = Appearance18
        Me.lblBill.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblBill.Location = New System.Drawing.Point(95, 288)
        Me.lblBill.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBill.Name = "lblBill"
        Me.lblBill.Size = New System.Drawing.Size(130, 27)
        Me.lblBill.TabIndex = 381
        '
        'lblSO
        '
        Me.lblSO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSO.Appearance = Appearance19
        Me.lblSO.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSO.Location = New System.Drawing.Point(95, 260)
        Me.lblSO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSO.Name = "lblSO"
        Me.lblSO.Size = New System.Drawing.Size(130, 27)
        Me.lblSO.TabIndex = 380
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 264)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 22)
        Me.Label10.TabIndex = 378
        Me.Label10.Text = "Prodajni nalog:"
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 291)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 22)
        Me.Label3.TabIndex = 379
        Me.Label3.Text = "Račun:"
        '
        'lblStornedByDocument
        '
        Me.lblStornedByDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStornedByDocument.Appearance = Appearance20
        Me.lblStornedByDocument.ContextMenuStrip = Me.cmsCoppy
        Me.lblStornedByDocument.Location = New System.Drawing.Point(95, 403)
        Me.lblStornedByDocument.Name = "lblStornedByDocument"
        Me.lblStornedByDocument.Size = New System.Drawing.Size(158, 27)
        Me.lblStornedByDocument.TabIndex = 377
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 401)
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
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStornedDocument.Appearance = Appearance21
        Me.lblStornedDocument.ContextMenuStrip = Me.cmsCoppy
        Me.lblStornedDocument.Location = New System.Drawing.Point(95, 375)
        Me.lblStornedDocument.Name = "lblStornedDocument"
        Me.lblStornedDocument.Size = New System.Drawing.Size(158, 27)
        Me.lblStornedDocument.TabIndex = 375
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 371)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 26)
        Me.Label1.TabIndex = 374
        Me.Label1.Text = "Storno dokumenta:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(3, 456)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(250, 58)
        Me.txtDescription.TabIndex = 369
        '
        'lblDocLabel
        '
        Me.lblDocLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblDocLabel.Appearance = Appearance22
        Me.lblDocLabel.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblDocLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblDocLabel.Location = New System.Drawing.Point(95, 34)
        Me.lblDocLabel.Name = "lblDocLabel"
        Me.lblDocLabel.Size = New System.Drawing.Size(158, 27)
        Me.lblDocLabel.TabIndex = 371
        '
        'lblSKLADISTA
        '
        Me.lblSKLADISTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSKLADISTA.Appearance = Appearance23
        Me.lblSKLADISTA.ContextMenuStrip = Me.cmsCoppy
        Me.lblSKLADISTA.Location = New System.Drawing.Point(95, 62)
        Me.lblSKLADISTA.Name = "lblSKLADISTA"
        Me.lblSKLADISTA.Size = New System.Drawing.Size(127, 27)
        Me.lblSKLADISTA.TabIndex = 370
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance24
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Location = New System.Drawing.Point(95, 174)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(127, 27)
        Me.lblContact.TabIndex = 365
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCompany.Appearance = Appearance25
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Location = New System.Drawing.Point(95, 146)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(127, 27)
        Me.lblCompany.TabIndex = 364
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance26
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance27
        Me.btnListContacts.Location = New System.Drawing.Point(227, 174)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(30, 27)
        Me.btnListContacts.TabIndex = 361
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance28
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance29
        Me.btnListComp.Location = New System.Drawing.Point(227, 146)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(30, 27)
        Me.btnListComp.TabIndex = 360
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 149)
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
        Me.statContact.Location = New System.Drawing.Point(5, 176)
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
        Me.lblTitle5.Location = New System.Drawing.Point(4, 121)
        Me.lblTitle5.Name = "lblTitle5"
        Me.lblTitle5.Size = New System.Drawing.Size(249, 20)
        Me.lblTitle5.TabIndex = 321
        Me.lblTitle5.Text = "PODACI KUPCA"
        Me.lblTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 28)
        Me.Label6.TabIndex = 312
        Me.Label6.Text = "Broj dokumenta:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle3
        '
        Me.lblTitle3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle3.AutoEllipsis = True
        Me.lblTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle3.ForeColor = System.Drawing.Color.White
        Me.lblTitle3.Location = New System.Drawing.Point(4, 433)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(248, 20)
        Me.lblTitle3.TabIndex = 311
        Me.lblTitle3.Text = "NAPOMENA ISPISA"
        Me.lblTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(6, 237)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(248, 20)
        Me.lblTitle2.TabIndex = 310
        Me.lblTitle2.Text = "OSTALI PODACI"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.lblTitle1.Size = New System.Drawing.Size(249, 20)
        Me.lblTitle1.TabIndex = 308
        Me.lblTitle1.Text = "OSNOVNI PODACI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan3
        '
        Me.pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.SplitContainer2)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(594, 520)
        Me.pan3.TabIndex = 2
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.Panel1Collapsed = True
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnRaspolozivost)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnRecalculate_PRICES)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnArticleList)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblTitle4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.grdStavke)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnDiscount)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnGridSettings)
        Me.SplitContainer2.Size = New System.Drawing.Size(594, 520)
        Me.SplitContainer2.SplitterDistance = 144
        Me.SplitContainer2.TabIndex = 4
        '
        'btnRaspolozivost
        '
        Me.btnRaspolozivost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRaspolozivost.Appearance = Appearance30
        Me.btnRaspolozivost.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRaspolozivost.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnRaspolozivost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaspolozivost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRaspolozivost.HotTrackAppearance = Appearance31
        Me.btnRaspolozivost.Location = New System.Drawing.Point(405, 3)
        Me.btnRaspolozivost.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRaspolozivost.Name = "btnRaspolozivost"
        Me.btnRaspolozivost.ShowOutline = False
        Me.btnRaspolozivost.Size = New System.Drawing.Size(101, 24)
        Me.btnRaspolozivost.TabIndex = 691
        Me.btnRaspolozivost.Text = "Raspoloživost"
        Me.btnRaspolozivost.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRaspolozivost.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRecalculate_PRICES
        '
        Me.btnRecalculate_PRICES.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.Image = My.Resources.Resources.RECALCULATE
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRecalculate_PRICES.Appearance = Appearance32
        Me.btnRecalculate_PRICES.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRecalculate_PRICES.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnRecalculate_PRICES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRecalculate_PRICES.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRecalculate_PRICES.HotTrackAppearance = Appearance33
        Me.btnRecalculate_PRICES.Location = New System.Drawing.Point(377, 3)
        Me.btnRecalculate_PRICES.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecalculate_PRICES.Name = "btnRecalculate_PRICES"
        Me.btnRecalculate_PRICES.ShowOutline = False
        Me.btnRecalculate_PRICES.Size = New System.Drawing.Size(26, 24)
        Me.btnRecalculate_PRICES.TabIndex = 690
        Me.btnRecalculate_PRICES.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRecalculate_PRICES.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArticleList
        '
        Me.btnArticleList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.Image = My.Resources.Resources.LIST
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnArticleList.Appearance = Appearance34
        Me.btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnArticleList.HotTrackAppearance = Appearance35
        Me.btnArticleList.Location = New System.Drawing.Point(536, 2)
        Me.btnArticleList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnArticleList.Name = "btnArticleList"
        Me.btnArticleList.ShowOutline = False
        Me.btnArticleList.Size = New System.Drawing.Size(26, 24)
        Me.btnArticleList.TabIndex = 9
        Me.btnArticleList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArticleList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle4
        '
        Me.lblTitle4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle4.AutoEllipsis = True
        Me.lblTitle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle4.ForeColor = System.Drawing.Color.White
        Me.lblTitle4.Location = New System.Drawing.Point(4, 5)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(370, 20)
        Me.lblTitle4.TabIndex = 0
        Me.lblTitle4.Text = "STAVKE"
        Me.lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdStavke
        '
        Me.grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance36
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdStavke.Location = New System.Drawing.Point(4, 28)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(586, 490)
        Me.grdStavke.TabIndex = 1
        '
        'btnDiscount
        '
        Me.btnDiscount.AcceptsFocus = False
        Me.btnDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.Image = My.Resources.Resources.POPUST
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDiscount.Appearance = Appearance37
        Me.btnDiscount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDiscount.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnDiscount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDiscount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnDiscount.HotTrackAppearance = Appearance38
        Me.btnDiscount.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDiscount.Location = New System.Drawing.Point(508, 2)
        Me.btnDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.ShowOutline = False
        Me.btnDiscount.Size = New System.Drawing.Size(26, 24)
        Me.btnDiscount.TabIndex = 329
        Me.btnDiscount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDiscount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGridSettings
        '
        Me.btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.Image = My.Resources.Resources.Settings
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance39
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance40
        Me.btnGridSettings.Location = New System.Drawing.Point(564, 2)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(26, 24)
        Me.btnGridSettings.TabIndex = 328
        Me.btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.pan2.Location = New System.Drawing.Point(5, 582)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(975, 45)
        Me.pan2.TabIndex = 321
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor2 = System.Drawing.Color.DarkGray
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Appearance41.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance41
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance42
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(876, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance43
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance44.BackColor2 = System.Drawing.Color.DarkGray
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance44.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance44
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance45
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(876, 8)
        Me.btnClose.Name = "btnClose"
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance46
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 323
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.BackColor2 = System.Drawing.Color.DarkGray
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance47.Image = My.Resources.Resources.save
        Appearance47.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance47
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance48
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(776, 7)
        Me.btnSave.Name = "btnSave"
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance49
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.BackColor2 = System.Drawing.Color.DarkGray
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance50.Image = My.Resources.Resources.edit
        Appearance50.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance50
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance51
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(776, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance52
        Me.btnEdit.Size = New System.Drawing.Size(94, 28)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "&Izmjeni"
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
        Me.SplitContainer1.Size = New System.Drawing.Size(858, 520)
        Me.SplitContainer1.SplitterDistance = 260
        Me.SplitContainer1.TabIndex = 322
        '
        'pan4
        '
        Me.pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan4.Controls.Add(Me.btnExport)
        Me.pan4.Controls.Add(Me.btnIzvozSwing)
        Me.pan4.Controls.Add(Me.btnPrintPreview_Prices)
        Me.pan4.Controls.Add(Me.btnPrint_POS)
        Me.pan4.Controls.Add(Me.btnPrint_A4)
        Me.pan4.Controls.Add(Me.btnPrintPreview)
        Me.pan4.Controls.Add(Me.btnSendMail)
        Me.pan4.Controls.Add(Me.btnStorn)
        Me.pan4.Location = New System.Drawing.Point(861, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(114, 520)
        Me.pan4.TabIndex = 323
        '
        'btnIzvozSwing
        '
        Me.btnIzvozSwing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance53.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIzvozSwing.Appearance = Appearance53
        Me.btnIzvozSwing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIzvozSwing.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnIzvozSwing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIzvozSwing.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIzvozSwing.Location = New System.Drawing.Point(3, 483)
        Me.btnIzvozSwing.Name = "btnIzvozSwing"
        Me.btnIzvozSwing.Size = New System.Drawing.Size(108, 34)
        Me.btnIzvozSwing.TabIndex = 22
        Me.btnIzvozSwing.Text = "Izvoz SWING"
        Me.btnIzvozSwing.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIzvozSwing.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview_Prices
        '
        Me.btnPrintPreview_Prices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance54.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance54.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintPreview_Prices.Appearance = Appearance54
        Me.btnPrintPreview_Prices.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview_Prices.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnPrintPreview_Prices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview_Prices.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview_Prices.Location = New System.Drawing.Point(3, 109)
        Me.btnPrintPreview_Prices.Name = "btnPrintPreview_Prices"
        Me.btnPrintPreview_Prices.Size = New System.Drawing.Size(108, 34)
        Me.btnPrintPreview_Prices.TabIndex = 21
        Me.btnPrintPreview_Prices.Text = "&Pregled s cijenama"
        Me.btnPrintPreview_Prices.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview_Prices.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint_POS
        '
        Me.btnPrint_POS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        Appearance55.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint_POS.Appearance = Appearance55
        Me.btnPrint_POS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint_POS.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnPrint_POS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint_POS.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint_POS.Location = New System.Drawing.Point(3, 38)
        Me.btnPrint_POS.Name = "btnPrint_POS"
        Me.btnPrint_POS.Size = New System.Drawing.Size(108, 34)
        Me.btnPrint_POS.TabIndex = 20
        Me.btnPrint_POS.Text = "&Ispis POS - bez cijena"
        Me.btnPrint_POS.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint_POS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint_A4
        '
        Me.btnPrint_A4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        Appearance56.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint_A4.Appearance = Appearance56
        Me.btnPrint_A4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint_A4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnPrint_A4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint_A4.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint_A4.Location = New System.Drawing.Point(3, 3)
        Me.btnPrint_A4.Name = "btnPrint_A4"
        Me.btnPrint_A4.Size = New System.Drawing.Size(108, 34)
        Me.btnPrint_A4.TabIndex = 19
        Me.btnPrint_A4.Text = "&Ispis A4 - bez cijena"
        Me.btnPrint_A4.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint_A4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance57.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance57.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrintPreview.Appearance = Appearance57
        Me.btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview.Location = New System.Drawing.Point(3, 73)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(108, 34)
        Me.btnPrintPreview.TabIndex = 18
        Me.btnPrintPreview.Text = "&Pregled dokumenta "
        Me.btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSendMail
        '
        Me.btnSendMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance58.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        Appearance58.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSendMail.Appearance = Appearance58
        Me.btnSendMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnSendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMail.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendMail.Location = New System.Drawing.Point(3, 180)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(108, 34)
        Me.btnSendMail.TabIndex = 8
        Me.btnSendMail.Text = "&eMail"
        Me.btnSendMail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSendMail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnSendMail.Visible = False
        '
        'btnStorn
        '
        Me.btnStorn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance59.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnStorn.Appearance = Appearance59
        Me.btnStorn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStorn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnStorn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStorn.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnStorn.Location = New System.Drawing.Point(3, 145)
        Me.btnStorn.Name = "btnStorn"
        Me.btnStorn.Size = New System.Drawing.Size(108, 34)
        Me.btnStorn.TabIndex = 10
        Me.btnStorn.Text = "Storniraj"
        Me.btnStorn.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStorn.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.panMain.Size = New System.Drawing.Size(975, 520)
        Me.panMain.TabIndex = 324
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance60.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnExport.Appearance = Appearance60
        Me.btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007ToolbarButton
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExport.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnExport.Location = New System.Drawing.Point(3, 220)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(108, 34)
        Me.btnExport.TabIndex = 23
        Me.btnExport.Text = "Izvezi podatke u datoteku"
        Me.btnExport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_RM_OTPREMNICA
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(984, 631)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.panMain)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_RM_OTPREMNICA"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.cmsCoppy.ResumeLayout(False)
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.txtLocationDeliverly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan3.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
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
