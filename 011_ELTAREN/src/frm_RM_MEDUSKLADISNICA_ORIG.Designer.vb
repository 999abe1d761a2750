Partial Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_MEDUSKLADISNICA_ORIG))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statCompany = New System.Windows.Forms.Label()
        Me.btnListaSkladista_IZLAZ = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.statUserCreated = New System.Windows.Forms.Label()
        Me.statDateCreated = New System.Windows.Forms.Label()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblSN = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSKLADISTE_ULAZ = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListaSkladista_ULAZ = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblStornedByDocument = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStornedDocument = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblDateCreated = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserCreated = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDocLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSKLADISTE_IZLAZ = New Infragistics.Win.Misc.UltraLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitle3 = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.btnRecalculate_PRICES = New Infragistics.Win.Misc.UltraButton()
        Me.btnRaspolozivost = New Infragistics.Win.Misc.UltraButton()
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton()
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton()
        Me.btnArticleList = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle4 = New System.Windows.Forms.Label()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnPrintKolicine = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton()
        Me.btnStorn = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.btnIzvozSwing = New Infragistics.Win.Misc.UltraButton()
        Me.cmsCoppy.SuspendLayout()
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan1.SuspendLayout()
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
        Me.statCompany.Location = New System.Drawing.Point(6, 59)
        Me.statCompany.Name = "statCompany"
        Me.statCompany.Size = New System.Drawing.Size(87, 28)
        Me.statCompany.TabIndex = 13
        Me.statCompany.Text = "Izlazno skladište:"
        Me.statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListaSkladista_IZLAZ
        '
        Me.btnListaSkladista_IZLAZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaSkladista_IZLAZ.Appearance = Appearance1
        Me.btnListaSkladista_IZLAZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaSkladista_IZLAZ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnListaSkladista_IZLAZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaSkladista_IZLAZ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaSkladista_IZLAZ.HotTrackAppearance = Appearance2
        Me.btnListaSkladista_IZLAZ.Location = New System.Drawing.Point(184, 65)
        Me.btnListaSkladista_IZLAZ.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaSkladista_IZLAZ.Name = "btnListaSkladista_IZLAZ"
        Me.btnListaSkladista_IZLAZ.ShowOutline = False
        Me.btnListaSkladista_IZLAZ.Size = New System.Drawing.Size(27, 25)
        Me.btnListaSkladista_IZLAZ.TabIndex = 0
        Me.btnListaSkladista_IZLAZ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaSkladista_IZLAZ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = Global.ELTAREN.My.Resources.Resources.DOC_PREVIEW
        Appearance3.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrint.Appearance = Appearance3
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint.Location = New System.Drawing.Point(3, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(100, 34)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Pregled dokumenta"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'dtDateDocument
        '
        Me.dtDateDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.LemonChiffon
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.dtDateDocument.Appearance = Appearance4
        Me.dtDateDocument.AutoSize = False
        Me.dtDateDocument.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtDateDocument.DateButtons.Add(DateButton1)
        Me.dtDateDocument.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDateDocument.Location = New System.Drawing.Point(94, 121)
        Me.dtDateDocument.Name = "dtDateDocument"
        Me.dtDateDocument.NonAutoSizeHeight = 21
        Me.dtDateDocument.Size = New System.Drawing.Size(119, 27)
        Me.dtDateDocument.TabIndex = 4
        Me.dtDateDocument.Value = New Date(2013, 2, 14, 7, 24, 16, 0)
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 118)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 28)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Datum dokumenta:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statUserCreated
        '
        Me.statUserCreated.AutoEllipsis = True
        Me.statUserCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statUserCreated.Location = New System.Drawing.Point(5, 209)
        Me.statUserCreated.Name = "statUserCreated"
        Me.statUserCreated.Size = New System.Drawing.Size(87, 22)
        Me.statUserCreated.TabIndex = 199
        Me.statUserCreated.Text = "Kreirao:"
        Me.statUserCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statDateCreated
        '
        Me.statDateCreated.AutoEllipsis = True
        Me.statDateCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateCreated.Location = New System.Drawing.Point(5, 239)
        Me.statDateCreated.Name = "statDateCreated"
        Me.statDateCreated.Size = New System.Drawing.Size(87, 22)
        Me.statDateCreated.TabIndex = 201
        Me.statDateCreated.Text = "Datum kreiranja:"
        Me.statDateCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.CancelToolStripMenuItem.Image = Global.ELTAREN.My.Resources.Resources.Cancel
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
        Me.lblTitle.Text = "MEĐUSKLADIŠNICA br:  25286700012"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnSNList)
        Me.pan1.Controls.Add(Me.Label11)
        Me.pan1.Controls.Add(Me.lblSN)
        Me.pan1.Controls.Add(Me.lblSKLADISTE_ULAZ)
        Me.pan1.Controls.Add(Me.btnListaSkladista_ULAZ)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.lblStornedByDocument)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.lblStornedDocument)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.txtDescription)
        Me.pan1.Controls.Add(Me.lblDateCreated)
        Me.pan1.Controls.Add(Me.lblUserCreated)
        Me.pan1.Controls.Add(Me.lblDocLabel)
        Me.pan1.Controls.Add(Me.lblSKLADISTE_IZLAZ)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblTitle3)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.statUserCreated)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.statDateCreated)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.btnListaSkladista_IZLAZ)
        Me.pan1.Controls.Add(Me.statCompany)
        Me.pan1.Controls.Add(Me.dtDateDocument)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(219, 479)
        Me.pan1.TabIndex = 1
        '
        'btnSNList
        '
        Me.btnSNList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSNList.Appearance = Appearance5
        Me.btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSNList.HotTrackAppearance = Appearance6
        Me.btnSNList.Location = New System.Drawing.Point(183, 182)
        Me.btnSNList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSNList.Name = "btnSNList"
        Me.btnSNList.ShowOutline = False
        Me.btnSNList.Size = New System.Drawing.Size(27, 25)
        Me.btnSNList.TabIndex = 397
        Me.btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 185)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 22)
        Me.Label11.TabIndex = 395
        Me.Label11.Text = "Radni nalog:"
        '
        'lblSN
        '
        Me.lblSN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSN.Appearance = Appearance7
        Me.lblSN.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSN.Location = New System.Drawing.Point(94, 180)
        Me.lblSN.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(87, 27)
        Me.lblSN.TabIndex = 396
        '
        'lblSKLADISTE_ULAZ
        '
        Me.lblSKLADISTE_ULAZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSKLADISTE_ULAZ.Appearance = Appearance8
        Me.lblSKLADISTE_ULAZ.ContextMenuStrip = Me.cmsCoppy
        Me.lblSKLADISTE_ULAZ.Location = New System.Drawing.Point(94, 92)
        Me.lblSKLADISTE_ULAZ.Name = "lblSKLADISTE_ULAZ"
        Me.lblSKLADISTE_ULAZ.Size = New System.Drawing.Size(86, 27)
        Me.lblSKLADISTE_ULAZ.TabIndex = 380
        '
        'btnListaSkladista_ULAZ
        '
        Me.btnListaSkladista_ULAZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaSkladista_ULAZ.Appearance = Appearance9
        Me.btnListaSkladista_ULAZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaSkladista_ULAZ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnListaSkladista_ULAZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaSkladista_ULAZ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaSkladista_ULAZ.HotTrackAppearance = Appearance10
        Me.btnListaSkladista_ULAZ.Location = New System.Drawing.Point(183, 94)
        Me.btnListaSkladista_ULAZ.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaSkladista_ULAZ.Name = "btnListaSkladista_ULAZ"
        Me.btnListaSkladista_ULAZ.ShowOutline = False
        Me.btnListaSkladista_ULAZ.Size = New System.Drawing.Size(27, 25)
        Me.btnListaSkladista_ULAZ.TabIndex = 378
        Me.btnListaSkladista_ULAZ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaSkladista_ULAZ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 28)
        Me.Label2.TabIndex = 379
        Me.Label2.Text = "Ulazno skladište:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStornedByDocument
        '
        Me.lblStornedByDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStornedByDocument.Appearance = Appearance11
        Me.lblStornedByDocument.ContextMenuStrip = Me.cmsCoppy
        Me.lblStornedByDocument.Location = New System.Drawing.Point(94, 296)
        Me.lblStornedByDocument.Name = "lblStornedByDocument"
        Me.lblStornedByDocument.Size = New System.Drawing.Size(117, 27)
        Me.lblStornedByDocument.TabIndex = 377
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 296)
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
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStornedDocument.Appearance = Appearance12
        Me.lblStornedDocument.ContextMenuStrip = Me.cmsCoppy
        Me.lblStornedDocument.Location = New System.Drawing.Point(94, 267)
        Me.lblStornedDocument.Name = "lblStornedDocument"
        Me.lblStornedDocument.Size = New System.Drawing.Size(117, 27)
        Me.lblStornedDocument.TabIndex = 375
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 265)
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
        Me.txtDescription.Location = New System.Drawing.Point(9, 355)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(203, 117)
        Me.txtDescription.TabIndex = 369
        '
        'lblDateCreated
        '
        Me.lblDateCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblDateCreated.Appearance = Appearance13
        Me.lblDateCreated.ContextMenuStrip = Me.cmsCoppy
        Me.lblDateCreated.Location = New System.Drawing.Point(94, 238)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(117, 27)
        Me.lblDateCreated.TabIndex = 373
        '
        'lblUserCreated
        '
        Me.lblUserCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblUserCreated.Appearance = Appearance14
        Me.lblUserCreated.ContextMenuStrip = Me.cmsCoppy
        Me.lblUserCreated.Location = New System.Drawing.Point(94, 209)
        Me.lblUserCreated.Name = "lblUserCreated"
        Me.lblUserCreated.Size = New System.Drawing.Size(117, 27)
        Me.lblUserCreated.TabIndex = 372
        '
        'lblDocLabel
        '
        Me.lblDocLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblDocLabel.Appearance = Appearance15
        Me.lblDocLabel.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblDocLabel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblDocLabel.Location = New System.Drawing.Point(94, 34)
        Me.lblDocLabel.Name = "lblDocLabel"
        Me.lblDocLabel.Size = New System.Drawing.Size(117, 27)
        Me.lblDocLabel.TabIndex = 371
        '
        'lblSKLADISTE_IZLAZ
        '
        Me.lblSKLADISTE_IZLAZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSKLADISTE_IZLAZ.Appearance = Appearance16
        Me.lblSKLADISTE_IZLAZ.ContextMenuStrip = Me.cmsCoppy
        Me.lblSKLADISTE_IZLAZ.Location = New System.Drawing.Point(94, 63)
        Me.lblSKLADISTE_IZLAZ.Name = "lblSKLADISTE_IZLAZ"
        Me.lblSKLADISTE_IZLAZ.Size = New System.Drawing.Size(86, 27)
        Me.lblSKLADISTE_IZLAZ.TabIndex = 370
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
        Me.lblTitle3.Location = New System.Drawing.Point(4, 330)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(207, 20)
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
        Me.lblTitle2.Location = New System.Drawing.Point(4, 155)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(208, 20)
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
        Me.lblTitle1.Size = New System.Drawing.Size(208, 20)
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
        Me.pan3.Size = New System.Drawing.Size(642, 479)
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
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnRecalculate_PRICES)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnRaspolozivost)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnFilter)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnAutoImport)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnArticleList)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblTitle4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.grdStavke)
        Me.SplitContainer2.Size = New System.Drawing.Size(642, 479)
        Me.SplitContainer2.SplitterDistance = 144
        Me.SplitContainer2.TabIndex = 4
        '
        'btnRecalculate_PRICES
        '
        Me.btnRecalculate_PRICES.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.Image = Global.ELTAREN.My.Resources.Resources.RECALCULATE
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRecalculate_PRICES.Appearance = Appearance17
        Me.btnRecalculate_PRICES.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRecalculate_PRICES.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnRecalculate_PRICES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRecalculate_PRICES.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRecalculate_PRICES.HotTrackAppearance = Appearance18
        Me.btnRecalculate_PRICES.Location = New System.Drawing.Point(427, 3)
        Me.btnRecalculate_PRICES.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRecalculate_PRICES.Name = "btnRecalculate_PRICES"
        Me.btnRecalculate_PRICES.ShowOutline = False
        Me.btnRecalculate_PRICES.Size = New System.Drawing.Size(26, 24)
        Me.btnRecalculate_PRICES.TabIndex = 688
        Me.btnRecalculate_PRICES.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRecalculate_PRICES.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRaspolozivost
        '
        Me.btnRaspolozivost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRaspolozivost.Appearance = Appearance19
        Me.btnRaspolozivost.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRaspolozivost.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnRaspolozivost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaspolozivost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRaspolozivost.HotTrackAppearance = Appearance20
        Me.btnRaspolozivost.Location = New System.Drawing.Point(455, 3)
        Me.btnRaspolozivost.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRaspolozivost.Name = "btnRaspolozivost"
        Me.btnRaspolozivost.ShowOutline = False
        Me.btnRaspolozivost.Size = New System.Drawing.Size(101, 24)
        Me.btnRaspolozivost.TabIndex = 687
        Me.btnRaspolozivost.Text = "Raspoloživost"
        Me.btnRaspolozivost.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRaspolozivost.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.Image = Global.ELTAREN.My.Resources.Resources.BTN_FILTER
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFilter.Appearance = Appearance21
        Me.btnFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFilter.HotTrackAppearance = Appearance22
        Me.btnFilter.Location = New System.Drawing.Point(558, 3)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.ShowOutline = False
        Me.btnFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnFilter.TabIndex = 686
        Me.btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAutoImport
        '
        Me.btnAutoImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.Image = Global.ELTAREN.My.Resources.Resources.IMPORT
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAutoImport.Appearance = Appearance23
        Me.btnAutoImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAutoImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnAutoImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAutoImport.HotTrackAppearance = Appearance24
        Me.btnAutoImport.Location = New System.Drawing.Point(585, 3)
        Me.btnAutoImport.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAutoImport.Name = "btnAutoImport"
        Me.btnAutoImport.ShowOutline = False
        Me.btnAutoImport.Size = New System.Drawing.Size(26, 24)
        Me.btnAutoImport.TabIndex = 9
        Me.btnAutoImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAutoImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArticleList
        '
        Me.btnArticleList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.Image = Global.ELTAREN.My.Resources.Resources.LIST
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnArticleList.Appearance = Appearance25
        Me.btnArticleList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArticleList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnArticleList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArticleList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnArticleList.HotTrackAppearance = Appearance26
        Me.btnArticleList.Location = New System.Drawing.Point(612, 3)
        Me.btnArticleList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnArticleList.Name = "btnArticleList"
        Me.btnArticleList.ShowOutline = False
        Me.btnArticleList.Size = New System.Drawing.Size(26, 24)
        Me.btnArticleList.TabIndex = 8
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
        Me.lblTitle4.Size = New System.Drawing.Size(448, 20)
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
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance27
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdStavke.Location = New System.Drawing.Point(4, 28)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(634, 449)
        Me.grdStavke.TabIndex = 1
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
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Location = New System.Drawing.Point(5, 541)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(975, 45)
        Me.pan2.TabIndex = 321
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        Appearance28.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance28
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance29
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(876, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance30
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = Global.ELTAREN.My.Resources.Resources.save
        Appearance31.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance31
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance32
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(776, 7)
        Me.btnSave.Name = "btnSave"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance33
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.Image = Global.ELTAREN.My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance34
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance35
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(876, 8)
        Me.btnClose.Name = "btnClose"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance36
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 323
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.Image = Global.ELTAREN.My.Resources.Resources.edit
        Appearance37.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance37
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance38
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(776, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance39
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
        Me.SplitContainer1.Size = New System.Drawing.Size(865, 479)
        Me.SplitContainer1.SplitterDistance = 219
        Me.SplitContainer1.TabIndex = 322
        '
        'pan4
        '
        Me.pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan4.Controls.Add(Me.btnIzvozSwing)
        Me.pan4.Controls.Add(Me.btnPrintKolicine)
        Me.pan4.Controls.Add(Me.btnExcel)
        Me.pan4.Controls.Add(Me.btnPrint)
        Me.pan4.Controls.Add(Me.btnSendMail)
        Me.pan4.Controls.Add(Me.btnStorn)
        Me.pan4.Location = New System.Drawing.Point(869, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(106, 479)
        Me.pan4.TabIndex = 323
        '
        'btnPrintKolicine
        '
        Me.btnPrintKolicine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.Image = Global.ELTAREN.My.Resources.Resources.DOC_PREVIEW
        Appearance40.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrintKolicine.Appearance = Appearance40
        Me.btnPrintKolicine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintKolicine.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnPrintKolicine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintKolicine.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintKolicine.Location = New System.Drawing.Point(3, 38)
        Me.btnPrintKolicine.Name = "btnPrintKolicine"
        Me.btnPrintKolicine.Size = New System.Drawing.Size(100, 34)
        Me.btnPrintKolicine.TabIndex = 17
        Me.btnPrintKolicine.Text = "&Pregled samo količine"
        Me.btnPrintKolicine.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintKolicine.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.Image = Global.ELTAREN.My.Resources.Resources.EXCEL_ICON
        Appearance41.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnExcel.Appearance = Appearance41
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnExcel.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnExcel.Location = New System.Drawing.Point(3, 108)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(100, 34)
        Me.btnExcel.TabIndex = 16
        Me.btnExcel.Text = "Izvoz stavki u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSendMail
        '
        Me.btnSendMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        Appearance42.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSendMail.Appearance = Appearance42
        Me.btnSendMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnSendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMail.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendMail.Location = New System.Drawing.Point(3, 143)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(100, 34)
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
        Appearance43.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnStorn.Appearance = Appearance43
        Me.btnStorn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStorn.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnStorn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStorn.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnStorn.Location = New System.Drawing.Point(3, 73)
        Me.btnStorn.Name = "btnStorn"
        Me.btnStorn.Size = New System.Drawing.Size(100, 34)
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
        Me.panMain.Size = New System.Drawing.Size(975, 479)
        Me.panMain.TabIndex = 324
        '
        'btnIzvozSwing
        '
        Me.btnIzvozSwing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance44.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnIzvozSwing.Appearance = Appearance44
        Me.btnIzvozSwing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIzvozSwing.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2013Button
        Me.btnIzvozSwing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIzvozSwing.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnIzvozSwing.Location = New System.Drawing.Point(2, 442)
        Me.btnIzvozSwing.Name = "btnIzvozSwing"
        Me.btnIzvozSwing.Size = New System.Drawing.Size(101, 34)
        Me.btnIzvozSwing.TabIndex = 20
        Me.btnIzvozSwing.Text = "Izvoz SWING"
        Me.btnIzvozSwing.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIzvozSwing.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_RM_MEDUSKLADISNICA_ORIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 590)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.panMain)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_RM_MEDUSKLADISNICA_ORIG"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.cmsCoppy.ResumeLayout(False)
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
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
