Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinSchedule.CalendarCombo
Imports Infragistics.Win.UltraWinEditors

Partial Class frm_FIN_UlazniRacun
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FIN_UlazniRacun))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btnCoppy = New Infragistics.Win.Misc.UltraButton
        Me.pan3 = New System.Windows.Forms.Panel
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton
        Me.lblTitle4 = New System.Windows.Forms.Label
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker
        Me.pan2 = New System.Windows.Forms.Panel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.btnSave = New Infragistics.Win.Misc.UltraButton
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.pan1 = New System.Windows.Forms.Panel
        Me.btnSNList = New Infragistics.Win.Misc.UltraButton
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnInfo = New Infragistics.Win.Misc.UltraButton
        Me.nePRM_ZAV_TROS_NO_BILL = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label16 = New System.Windows.Forms.Label
        Me.nePRM_NABAVA = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label15 = New System.Windows.Forms.Label
        Me.nePRM_ZAV_TROS = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnListProfitniCentri = New Infragistics.Win.Misc.UltraButton
        Me.lblProfitniCentar = New Infragistics.Win.Misc.UltraLabel
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblSN_Label = New Infragistics.Win.Misc.UltraLabel
        Me.Label13 = New System.Windows.Forms.Label
        Me.nePriceEUR = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPOZIV_NA_BROJ = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtDateKnjizenja = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblSklDoc = New Infragistics.Win.Misc.UltraLabel
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblOtvoreno = New Infragistics.Win.Misc.UltraLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPartnerNumber = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTitle1 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblBROJ_RACUNA = New Infragistics.Win.Misc.UltraLabel
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton
        Me.lblTitle3 = New System.Windows.Forms.Label
        Me.statCompany = New System.Windows.Forms.Label
        Me.statContact = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel
        Me.lblPaymentType = New Infragistics.Win.Misc.UltraLabel
        Me.dtDateDelivered = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dtDateValuta = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dtDateDocument = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTitle5 = New System.Windows.Forms.Label
        Me.btnListBillType = New Infragistics.Win.Misc.UltraButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblBillType = New Infragistics.Win.Misc.UltraLabel
        Me.pan4 = New System.Windows.Forms.Panel
        Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton
        Me.btnPrint_A4 = New Infragistics.Win.Misc.UltraButton
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton
        Me.btnPrintPreview = New Infragistics.Win.Misc.UltraButton
        Me.panMain = New System.Windows.Forms.Panel
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.bwFileCount = New System.ComponentModel.BackgroundWorker
        Me.btnAutoImport = New Infragistics.Win.Misc.UltraButton
        Me.OpenFileDialog_Main = New System.Windows.Forms.OpenFileDialog
        Me.cmsCoppy.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.nePRM_ZAV_TROS_NO_BILL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nePRM_NABAVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nePRM_ZAV_TROS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nePriceEUR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPOZIV_NA_BROJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateKnjizenja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartnerNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateDelivered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateValuta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(766, 50)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Ulazni račun broj:  25286700012"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCoppy
        '
        Me.btnCoppy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.DUPLICATE1
        Appearance1.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCoppy.Appearance = Appearance1
        Me.btnCoppy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCoppy.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnCoppy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCoppy.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCoppy.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnCoppy.Location = New System.Drawing.Point(3, 40)
        Me.btnCoppy.Name = "btnCoppy"
        Me.btnCoppy.Size = New System.Drawing.Size(98, 34)
        Me.btnCoppy.TabIndex = 6
        Me.btnCoppy.Text = "&Dupliciraj"
        Me.btnCoppy.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCoppy.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan3
        '
        Me.pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.btnDelete)
        Me.pan3.Controls.Add(Me.btnDetail)
        Me.pan3.Controls.Add(Me.btnAdd)
        Me.pan3.Controls.Add(Me.lblTitle4)
        Me.pan3.Controls.Add(Me.grdStavke)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(656, 155)
        Me.pan3.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.AcceptsFocus = False
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDelete.Appearance = Appearance2
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance3
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(609, 89)
        Me.btnDelete.Name = "btnDelete"
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance4
        Me.btnDelete.Size = New System.Drawing.Size(40, 28)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Me.btnDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDetail.Appearance = Appearance5
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance6
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDetail.Location = New System.Drawing.Point(609, 60)
        Me.btnDetail.Name = "btnDetail"
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance7
        Me.btnDetail.Size = New System.Drawing.Size(40, 28)
        Me.btnDetail.TabIndex = 1
        Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.Image = My.Resources.Resources.add
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAdd.Appearance = Appearance8
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.HotTrackAppearance = Appearance9
        Me.btnAdd.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAdd.Location = New System.Drawing.Point(609, 31)
        Me.btnAdd.Name = "btnAdd"
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnAdd.PressedAppearance = Appearance10
        Me.btnAdd.Size = New System.Drawing.Size(40, 28)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.lblTitle4.Size = New System.Drawing.Size(644, 20)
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
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance11
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdStavke.Location = New System.Drawing.Point(6, 31)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(597, 121)
        Me.grdStavke.TabIndex = 1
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
        Me.pan2.Location = New System.Drawing.Point(5, 557)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(766, 45)
        Me.pan2.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor2 = System.Drawing.Color.DarkGray
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance12
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance13
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(667, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance14
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor2 = System.Drawing.Color.DarkGray
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance15
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance16
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(667, 8)
        Me.btnClose.Name = "btnClose"
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance17
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 323
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor2 = System.Drawing.Color.DarkGray
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.Image = My.Resources.Resources.save
        Appearance18.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance18
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance19
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(567, 7)
        Me.btnSave.Name = "btnSave"
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance20
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor2 = System.Drawing.Color.DarkGray
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.Image = My.Resources.Resources.edit
        Appearance21.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance21
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance22
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(567, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance23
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
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 3)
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
        Me.SplitContainer1.Size = New System.Drawing.Size(656, 492)
        Me.SplitContainer1.SplitterDistance = 333
        Me.SplitContainer1.TabIndex = 0
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnSNList)
        Me.pan1.Controls.Add(Me.lblStatus)
        Me.pan1.Controls.Add(Me.btnInfo)
        Me.pan1.Controls.Add(Me.nePRM_ZAV_TROS_NO_BILL)
        Me.pan1.Controls.Add(Me.Label16)
        Me.pan1.Controls.Add(Me.nePRM_NABAVA)
        Me.pan1.Controls.Add(Me.Label15)
        Me.pan1.Controls.Add(Me.nePRM_ZAV_TROS)
        Me.pan1.Controls.Add(Me.Label14)
        Me.pan1.Controls.Add(Me.btnListProfitniCentri)
        Me.pan1.Controls.Add(Me.lblProfitniCentar)
        Me.pan1.Controls.Add(Me.Label22)
        Me.pan1.Controls.Add(Me.lblSN_Label)
        Me.pan1.Controls.Add(Me.Label13)
        Me.pan1.Controls.Add(Me.nePriceEUR)
        Me.pan1.Controls.Add(Me.Label12)
        Me.pan1.Controls.Add(Me.Label11)
        Me.pan1.Controls.Add(Me.txtPOZIV_NA_BROJ)
        Me.pan1.Controls.Add(Me.Label9)
        Me.pan1.Controls.Add(Me.dtDateKnjizenja)
        Me.pan1.Controls.Add(Me.lblSklDoc)
        Me.pan1.Controls.Add(Me.Label7)
        Me.pan1.Controls.Add(Me.lblOtvoreno)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.txtPartnerNumber)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.btnListPaymentType)
        Me.pan1.Controls.Add(Me.txtDescription)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.Label18)
        Me.pan1.Controls.Add(Me.lblBROJ_RACUNA)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.lblTitle3)
        Me.pan1.Controls.Add(Me.statCompany)
        Me.pan1.Controls.Add(Me.statContact)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblPaymentType)
        Me.pan1.Controls.Add(Me.dtDateDelivered)
        Me.pan1.Controls.Add(Me.dtDateValuta)
        Me.pan1.Controls.Add(Me.dtDateDocument)
        Me.pan1.Controls.Add(Me.lblTitle5)
        Me.pan1.Controls.Add(Me.btnListBillType)
        Me.pan1.Controls.Add(Me.Label10)
        Me.pan1.Controls.Add(Me.lblBillType)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(656, 333)
        Me.pan1.TabIndex = 0
        '
        'btnSNList
        '
        Me.btnSNList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSNList.Appearance = Appearance24
        Me.btnSNList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSNList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnSNList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSNList.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSNList.HotTrackAppearance = Appearance25
        Me.btnSNList.Location = New System.Drawing.Point(620, 87)
        Me.btnSNList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSNList.Name = "btnSNList"
        Me.btnSNList.ShowOutline = False
        Me.btnSNList.Size = New System.Drawing.Size(29, 26)
        Me.btnSNList.TabIndex = 422
        Me.btnSNList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSNList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStatus
        '
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(314, 305)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblStatus.Size = New System.Drawing.Size(340, 24)
        Me.lblStatus.TabIndex = 421
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.Image = My.Resources.Resources.INFO_LETTER
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnInfo.Appearance = Appearance26
        Me.btnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInfo.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnInfo.HotTrackAppearance = Appearance27
        Me.btnInfo.Location = New System.Drawing.Point(627, 5)
        Me.btnInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.ShowOutline = False
        Me.btnInfo.Size = New System.Drawing.Size(26, 24)
        Me.btnInfo.TabIndex = 420
        Me.btnInfo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnInfo.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'nePRM_ZAV_TROS_NO_BILL
        '
        Appearance28.BackColor = System.Drawing.Color.LemonChiffon
        Appearance28.ForeColor = System.Drawing.Color.Black
        Me.nePRM_ZAV_TROS_NO_BILL.Appearance = Appearance28
        Me.nePRM_ZAV_TROS_NO_BILL.BackColor = System.Drawing.Color.LemonChiffon
        Me.nePRM_ZAV_TROS_NO_BILL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nePRM_ZAV_TROS_NO_BILL.Location = New System.Drawing.Point(564, 279)
        Me.nePRM_ZAV_TROS_NO_BILL.MaxValue = 100000000.0R
        Me.nePRM_ZAV_TROS_NO_BILL.MinValue = -100000000.0R
        Me.nePRM_ZAV_TROS_NO_BILL.Name = "nePRM_ZAV_TROS_NO_BILL"
        Me.nePRM_ZAV_TROS_NO_BILL.NullText = "0"
        Me.nePRM_ZAV_TROS_NO_BILL.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nePRM_ZAV_TROS_NO_BILL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nePRM_ZAV_TROS_NO_BILL.Size = New System.Drawing.Size(84, 23)
        Me.nePRM_ZAV_TROS_NO_BILL.TabIndex = 396
        Me.nePRM_ZAV_TROS_NO_BILL.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label16
        '
        Me.Label16.AutoEllipsis = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(474, 271)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 30)
        Me.Label16.TabIndex = 397
        Me.Label16.Text = "Zav. tr. koji nije dio računa:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nePRM_NABAVA
        '
        Appearance29.BackColor = System.Drawing.Color.LemonChiffon
        Appearance29.ForeColor = System.Drawing.Color.Black
        Me.nePRM_NABAVA.Appearance = Appearance29
        Me.nePRM_NABAVA.BackColor = System.Drawing.Color.LemonChiffon
        Me.nePRM_NABAVA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nePRM_NABAVA.Location = New System.Drawing.Point(384, 276)
        Me.nePRM_NABAVA.MaxValue = 100000000.0R
        Me.nePRM_NABAVA.MinValue = -100000000.0R
        Me.nePRM_NABAVA.Name = "nePRM_NABAVA"
        Me.nePRM_NABAVA.NullText = "0"
        Me.nePRM_NABAVA.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nePRM_NABAVA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nePRM_NABAVA.Size = New System.Drawing.Size(84, 23)
        Me.nePRM_NABAVA.TabIndex = 394
        Me.nePRM_NABAVA.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.nePRM_NABAVA.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoEllipsis = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(311, 273)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 28)
        Me.Label15.TabIndex = 395
        Me.Label15.Text = "Nabavni iznos primke:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nePRM_ZAV_TROS
        '
        Appearance30.BackColor = System.Drawing.Color.LemonChiffon
        Appearance30.ForeColor = System.Drawing.Color.Black
        Me.nePRM_ZAV_TROS.Appearance = Appearance30
        Me.nePRM_ZAV_TROS.BackColor = System.Drawing.Color.LemonChiffon
        Me.nePRM_ZAV_TROS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nePRM_ZAV_TROS.Location = New System.Drawing.Point(564, 250)
        Me.nePRM_ZAV_TROS.MaxValue = 100000000.0R
        Me.nePRM_ZAV_TROS.MinValue = -100000000.0R
        Me.nePRM_ZAV_TROS.Name = "nePRM_ZAV_TROS"
        Me.nePRM_ZAV_TROS.NullText = "0"
        Me.nePRM_ZAV_TROS.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nePRM_ZAV_TROS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nePRM_ZAV_TROS.Size = New System.Drawing.Size(84, 23)
        Me.nePRM_ZAV_TROS.TabIndex = 392
        Me.nePRM_ZAV_TROS.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.nePRM_ZAV_TROS.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(474, 241)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 30)
        Me.Label14.TabIndex = 393
        Me.Label14.Text = "Zavisni trošak:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListProfitniCentri
        '
        Appearance31.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListProfitniCentri.Appearance = Appearance31
        Me.btnListProfitniCentri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListProfitniCentri.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListProfitniCentri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListProfitniCentri.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListProfitniCentri.HotTrackAppearance = Appearance32
        Me.btnListProfitniCentri.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListProfitniCentri.Location = New System.Drawing.Point(273, 140)
        Me.btnListProfitniCentri.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListProfitniCentri.Name = "btnListProfitniCentri"
        Me.btnListProfitniCentri.ShowOutline = False
        Me.btnListProfitniCentri.Size = New System.Drawing.Size(26, 24)
        Me.btnListProfitniCentri.TabIndex = 4
        Me.btnListProfitniCentri.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListProfitniCentri.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblProfitniCentar
        '
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance33.TextVAlignAsString = "Middle"
        Me.lblProfitniCentar.Appearance = Appearance33
        Me.lblProfitniCentar.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblProfitniCentar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProfitniCentar.Location = New System.Drawing.Point(93, 140)
        Me.lblProfitniCentar.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblProfitniCentar.Name = "lblProfitniCentar"
        Me.lblProfitniCentar.Size = New System.Drawing.Size(206, 23)
        Me.lblProfitniCentar.TabIndex = 391
        '
        'Label22
        '
        Me.Label22.AutoEllipsis = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 141)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 22)
        Me.Label22.TabIndex = 390
        Me.Label22.Text = "Profitni centar:"
        '
        'lblSN_Label
        '
        Me.lblSN_Label.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance34.TextVAlignAsString = "Middle"
        Me.lblSN_Label.Appearance = Appearance34
        Me.lblSN_Label.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSN_Label.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.lblSN_Label.Location = New System.Drawing.Point(398, 86)
        Me.lblSN_Label.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSN_Label.Name = "lblSN_Label"
        Me.lblSN_Label.Size = New System.Drawing.Size(219, 27)
        Me.lblSN_Label.TabIndex = 385
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(311, 87)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label13.Size = New System.Drawing.Size(84, 26)
        Me.Label13.TabIndex = 386
        Me.Label13.Text = "Radni nalog:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nePriceEUR
        '
        Me.nePriceEUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor = System.Drawing.Color.LemonChiffon
        Appearance35.ForeColor = System.Drawing.Color.Black
        Me.nePriceEUR.Appearance = Appearance35
        Me.nePriceEUR.BackColor = System.Drawing.Color.LemonChiffon
        Me.nePriceEUR.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nePriceEUR.Location = New System.Drawing.Point(398, 115)
        Me.nePriceEUR.MaxValue = 100000000.0R
        Me.nePriceEUR.MinValue = -100000000.0R
        Me.nePriceEUR.Name = "nePriceEUR"
        Me.nePriceEUR.NullText = "0"
        Me.nePriceEUR.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.nePriceEUR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nePriceEUR.Size = New System.Drawing.Size(251, 23)
        Me.nePriceEUR.TabIndex = 11
        Me.nePriceEUR.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label12
        '
        Me.Label12.AutoEllipsis = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(311, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 26)
        Me.Label12.TabIndex = 383
        Me.Label12.Text = "Cijena EUR:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 304)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 21)
        Me.Label11.TabIndex = 382
        Me.Label11.Text = "Poziv na broj:"
        '
        'txtPOZIV_NA_BROJ
        '
        Me.txtPOZIV_NA_BROJ.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPOZIV_NA_BROJ.Location = New System.Drawing.Point(95, 302)
        Me.txtPOZIV_NA_BROJ.MaxLength = 30
        Me.txtPOZIV_NA_BROJ.Name = "txtPOZIV_NA_BROJ"
        Me.txtPOZIV_NA_BROJ.Size = New System.Drawing.Size(204, 23)
        Me.txtPOZIV_NA_BROJ.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 250)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(87, 22)
        Me.Label9.TabIndex = 380
        Me.Label9.Text = "Datum knjiženja:"
        '
        'dtDateKnjizenja
        '
        Appearance36.BackColor = System.Drawing.Color.LemonChiffon
        Appearance36.FontData.BoldAsString = "False"
        Appearance36.ForeColor = System.Drawing.Color.Black
        Me.dtDateKnjizenja.Appearance = Appearance36
        Me.dtDateKnjizenja.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.dtDateKnjizenja.DateButtons.Add(DateButton1)
        Me.dtDateKnjizenja.Location = New System.Drawing.Point(96, 249)
        Me.dtDateKnjizenja.Name = "dtDateKnjizenja"
        Me.dtDateKnjizenja.NonAutoSizeHeight = 21
        Me.dtDateKnjizenja.Size = New System.Drawing.Size(204, 21)
        Me.dtDateKnjizenja.TabIndex = 8
        Me.dtDateKnjizenja.Value = New Date(CType(2009, Short), CType(2, Byte), CType(11, Byte), CType(0, Byte), CType(0, Byte), CType(0, Byte), CType(0, Integer))
        '
        'lblSklDoc
        '
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance37.TextVAlignAsString = "Middle"
        Me.lblSklDoc.Appearance = Appearance37
        Me.lblSklDoc.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSklDoc.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.lblSklDoc.Location = New System.Drawing.Point(384, 243)
        Me.lblSklDoc.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSklDoc.Name = "lblSklDoc"
        Me.lblSklDoc.Size = New System.Drawing.Size(84, 27)
        Me.lblSklDoc.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(311, 241)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(71, 34)
        Me.Label7.TabIndex = 377
        Me.Label7.Text = "Skladišni dokument:"
        '
        'lblOtvoreno
        '
        Me.lblOtvoreno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance38.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance38.TextVAlignAsString = "Middle"
        Me.lblOtvoreno.Appearance = Appearance38
        Me.lblOtvoreno.ContextMenuStrip = Me.cmsCoppy
        Me.lblOtvoreno.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.lblOtvoreno.Location = New System.Drawing.Point(398, 57)
        Me.lblOtvoreno.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblOtvoreno.Name = "lblOtvoreno"
        Me.lblOtvoreno.Size = New System.Drawing.Size(251, 27)
        Me.lblOtvoreno.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(311, 60)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(84, 26)
        Me.Label4.TabIndex = 375
        Me.Label4.Text = "Otvoreno:"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 275)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 29)
        Me.Label1.TabIndex = 371
        Me.Label1.Text = "Partnerov broj računa:"
        '
        'txtPartnerNumber
        '
        Me.txtPartnerNumber.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtPartnerNumber.Location = New System.Drawing.Point(95, 275)
        Me.txtPartnerNumber.MaxLength = 50
        Me.txtPartnerNumber.Name = "txtPartnerNumber"
        Me.txtPartnerNumber.Size = New System.Drawing.Size(204, 23)
        Me.txtPartnerNumber.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 225)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(87, 22)
        Me.Label3.TabIndex = 327
        Me.Label3.Text = "Datum isporuke:"
        '
        'btnListPaymentType
        '
        Appearance39.Image = CType(resources.GetObject("Appearance32.Image"), Object)
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListPaymentType.Appearance = Appearance39
        Me.btnListPaymentType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListPaymentType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListPaymentType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListPaymentType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListPaymentType.HotTrackAppearance = Appearance40
        Me.btnListPaymentType.Location = New System.Drawing.Point(273, 113)
        Me.btnListPaymentType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListPaymentType.Name = "btnListPaymentType"
        Me.btnListPaymentType.ShowOutline = False
        Me.btnListPaymentType.Size = New System.Drawing.Size(26, 24)
        Me.btnListPaymentType.TabIndex = 3
        Me.btnListPaymentType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListPaymentType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.ContextMenuStrip = Me.cmsCoppy
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(314, 166)
        Me.txtDescription.MaxLength = 1250
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(336, 71)
        Me.txtDescription.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 112)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(87, 22)
        Me.Label8.TabIndex = 324
        Me.Label8.Text = "Način plaćanja:"
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 200)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(87, 22)
        Me.Label2.TabIndex = 314
        Me.Label2.Text = "Datum valute:"
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(311, 9)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(339, 20)
        Me.lblTitle1.TabIndex = 308
        Me.lblTitle1.Text = "OSNOVNI PODACI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoEllipsis = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 175)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label18.Size = New System.Drawing.Size(87, 22)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Datum računa:"
        '
        'lblBROJ_RACUNA
        '
        Me.lblBROJ_RACUNA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance41.TextVAlignAsString = "Middle"
        Me.lblBROJ_RACUNA.Appearance = Appearance41
        Me.lblBROJ_RACUNA.ContextMenuStrip = Me.cmsCoppy
        Me.lblBROJ_RACUNA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBROJ_RACUNA.Location = New System.Drawing.Point(398, 32)
        Me.lblBROJ_RACUNA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBROJ_RACUNA.Name = "lblBROJ_RACUNA"
        Me.lblBROJ_RACUNA.Size = New System.Drawing.Size(251, 23)
        Me.lblBROJ_RACUNA.TabIndex = 9
        '
        'btnListContacts
        '
        Appearance42.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        Appearance42.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance42
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance43
        Me.btnListContacts.Location = New System.Drawing.Point(273, 61)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 1
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListComp
        '
        Appearance44.Image = CType(resources.GetObject("Appearance38.Image"), Object)
        Appearance44.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance44.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance44
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance45
        Me.btnListComp.Location = New System.Drawing.Point(273, 35)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(26, 24)
        Me.btnListComp.TabIndex = 0
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle3
        '
        Me.lblTitle3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle3.AutoEllipsis = True
        Me.lblTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle3.ForeColor = System.Drawing.Color.White
        Me.lblTitle3.Location = New System.Drawing.Point(311, 143)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(342, 20)
        Me.lblTitle3.TabIndex = 311
        Me.lblTitle3.Text = "NAPOMENA"
        Me.lblTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statCompany
        '
        Me.statCompany.AutoEllipsis = True
        Me.statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statCompany.Location = New System.Drawing.Point(6, 37)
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
        Me.statContact.Location = New System.Drawing.Point(6, 62)
        Me.statContact.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.statContact.Name = "statContact"
        Me.statContact.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statContact.Size = New System.Drawing.Size(87, 22)
        Me.statContact.TabIndex = 14
        Me.statContact.Text = "Kontakt:"
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(311, 33)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(84, 26)
        Me.Label6.TabIndex = 312
        Me.Label6.Text = "Broj računa:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance46.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance46
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(93, 36)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(207, 23)
        Me.lblCompany.TabIndex = 346
        '
        'lblContact
        '
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance47.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance47
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.Location = New System.Drawing.Point(93, 62)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(207, 23)
        Me.lblContact.TabIndex = 345
        '
        'lblPaymentType
        '
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance48.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance48.TextVAlignAsString = "Middle"
        Me.lblPaymentType.Appearance = Appearance48
        Me.lblPaymentType.ContextMenuStrip = Me.cmsCoppy
        Me.lblPaymentType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPaymentType.Location = New System.Drawing.Point(93, 114)
        Me.lblPaymentType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPaymentType.Name = "lblPaymentType"
        Me.lblPaymentType.Size = New System.Drawing.Size(207, 23)
        Me.lblPaymentType.TabIndex = 344
        '
        'dtDateDelivered
        '
        Appearance49.BackColor = System.Drawing.Color.LemonChiffon
        Appearance49.FontData.BoldAsString = "False"
        Appearance49.ForeColor = System.Drawing.Color.Black
        Me.dtDateDelivered.Appearance = Appearance49
        Me.dtDateDelivered.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.dtDateDelivered.DateButtons.Add(DateButton2)
        Me.dtDateDelivered.Location = New System.Drawing.Point(96, 224)
        Me.dtDateDelivered.Name = "dtDateDelivered"
        Me.dtDateDelivered.NonAutoSizeHeight = 21
        Me.dtDateDelivered.Size = New System.Drawing.Size(204, 21)
        Me.dtDateDelivered.TabIndex = 7
        Me.dtDateDelivered.Value = New Date(CType(2009, Short), CType(2, Byte), CType(11, Byte), CType(0, Byte), CType(0, Byte), CType(0, Byte), CType(0, Integer))
        '
        'dtDateValuta
        '
        Appearance50.BackColor = System.Drawing.Color.LemonChiffon
        Appearance50.FontData.BoldAsString = "False"
        Appearance50.ForeColor = System.Drawing.Color.Black
        Me.dtDateValuta.Appearance = Appearance50
        Me.dtDateValuta.BackColor = System.Drawing.Color.LemonChiffon
        DateButton3.Caption = "Danas"
        Me.dtDateValuta.DateButtons.Add(DateButton3)
        Me.dtDateValuta.Location = New System.Drawing.Point(96, 199)
        Me.dtDateValuta.Name = "dtDateValuta"
        Me.dtDateValuta.NonAutoSizeHeight = 21
        Me.dtDateValuta.Size = New System.Drawing.Size(204, 21)
        Me.dtDateValuta.TabIndex = 6
        Me.dtDateValuta.Value = New Date(CType(2009, Short), CType(2, Byte), CType(11, Byte), CType(0, Byte), CType(0, Byte), CType(0, Byte), CType(0, Integer))
        '
        'dtDateDocument
        '
        Appearance51.BackColor = System.Drawing.Color.LemonChiffon
        Appearance51.FontData.BoldAsString = "False"
        Appearance51.ForeColor = System.Drawing.Color.Black
        Me.dtDateDocument.Appearance = Appearance51
        Me.dtDateDocument.BackColor = System.Drawing.Color.LemonChiffon
        DateButton4.Caption = "Danas"
        Me.dtDateDocument.DateButtons.Add(DateButton4)
        Me.dtDateDocument.Format = "dd.MM.yyyy. HH:mm"
        Me.dtDateDocument.Location = New System.Drawing.Point(96, 174)
        Me.dtDateDocument.Name = "dtDateDocument"
        Me.dtDateDocument.NonAutoSizeHeight = 21
        Me.dtDateDocument.Size = New System.Drawing.Size(204, 21)
        Me.dtDateDocument.TabIndex = 5
        Me.dtDateDocument.Value = New Date(CType(2009, Short), CType(2, Byte), CType(11, Byte), CType(0, Byte), CType(0, Byte), CType(0, Byte), CType(0, Integer))
        '
        'lblTitle5
        '
        Me.lblTitle5.AutoEllipsis = True
        Me.lblTitle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle5.ForeColor = System.Drawing.Color.White
        Me.lblTitle5.Location = New System.Drawing.Point(7, 9)
        Me.lblTitle5.Name = "lblTitle5"
        Me.lblTitle5.Size = New System.Drawing.Size(292, 20)
        Me.lblTitle5.TabIndex = 365
        Me.lblTitle5.Text = "PODACI PARTNER"
        Me.lblTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnListBillType
        '
        Appearance52.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        Appearance52.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance52.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListBillType.Appearance = Appearance52
        Me.btnListBillType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListBillType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListBillType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListBillType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListBillType.HotTrackAppearance = Appearance53
        Me.btnListBillType.Location = New System.Drawing.Point(273, 87)
        Me.btnListBillType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListBillType.Name = "btnListBillType"
        Me.btnListBillType.ShowOutline = False
        Me.btnListBillType.Size = New System.Drawing.Size(26, 24)
        Me.btnListBillType.TabIndex = 2
        Me.btnListBillType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListBillType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 86)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(87, 22)
        Me.Label10.TabIndex = 373
        Me.Label10.Text = "Vrsta računa:"
        '
        'lblBillType
        '
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance54.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance54.TextVAlignAsString = "Middle"
        Me.lblBillType.Appearance = Appearance54
        Me.lblBillType.ContextMenuStrip = Me.cmsCoppy
        Me.lblBillType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBillType.Location = New System.Drawing.Point(93, 88)
        Me.lblBillType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBillType.Name = "lblBillType"
        Me.lblBillType.Size = New System.Drawing.Size(207, 23)
        Me.lblBillType.TabIndex = 374
        '
        'pan4
        '
        Me.pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan4.Controls.Add(Me.btnDokumenti)
        Me.pan4.Controls.Add(Me.btnPrint_A4)
        Me.pan4.Controls.Add(Me.btnPlacanja)
        Me.pan4.Controls.Add(Me.btnCoppy)
        Me.pan4.Controls.Add(Me.btnPrintPreview)
        Me.pan4.Location = New System.Drawing.Point(660, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(106, 495)
        Me.pan4.TabIndex = 323
        '
        'btnDokumenti
        '
        Me.btnDokumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnDokumenti.Appearance = Appearance55
        Me.btnDokumenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDokumenti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnDokumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDokumenti.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDokumenti.Location = New System.Drawing.Point(4, 77)
        Me.btnDokumenti.Name = "btnDokumenti"
        Me.btnDokumenti.Size = New System.Drawing.Size(98, 34)
        Me.btnDokumenti.TabIndex = 22
        Me.btnDokumenti.Text = "Dokumenti"
        Me.btnDokumenti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDokumenti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint_A4
        '
        Me.btnPrint_A4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        Appearance56.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrint_A4.Appearance = Appearance56
        Me.btnPrint_A4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint_A4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnPrint_A4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint_A4.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint_A4.Location = New System.Drawing.Point(4, 159)
        Me.btnPrint_A4.Name = "btnPrint_A4"
        Me.btnPrint_A4.Size = New System.Drawing.Size(100, 34)
        Me.btnPrint_A4.TabIndex = 16
        Me.btnPrint_A4.Text = "&Ispis A4"
        Me.btnPrint_A4.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint_A4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnPrint_A4.Visible = False
        '
        'btnPlacanja
        '
        Me.btnPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance57.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPlacanja.Appearance = Appearance57
        Me.btnPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPlacanja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnPlacanja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlacanja.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPlacanja.Location = New System.Drawing.Point(3, 3)
        Me.btnPlacanja.Name = "btnPlacanja"
        Me.btnPlacanja.Size = New System.Drawing.Size(98, 34)
        Me.btnPlacanja.TabIndex = 7
        Me.btnPlacanja.Text = "Plaćanja"
        Me.btnPlacanja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPlacanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance58.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance58.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrintPreview.Appearance = Appearance58
        Me.btnPrintPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrintPreview.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnPrintPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPreview.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrintPreview.Location = New System.Drawing.Point(4, 195)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(100, 34)
        Me.btnPrintPreview.TabIndex = 10
        Me.btnPrintPreview.Text = "&Pregled dokumenta"
        Me.btnPrintPreview.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrintPreview.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnPrintPreview.Visible = False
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
        Me.panMain.Size = New System.Drawing.Size(766, 495)
        Me.panMain.TabIndex = 0
        '
        'btnAutoImport
        '
        Me.btnAutoImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance59.Image = My.Resources.Resources.IMPORT
        Appearance59.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance59.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAutoImport.Appearance = Appearance59
        Me.btnAutoImport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAutoImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnAutoImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAutoImport.HotTrackAppearance = Appearance60
        Me.btnAutoImport.Location = New System.Drawing.Point(745, 31)
        Me.btnAutoImport.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAutoImport.Name = "btnAutoImport"
        Me.btnAutoImport.ShowOutline = False
        Me.btnAutoImport.Size = New System.Drawing.Size(26, 24)
        Me.btnAutoImport.TabIndex = 11
        Me.btnAutoImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAutoImport.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'OpenFileDialog_Main
        '
        Me.OpenFileDialog_Main.FileName = "OpenFileDialog1"
        '
        'frm_FIN_UlazniRacun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(775, 606)
        Me.Controls.Add(Me.btnAutoImport)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.panMain)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 455)
        Me.Name = "frm_FIN_UlazniRacun"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.cmsCoppy.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.nePRM_ZAV_TROS_NO_BILL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nePRM_NABAVA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nePRM_ZAV_TROS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nePriceEUR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOZIV_NA_BROJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateKnjizenja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartnerNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateDelivered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateValuta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateDocument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan4.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
