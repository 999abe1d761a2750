Partial Class frm_PROJ_Project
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PROJ_Project))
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
      Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
      Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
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
      Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
      Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
      Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
      Me.pan6 = New System.Windows.Forms.Panel()
      Me.btnUserADD = New Infragistics.Win.Misc.UltraButton()
      Me.btnUserDetail = New Infragistics.Win.Misc.UltraButton()
      Me.grdUsers = New Infragistics.Win.UltraWinGrid.UltraGrid()
      Me.btnUserDelete = New Infragistics.Win.Misc.UltraButton()
      Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
      Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
      Me.statCampaign = New System.Windows.Forms.Label()
      Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
      Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.Label8 = New System.Windows.Forms.Label()
      Me.Label7 = New System.Windows.Forms.Label()
      Me.Label6 = New System.Windows.Forms.Label()
      Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
      Me.btnSave = New Infragistics.Win.Misc.UltraButton()
      Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
      Me.pan1 = New System.Windows.Forms.Panel()
      Me.lblPonPrih = New Infragistics.Win.Misc.UltraLabel()
      Me.Label4 = New System.Windows.Forms.Label()
      Me.btnListOffers = New Infragistics.Win.Misc.UltraButton()
      Me.lblUpit = New Infragistics.Win.Misc.UltraLabel()
      Me.GroupBox2 = New System.Windows.Forms.GroupBox()
      Me.Label5 = New System.Windows.Forms.Label()
      Me.cbKurir = New System.Windows.Forms.CheckBox()
      Me.statMail = New System.Windows.Forms.Label()
      Me.cbMail = New System.Windows.Forms.CheckBox()
      Me.statEmail = New System.Windows.Forms.Label()
      Me.cbEmail = New System.Windows.Forms.CheckBox()
      Me.statPouzece = New System.Windows.Forms.Label()
      Me.cbPouzece = New System.Windows.Forms.CheckBox()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.cbUred = New System.Windows.Forms.CheckBox()
      Me.Label25 = New System.Windows.Forms.Label()
      Me.cbHitno = New System.Windows.Forms.CheckBox()
      Me.lblHitno = New Infragistics.Win.Misc.UltraLabel()
      Me.Label12 = New System.Windows.Forms.Label()
      Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
      Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
      Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
      Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
      Me.txtAPOSTILLE = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
      Me.GroupBox1 = New System.Windows.Forms.GroupBox()
      Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
      Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
      Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
      Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
      Me.statCompany = New System.Windows.Forms.Label()
      Me.statContact = New System.Windows.Forms.Label()
      Me.lblPonuda = New Infragistics.Win.Misc.UltraLabel()
      Me.Label13 = New System.Windows.Forms.Label()
      Me.Label10 = New System.Windows.Forms.Label()
      Me.dtStart = New System.Windows.Forms.DateTimePicker()
      Me.txtNumCopy = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
      Me.dtEnd = New System.Windows.Forms.DateTimePicker()
      Me.Label3 = New System.Windows.Forms.Label()
      Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
      Me.btnListStatusi = New Infragistics.Win.Misc.UltraButton()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel()
      Me.txtName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
      Me.lblTitle2 = New System.Windows.Forms.Label()
      Me.lblDateStop = New Infragistics.Win.Misc.UltraLabel()
      Me.lblDateStart = New Infragistics.Win.Misc.UltraLabel()
      Me.pan3 = New System.Windows.Forms.Panel()
      Me.lblTitle3 = New System.Windows.Forms.Label()
      Me.pan2 = New System.Windows.Forms.Panel()
      Me.btnClose = New Infragistics.Win.Misc.UltraButton()
      Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
      Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
      Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
      Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
      Me.Pan4 = New System.Windows.Forms.Panel()
      Me.btnAkcije = New Infragistics.Win.Misc.UltraButton()
      Me.btnDokumenti = New Infragistics.Win.Misc.UltraButton()
      Me.btnRekapitulacija = New Infragistics.Win.Misc.UltraButton()
      Me.btnGant = New Infragistics.Win.Misc.UltraButton()
      Me.btnPrihRas = New Infragistics.Win.Misc.UltraButton()
      Me.btnFaze = New Infragistics.Win.Misc.UltraButton()
      Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
      Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
      Me.btnADD = New Infragistics.Win.Misc.UltraButton()
      Me.btnListPrihodi = New Infragistics.Win.Misc.UltraButton()
      Me.btnListRashodi = New Infragistics.Win.Misc.UltraButton()
      Me.panMain = New System.Windows.Forms.Panel()
      Me.ttTip = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
      Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
      Me.bwFileCount = New System.ComponentModel.BackgroundWorker()
      Me.UltraTabPageControl7.SuspendLayout()
      CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.UltraTabPageControl1.SuspendLayout()
      Me.pan6.SuspendLayout()
      CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.cmsCoppy.SuspendLayout()
      Me.cmsCoppyCancel.SuspendLayout()
      CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.pan1.SuspendLayout()
      Me.GroupBox2.SuspendLayout()
      CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.UltraTabControl2.SuspendLayout()
      CType(Me.txtAPOSTILLE, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.GroupBox1.SuspendLayout()
      CType(Me.txtNumCopy, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.pan3.SuspendLayout()
      Me.pan2.SuspendLayout()
      Me.Pan4.SuspendLayout()
      Me.panMain.SuspendLayout()
      CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SplitContainer1.Panel1.SuspendLayout()
      Me.SplitContainer1.Panel2.SuspendLayout()
      Me.SplitContainer1.SuspendLayout()
      Me.SuspendLayout()
      '
      'UltraTabPageControl7
      '
      Me.UltraTabPageControl7.Controls.Add(Me.txtDescription)
      Me.UltraTabPageControl7.Location = New System.Drawing.Point(2, 24)
      Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
      Me.UltraTabPageControl7.Size = New System.Drawing.Size(299, 87)
      '
      'txtDescription
      '
      Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
      Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.txtDescription.Location = New System.Drawing.Point(0, 0)
      Me.txtDescription.MaxLength = 1000
      Me.txtDescription.Multiline = True
      Me.txtDescription.Name = "txtDescription"
      Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
      Me.txtDescription.Size = New System.Drawing.Size(299, 87)
      Me.txtDescription.TabIndex = 0
      '
      'UltraTabPageControl1
      '
      Me.UltraTabPageControl1.Controls.Add(Me.pan6)
      Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
      Me.UltraTabPageControl1.Size = New System.Drawing.Size(299, 87)
      '
      'pan6
      '
      Me.pan6.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
      Me.pan6.Controls.Add(Me.btnUserADD)
      Me.pan6.Controls.Add(Me.btnUserDetail)
      Me.pan6.Controls.Add(Me.grdUsers)
      Me.pan6.Controls.Add(Me.btnUserDelete)
      Me.pan6.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pan6.Location = New System.Drawing.Point(0, 0)
      Me.pan6.Name = "pan6"
      Me.pan6.Size = New System.Drawing.Size(299, 87)
      Me.pan6.TabIndex = 0
      '
      'btnUserADD
      '
      Me.btnUserADD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance1.Image = My.Resources.Resources.add
      Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnUserADD.Appearance = Appearance1
      Me.btnUserADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnUserADD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnUserADD.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnUserADD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnUserADD.HotTrackAppearance = Appearance2
      Me.btnUserADD.Location = New System.Drawing.Point(260, 3)
      Me.btnUserADD.Margin = New System.Windows.Forms.Padding(0)
      Me.btnUserADD.Name = "btnUserADD"
      Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnUserADD.PressedAppearance = Appearance3
      Me.btnUserADD.ShowOutline = False
      Me.btnUserADD.Size = New System.Drawing.Size(26, 24)
      Me.btnUserADD.TabIndex = 0
      Me.ttInfo.SetToolTip(Me.btnUserADD, "Dodavanje prava korisnika")
      Me.btnUserADD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnUserADD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnUserDetail
      '
      Me.btnUserDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance4.Image = My.Resources.Resources.detalji
      Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnUserDetail.Appearance = Appearance4
      Me.btnUserDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnUserDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnUserDetail.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnUserDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnUserDetail.HotTrackAppearance = Appearance5
      Me.btnUserDetail.Location = New System.Drawing.Point(260, 28)
      Me.btnUserDetail.Margin = New System.Windows.Forms.Padding(0)
      Me.btnUserDetail.Name = "btnUserDetail"
      Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnUserDetail.PressedAppearance = Appearance6
      Me.btnUserDetail.ShowOutline = False
      Me.btnUserDetail.Size = New System.Drawing.Size(26, 24)
      Me.btnUserDetail.TabIndex = 1
      Me.ttInfo.SetToolTip(Me.btnUserDetail, "Detalji korisnika i njegovih prava")
      Me.btnUserDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnUserDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'grdUsers
      '
      Me.grdUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
              Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.grdUsers.Cursor = System.Windows.Forms.Cursors.Hand
      Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
      Me.grdUsers.DisplayLayout.Appearance = Appearance7
      Me.grdUsers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
      Me.grdUsers.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
      Me.grdUsers.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
      Me.grdUsers.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
      Me.grdUsers.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
      Me.grdUsers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
      Me.grdUsers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
      Me.grdUsers.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
      Me.grdUsers.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
      Me.grdUsers.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
      Me.grdUsers.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
      Me.grdUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.grdUsers.Location = New System.Drawing.Point(1, 0)
      Me.grdUsers.Name = "grdUsers"
      Me.grdUsers.Size = New System.Drawing.Size(255, 86)
      Me.grdUsers.TabIndex = 320
      Me.grdUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnUserDelete
      '
      Me.btnUserDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance8.Image = My.Resources.Resources.Izbaci
      Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnUserDelete.Appearance = Appearance8
      Me.btnUserDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnUserDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnUserDelete.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnUserDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnUserDelete.HotTrackAppearance = Appearance9
      Me.btnUserDelete.Location = New System.Drawing.Point(260, 53)
      Me.btnUserDelete.Margin = New System.Windows.Forms.Padding(0)
      Me.btnUserDelete.Name = "btnUserDelete"
      Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnUserDelete.PressedAppearance = Appearance10
      Me.btnUserDelete.ShowOutline = False
      Me.btnUserDelete.Size = New System.Drawing.Size(26, 24)
      Me.btnUserDelete.TabIndex = 2
      Me.ttInfo.SetToolTip(Me.btnUserDelete, "Brisanje korisnika i njegovih prava ")
      Me.btnUserDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnUserDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnCancel
      '
      Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance11.BackColor2 = System.Drawing.Color.DarkGray
      Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
      Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnCancel.Appearance = Appearance11
      Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
      Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnCancel.HotTrackAppearance = Appearance12
      Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
      Me.btnCancel.Location = New System.Drawing.Point(873, 7)
      Me.btnCancel.Name = "btnCancel"
      Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnCancel.PressedAppearance = Appearance13
      Me.btnCancel.Size = New System.Drawing.Size(94, 30)
      Me.btnCancel.TabIndex = 1
      Me.btnCancel.Text = "&Odustani"
      Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnListUsers
      '
      Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance14.Image = My.Resources.Resources.find2
      Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnListUsers.Appearance = Appearance14
      Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnListUsers.HotTrackAppearance = Appearance15
      Me.btnListUsers.Location = New System.Drawing.Point(250, 61)
      Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
      Me.btnListUsers.Name = "btnListUsers"
      Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnListUsers.PressedAppearance = Appearance16
      Me.btnListUsers.ShowOutline = False
      Me.btnListUsers.Size = New System.Drawing.Size(35, 30)
      Me.btnListUsers.TabIndex = 7
      Me.ttInfo.SetToolTip(Me.btnListUsers, "Lista korisnika")
      Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'statCampaign
      '
      Me.statCampaign.AutoEllipsis = True
      Me.statCampaign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.statCampaign.ForeColor = System.Drawing.Color.Black
      Me.statCampaign.Location = New System.Drawing.Point(5, 56)
      Me.statCampaign.Name = "statCampaign"
      Me.statCampaign.Size = New System.Drawing.Size(70, 33)
      Me.statCampaign.TabIndex = 216
      Me.statCampaign.Text = "Projekt manager:"
      Me.statCampaign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
      'Label8
      '
      Me.Label8.AutoEllipsis = True
      Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label8.ForeColor = System.Drawing.Color.Black
      Me.Label8.Location = New System.Drawing.Point(5, 241)
      Me.Label8.Name = "Label8"
      Me.Label8.Size = New System.Drawing.Size(88, 20)
      Me.Label8.TabIndex = 2
      Me.Label8.Text = "Rok završetka:"
      Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label7
      '
      Me.Label7.AutoEllipsis = True
      Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label7.ForeColor = System.Drawing.Color.Black
      Me.Label7.Location = New System.Drawing.Point(5, 35)
      Me.Label7.Name = "Label7"
      Me.Label7.Size = New System.Drawing.Size(70, 20)
      Me.Label7.TabIndex = 0
      Me.Label7.Text = "Naziv:"
      Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label6
      '
      Me.Label6.AutoEllipsis = True
      Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label6.ForeColor = System.Drawing.Color.Black
      Me.Label6.Location = New System.Drawing.Point(5, 217)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(88, 20)
      Me.Label6.TabIndex = 1
      Me.Label6.Text = "Početak:"
      Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'btnEdit
      '
      Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance17.BackColor2 = System.Drawing.Color.DarkGray
      Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance17.Image = My.Resources.Resources.edit
      Appearance17.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnEdit.Appearance = Appearance17
      Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
      Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnEdit.HotTrackAppearance = Appearance18
      Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
      Me.btnEdit.Location = New System.Drawing.Point(773, 7)
      Me.btnEdit.Name = "btnEdit"
      Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnEdit.PressedAppearance = Appearance19
      Me.btnEdit.Size = New System.Drawing.Size(94, 30)
      Me.btnEdit.TabIndex = 0
      Me.btnEdit.Text = "&Izmijeni"
      Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnSave
      '
      Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance20.BackColor2 = System.Drawing.Color.DarkGray
      Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance20.Image = My.Resources.Resources.save
      Appearance20.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnSave.Appearance = Appearance20
      Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
      Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnSave.HotTrackAppearance = Appearance21
      Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
      Me.btnSave.Location = New System.Drawing.Point(773, 7)
      Me.btnSave.Name = "btnSave"
      Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnSave.PressedAppearance = Appearance22
      Me.btnSave.Size = New System.Drawing.Size(94, 30)
      Me.btnSave.TabIndex = 6
      Me.btnSave.Text = "&Spremi"
      Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'grdItems
      '
      Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
              Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
      Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
      Me.grdItems.DisplayLayout.Appearance = Appearance23
      Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
      Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
      Me.grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
      Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
      Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
      Me.grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
      Me.grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
      Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
      Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
      Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
      Me.grdItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.grdItems.Location = New System.Drawing.Point(3, 29)
      Me.grdItems.Name = "grdItems"
      Me.grdItems.Size = New System.Drawing.Size(567, 571)
      Me.grdItems.TabIndex = 0
      Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'pan1
      '
      Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
      Me.pan1.Controls.Add(Me.lblPonPrih)
      Me.pan1.Controls.Add(Me.Label4)
      Me.pan1.Controls.Add(Me.btnListOffers)
      Me.pan1.Controls.Add(Me.lblUpit)
      Me.pan1.Controls.Add(Me.GroupBox2)
      Me.pan1.Controls.Add(Me.Label12)
      Me.pan1.Controls.Add(Me.UltraTabControl2)
      Me.pan1.Controls.Add(Me.txtAPOSTILLE)
      Me.pan1.Controls.Add(Me.GroupBox1)
      Me.pan1.Controls.Add(Me.lblPonuda)
      Me.pan1.Controls.Add(Me.Label13)
      Me.pan1.Controls.Add(Me.Label10)
      Me.pan1.Controls.Add(Me.dtStart)
      Me.pan1.Controls.Add(Me.txtNumCopy)
      Me.pan1.Controls.Add(Me.dtEnd)
      Me.pan1.Controls.Add(Me.Label3)
      Me.pan1.Controls.Add(Me.lblStatus)
      Me.pan1.Controls.Add(Me.btnListStatusi)
      Me.pan1.Controls.Add(Me.Label1)
      Me.pan1.Controls.Add(Me.lblUserAssign)
      Me.pan1.Controls.Add(Me.txtName)
      Me.pan1.Controls.Add(Me.lblTitle2)
      Me.pan1.Controls.Add(Me.statCampaign)
      Me.pan1.Controls.Add(Me.Label7)
      Me.pan1.Controls.Add(Me.Label8)
      Me.pan1.Controls.Add(Me.Label6)
      Me.pan1.Controls.Add(Me.btnListUsers)
      Me.pan1.Controls.Add(Me.lblDateStop)
      Me.pan1.Controls.Add(Me.lblDateStart)
      Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pan1.Location = New System.Drawing.Point(0, 0)
      Me.pan1.Name = "pan1"
      Me.pan1.Size = New System.Drawing.Size(295, 601)
      Me.pan1.TabIndex = 0
      '
      'lblPonPrih
      '
      Me.lblPonPrih.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance24.TextVAlignAsString = "Middle"
      Me.lblPonPrih.Appearance = Appearance24
      Me.lblPonPrih.ContextMenuStrip = Me.cmsCoppy
      Me.lblPonPrih.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblPonPrih.Location = New System.Drawing.Point(99, 451)
      Me.lblPonPrih.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblPonPrih.Name = "lblPonPrih"
      Me.lblPonPrih.Size = New System.Drawing.Size(184, 30)
      Me.lblPonPrih.TabIndex = 421
      '
      'Label4
      '
      Me.Label4.AutoEllipsis = True
      Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label4.Location = New System.Drawing.Point(7, 452)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(86, 30)
      Me.Label4.TabIndex = 420
      Me.Label4.Text = "Ponuda / Prihodi"
      Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'btnListOffers
      '
      Me.btnListOffers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
      Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnListOffers.Appearance = Appearance25
      Me.btnListOffers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnListOffers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnListOffers.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnListOffers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
      Me.btnListOffers.HotTrackAppearance = Appearance26
      Me.btnListOffers.Location = New System.Drawing.Point(250, 419)
      Me.btnListOffers.Margin = New System.Windows.Forms.Padding(0)
      Me.btnListOffers.Name = "btnListOffers"
      Me.btnListOffers.ShowOutline = False
      Me.btnListOffers.Size = New System.Drawing.Size(35, 30)
      Me.btnListOffers.TabIndex = 419
      Me.btnListOffers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnListOffers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'lblUpit
      '
      Me.lblUpit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance27.TextVAlignAsString = "Middle"
      Me.lblUpit.Appearance = Appearance27
      Me.lblUpit.ContextMenuStrip = Me.cmsCoppy
      Me.lblUpit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblUpit.Location = New System.Drawing.Point(99, 385)
      Me.lblUpit.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblUpit.Name = "lblUpit"
      Me.lblUpit.Size = New System.Drawing.Size(186, 30)
      Me.lblUpit.TabIndex = 20
      '
      'GroupBox2
      '
      Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.GroupBox2.Controls.Add(Me.Label5)
      Me.GroupBox2.Controls.Add(Me.cbKurir)
      Me.GroupBox2.Controls.Add(Me.statMail)
      Me.GroupBox2.Controls.Add(Me.cbMail)
      Me.GroupBox2.Controls.Add(Me.statEmail)
      Me.GroupBox2.Controls.Add(Me.cbEmail)
      Me.GroupBox2.Controls.Add(Me.statPouzece)
      Me.GroupBox2.Controls.Add(Me.cbPouzece)
      Me.GroupBox2.Controls.Add(Me.Label2)
      Me.GroupBox2.Controls.Add(Me.cbUred)
      Me.GroupBox2.Controls.Add(Me.Label25)
      Me.GroupBox2.Controls.Add(Me.cbHitno)
      Me.GroupBox2.Controls.Add(Me.lblHitno)
      Me.GroupBox2.Location = New System.Drawing.Point(3, 316)
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.Size = New System.Drawing.Size(286, 64)
      Me.GroupBox2.TabIndex = 18
      Me.GroupBox2.TabStop = False
      Me.GroupBox2.Text = "Isporuka"
      '
      'Label5
      '
      Me.Label5.AutoEllipsis = True
      Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label5.ForeColor = System.Drawing.Color.Black
      Me.Label5.Location = New System.Drawing.Point(182, 37)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(53, 21)
      Me.Label5.TabIndex = 421
      Me.Label5.Text = "Kurir"
      Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cbKurir
      '
      Me.cbKurir.AutoSize = True
      Me.cbKurir.Location = New System.Drawing.Point(243, 43)
      Me.cbKurir.Name = "cbKurir"
      Me.cbKurir.Size = New System.Drawing.Size(15, 14)
      Me.cbKurir.TabIndex = 422
      Me.cbKurir.UseVisualStyleBackColor = True
      '
      'statMail
      '
      Me.statMail.AutoEllipsis = True
      Me.statMail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.statMail.ForeColor = System.Drawing.Color.Black
      Me.statMail.Location = New System.Drawing.Point(87, 37)
      Me.statMail.Name = "statMail"
      Me.statMail.Size = New System.Drawing.Size(53, 21)
      Me.statMail.TabIndex = 4
      Me.statMail.Text = "Pošta"
      Me.statMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cbMail
      '
      Me.cbMail.AutoSize = True
      Me.cbMail.Location = New System.Drawing.Point(142, 41)
      Me.cbMail.Name = "cbMail"
      Me.cbMail.Size = New System.Drawing.Size(15, 14)
      Me.cbMail.TabIndex = 6
      Me.cbMail.UseVisualStyleBackColor = True
      '
      'statEmail
      '
      Me.statEmail.AutoEllipsis = True
      Me.statEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.statEmail.ForeColor = System.Drawing.Color.Black
      Me.statEmail.Location = New System.Drawing.Point(87, 16)
      Me.statEmail.Name = "statEmail"
      Me.statEmail.Size = New System.Drawing.Size(53, 21)
      Me.statEmail.TabIndex = 3
      Me.statEmail.Text = "eMail:"
      Me.statEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cbEmail
      '
      Me.cbEmail.AutoSize = True
      Me.cbEmail.Location = New System.Drawing.Point(142, 20)
      Me.cbEmail.Name = "cbEmail"
      Me.cbEmail.Size = New System.Drawing.Size(15, 14)
      Me.cbEmail.TabIndex = 5
      Me.cbEmail.UseVisualStyleBackColor = True
      '
      'statPouzece
      '
      Me.statPouzece.AutoEllipsis = True
      Me.statPouzece.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.statPouzece.ForeColor = System.Drawing.Color.Black
      Me.statPouzece.Location = New System.Drawing.Point(6, 37)
      Me.statPouzece.Name = "statPouzece"
      Me.statPouzece.Size = New System.Drawing.Size(53, 21)
      Me.statPouzece.TabIndex = 2
      Me.statPouzece.Text = "Pouzeće:"
      Me.statPouzece.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cbPouzece
      '
      Me.cbPouzece.AutoSize = True
      Me.cbPouzece.Location = New System.Drawing.Point(61, 41)
      Me.cbPouzece.Name = "cbPouzece"
      Me.cbPouzece.Size = New System.Drawing.Size(15, 14)
      Me.cbPouzece.TabIndex = 420
      Me.cbPouzece.UseVisualStyleBackColor = True
      '
      'Label2
      '
      Me.Label2.AutoEllipsis = True
      Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label2.ForeColor = System.Drawing.Color.Black
      Me.Label2.Location = New System.Drawing.Point(6, 16)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(53, 21)
      Me.Label2.TabIndex = 1
      Me.Label2.Text = "Ured:"
      Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cbUred
      '
      Me.cbUred.AutoSize = True
      Me.cbUred.Location = New System.Drawing.Point(61, 20)
      Me.cbUred.Name = "cbUred"
      Me.cbUred.Size = New System.Drawing.Size(15, 14)
      Me.cbUred.TabIndex = 6
      Me.cbUred.UseVisualStyleBackColor = True
      '
      'Label25
      '
      Me.Label25.AutoEllipsis = True
      Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label25.ForeColor = System.Drawing.Color.Black
      Me.Label25.Location = New System.Drawing.Point(182, 12)
      Me.Label25.Name = "Label25"
      Me.Label25.Size = New System.Drawing.Size(53, 29)
      Me.Label25.TabIndex = 401
      Me.Label25.Text = "Hitno:"
      Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cbHitno
      '
      Me.cbHitno.AutoSize = True
      Me.cbHitno.Location = New System.Drawing.Point(243, 23)
      Me.cbHitno.Name = "cbHitno"
      Me.cbHitno.Size = New System.Drawing.Size(15, 14)
      Me.cbHitno.TabIndex = 0
      Me.cbHitno.UseVisualStyleBackColor = True
      '
      'lblHitno
      '
      Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance28.TextVAlignAsString = "Middle"
      Me.lblHitno.Appearance = Appearance28
      Me.lblHitno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblHitno.Location = New System.Drawing.Point(241, 16)
      Me.lblHitno.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblHitno.Name = "lblHitno"
      Me.lblHitno.Size = New System.Drawing.Size(39, 23)
      Me.lblHitno.TabIndex = 6
      '
      'Label12
      '
      Me.Label12.AutoEllipsis = True
      Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label12.Location = New System.Drawing.Point(7, 386)
      Me.Label12.Name = "Label12"
      Me.Label12.Size = New System.Drawing.Size(86, 30)
      Me.Label12.TabIndex = 379
      Me.Label12.Text = "Upit:"
      Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'UltraTabControl2
      '
      Me.UltraTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
              Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance29.BackColor = System.Drawing.Color.SteelBlue
      Appearance29.ForeColor = System.Drawing.Color.White
      Me.UltraTabControl2.Appearance = Appearance29
      Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage5)
      Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage6)
      Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage7)
      Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl7)
      Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl1)
      Me.UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
      Me.UltraTabControl2.Location = New System.Drawing.Point(3, 485)
      Me.UltraTabControl2.Name = "UltraTabControl2"
      Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
      Appearance30.ForeColor = System.Drawing.Color.White
      Me.UltraTabControl2.SelectedTabAppearance = Appearance30
      Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage5
      Me.UltraTabControl2.Size = New System.Drawing.Size(303, 113)
      Me.UltraTabControl2.TabIndex = 418
      UltraTab1.Key = "BASE"
      UltraTab1.TabPage = Me.UltraTabPageControl7
      UltraTab1.Text = "NAPOMENA"
      UltraTab2.Key = "PERMISSIONS"
      UltraTab2.TabPage = Me.UltraTabPageControl1
      UltraTab2.Text = "PRAVA KORISNIKA PROJEKTA"
      Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
      Me.UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'UltraTabSharedControlsPage5
      '
      Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
      Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
      Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(299, 87)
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
      'txtAPOSTILLE
      '
      Me.txtAPOSTILLE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txtAPOSTILLE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.txtAPOSTILLE.Location = New System.Drawing.Point(94, 290)
      Me.txtAPOSTILLE.MaxLength = 50
      Me.txtAPOSTILLE.Name = "txtAPOSTILLE"
      Me.txtAPOSTILLE.Size = New System.Drawing.Size(191, 23)
      Me.txtAPOSTILLE.TabIndex = 17
      '
      'GroupBox1
      '
      Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.GroupBox1.Controls.Add(Me.lblCompany)
      Me.GroupBox1.Controls.Add(Me.lblContact)
      Me.GroupBox1.Controls.Add(Me.btnListContacts)
      Me.GroupBox1.Controls.Add(Me.btnListComp)
      Me.GroupBox1.Controls.Add(Me.statCompany)
      Me.GroupBox1.Controls.Add(Me.statContact)
      Me.GroupBox1.Location = New System.Drawing.Point(3, 126)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(288, 86)
      Me.GroupBox1.TabIndex = 9
      Me.GroupBox1.TabStop = False
      Me.GroupBox1.Text = "Naručitelj"
      '
      'lblCompany
      '
      Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance31.TextVAlignAsString = "Middle"
      Me.lblCompany.Appearance = Appearance31
      Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
      Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblCompany.Location = New System.Drawing.Point(83, 15)
      Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblCompany.Name = "lblCompany"
      Me.lblCompany.Size = New System.Drawing.Size(161, 30)
      Me.lblCompany.TabIndex = 374
      '
      'lblContact
      '
      Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance32.TextVAlignAsString = "Middle"
      Me.lblContact.Appearance = Appearance32
      Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
      Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblContact.Location = New System.Drawing.Point(83, 48)
      Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblContact.Name = "lblContact"
      Me.lblContact.Size = New System.Drawing.Size(161, 30)
      Me.lblContact.TabIndex = 373
      '
      'btnListContacts
      '
      Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance33.Image = CType(resources.GetObject("Appearance33.Image"), Object)
      Appearance33.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnListContacts.Appearance = Appearance33
      Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
      Me.btnListContacts.HotTrackAppearance = Appearance34
      Me.btnListContacts.Location = New System.Drawing.Point(247, 48)
      Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
      Me.btnListContacts.Name = "btnListContacts"
      Me.btnListContacts.ShowOutline = False
      Me.btnListContacts.Size = New System.Drawing.Size(35, 30)
      Me.btnListContacts.TabIndex = 1
      Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnListComp
      '
      Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance35.Image = CType(resources.GetObject("Appearance35.Image"), Object)
      Appearance35.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance35.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnListComp.Appearance = Appearance35
      Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
      Me.btnListComp.HotTrackAppearance = Appearance36
      Me.btnListComp.Location = New System.Drawing.Point(247, 15)
      Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
      Me.btnListComp.Name = "btnListComp"
      Me.btnListComp.ShowOutline = False
      Me.btnListComp.Size = New System.Drawing.Size(35, 30)
      Me.btnListComp.TabIndex = 0
      Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'statCompany
      '
      Me.statCompany.AutoEllipsis = True
      Me.statCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.statCompany.Location = New System.Drawing.Point(4, 16)
      Me.statCompany.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
      Me.statCompany.Name = "statCompany"
      Me.statCompany.Size = New System.Drawing.Size(73, 30)
      Me.statCompany.TabIndex = 371
      Me.statCompany.Text = "Firma:"
      Me.statCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'statContact
      '
      Me.statContact.AutoEllipsis = True
      Me.statContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.statContact.Location = New System.Drawing.Point(4, 49)
      Me.statContact.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
      Me.statContact.Name = "statContact"
      Me.statContact.Size = New System.Drawing.Size(73, 30)
      Me.statContact.TabIndex = 372
      Me.statContact.Text = "Kontakt:"
      Me.statContact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblPonuda
      '
      Me.lblPonuda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance37.TextVAlignAsString = "Middle"
      Me.lblPonuda.Appearance = Appearance37
      Me.lblPonuda.ContextMenuStrip = Me.cmsCoppy
      Me.lblPonuda.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblPonuda.Location = New System.Drawing.Point(99, 418)
      Me.lblPonuda.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblPonuda.Name = "lblPonuda"
      Me.lblPonuda.Size = New System.Drawing.Size(148, 30)
      Me.lblPonuda.TabIndex = 19
      '
      'Label13
      '
      Me.Label13.AutoEllipsis = True
      Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label13.ForeColor = System.Drawing.Color.Black
      Me.Label13.Location = New System.Drawing.Point(5, 287)
      Me.Label13.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
      Me.Label13.Name = "Label13"
      Me.Label13.Size = New System.Drawing.Size(86, 30)
      Me.Label13.TabIndex = 417
      Me.Label13.Text = "Apostille:"
      Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'Label10
      '
      Me.Label10.AutoEllipsis = True
      Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label10.Location = New System.Drawing.Point(7, 419)
      Me.Label10.Name = "Label10"
      Me.Label10.Size = New System.Drawing.Size(86, 30)
      Me.Label10.TabIndex = 1
      Me.Label10.Text = "Ponuda:"
      Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'dtStart
      '
      Me.dtStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.dtStart.CalendarForeColor = System.Drawing.Color.Black
      Me.dtStart.CalendarMonthBackground = System.Drawing.Color.White
      Me.dtStart.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.dtStart.CalendarTitleForeColor = System.Drawing.Color.White
      Me.dtStart.CalendarTrailingForeColor = System.Drawing.Color.Gray
      Me.dtStart.CustomFormat = "dd.MM.yyyy. "
      Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
      Me.dtStart.Location = New System.Drawing.Point(94, 215)
      Me.dtStart.Name = "dtStart"
      Me.dtStart.Size = New System.Drawing.Size(191, 20)
      Me.dtStart.TabIndex = 15
      '
      'txtNumCopy
      '
      Me.txtNumCopy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txtNumCopy.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.txtNumCopy.Location = New System.Drawing.Point(94, 264)
      Me.txtNumCopy.MaxLength = 50
      Me.txtNumCopy.Name = "txtNumCopy"
      Me.txtNumCopy.Size = New System.Drawing.Size(191, 23)
      Me.txtNumCopy.TabIndex = 16
      '
      'dtEnd
      '
      Me.dtEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.dtEnd.CalendarForeColor = System.Drawing.Color.Black
      Me.dtEnd.CalendarMonthBackground = System.Drawing.Color.White
      Me.dtEnd.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.dtEnd.CalendarTitleForeColor = System.Drawing.Color.White
      Me.dtEnd.CalendarTrailingForeColor = System.Drawing.Color.Gray
      Me.dtEnd.CustomFormat = "dd.MM.yyyy. HH:mm"
      Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
      Me.dtEnd.Location = New System.Drawing.Point(94, 239)
      Me.dtEnd.Name = "dtEnd"
      Me.dtEnd.Size = New System.Drawing.Size(191, 20)
      Me.dtEnd.TabIndex = 14
      '
      'Label3
      '
      Me.Label3.AutoEllipsis = True
      Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label3.ForeColor = System.Drawing.Color.Black
      Me.Label3.Location = New System.Drawing.Point(5, 261)
      Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(86, 30)
      Me.Label3.TabIndex = 413
      Me.Label3.Text = "Količina kopija:"
      Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblStatus
      '
      Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance38.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance38.TextVAlignAsString = "Middle"
      Me.lblStatus.Appearance = Appearance38
      Me.lblStatus.ContextMenuStrip = Me.cmsCoppy
      Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblStatus.Location = New System.Drawing.Point(85, 94)
      Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblStatus.Name = "lblStatus"
      Me.lblStatus.Size = New System.Drawing.Size(162, 30)
      Me.lblStatus.TabIndex = 415
      '
      'btnListStatusi
      '
      Me.btnListStatusi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance39.Image = CType(resources.GetObject("Appearance39.Image"), Object)
      Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
      Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
      Me.btnListStatusi.Appearance = Appearance39
      Me.btnListStatusi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
      Me.btnListStatusi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnListStatusi.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnListStatusi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
      Me.btnListStatusi.HotTrackAppearance = Appearance40
      Me.btnListStatusi.Location = New System.Drawing.Point(250, 94)
      Me.btnListStatusi.Margin = New System.Windows.Forms.Padding(0)
      Me.btnListStatusi.Name = "btnListStatusi"
      Me.btnListStatusi.ShowOutline = False
      Me.btnListStatusi.Size = New System.Drawing.Size(35, 30)
      Me.btnListStatusi.TabIndex = 8
      Me.btnListStatusi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnListStatusi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'Label1
      '
      Me.Label1.AutoEllipsis = True
      Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Label1.Location = New System.Drawing.Point(5, 94)
      Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(75, 30)
      Me.Label1.TabIndex = 414
      Me.Label1.Text = "Status:"
      Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblUserAssign
      '
      Me.lblUserAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance41.TextVAlignAsString = "Middle"
      Me.lblUserAssign.Appearance = Appearance41
      Me.lblUserAssign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblUserAssign.Location = New System.Drawing.Point(85, 61)
      Me.lblUserAssign.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblUserAssign.Name = "lblUserAssign"
      Me.lblUserAssign.Size = New System.Drawing.Size(162, 30)
      Me.lblUserAssign.TabIndex = 404
      '
      'txtName
      '
      Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txtName.Location = New System.Drawing.Point(86, 35)
      Me.txtName.MaxLength = 70
      Me.txtName.Name = "txtName"
      Me.txtName.Size = New System.Drawing.Size(199, 21)
      Me.txtName.TabIndex = 0
      '
      'lblTitle2
      '
      Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblTitle2.AutoEllipsis = True
      Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
      Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblTitle2.ForeColor = System.Drawing.Color.White
      Me.lblTitle2.Location = New System.Drawing.Point(6, 6)
      Me.lblTitle2.Name = "lblTitle2"
      Me.lblTitle2.Size = New System.Drawing.Size(285, 20)
      Me.lblTitle2.TabIndex = 312
      Me.lblTitle2.Text = "OSNOVNI PODACI"
      Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'lblDateStop
      '
      Me.lblDateStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance42.TextVAlignAsString = "Middle"
      Me.lblDateStop.Appearance = Appearance42
      Me.lblDateStop.ContextMenuStrip = Me.cmsCoppyCancel
      Me.lblDateStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblDateStop.Location = New System.Drawing.Point(93, 239)
      Me.lblDateStop.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblDateStop.Name = "lblDateStop"
      Me.lblDateStop.Size = New System.Drawing.Size(192, 22)
      Me.lblDateStop.TabIndex = 11
      '
      'lblDateStart
      '
      Me.lblDateStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
      Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
      Appearance43.TextVAlignAsString = "Middle"
      Me.lblDateStart.Appearance = Appearance43
      Me.lblDateStart.ContextMenuStrip = Me.cmsCoppyCancel
      Me.lblDateStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblDateStart.Location = New System.Drawing.Point(93, 215)
      Me.lblDateStart.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
      Me.lblDateStart.Name = "lblDateStart"
      Me.lblDateStart.Size = New System.Drawing.Size(192, 22)
      Me.lblDateStart.TabIndex = 10
      '
      'pan3
      '
      Me.pan3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
              Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
      Me.pan3.Controls.Add(Me.lblTitle3)
      Me.pan3.Controls.Add(Me.grdItems)
      Me.pan3.Location = New System.Drawing.Point(2, -2)
      Me.pan3.Name = "pan3"
      Me.pan3.Size = New System.Drawing.Size(573, 603)
      Me.pan3.TabIndex = 319
      '
      'lblTitle3
      '
      Me.lblTitle3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblTitle3.AutoEllipsis = True
      Me.lblTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
      Me.lblTitle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.lblTitle3.ForeColor = System.Drawing.Color.White
      Me.lblTitle3.Location = New System.Drawing.Point(6, 6)
      Me.lblTitle3.Name = "lblTitle3"
      Me.lblTitle3.Size = New System.Drawing.Size(564, 20)
      Me.lblTitle3.TabIndex = 312
      Me.lblTitle3.Text = "PROJEKTNI ZADACI"
      Me.lblTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
      Me.pan2.Location = New System.Drawing.Point(5, 612)
      Me.pan2.Name = "pan2"
      Me.pan2.Size = New System.Drawing.Size(972, 45)
      Me.pan2.TabIndex = 1
      '
      'btnClose
      '
      Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance44.BackColor2 = System.Drawing.Color.DarkGray
      Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance44.Image = My.Resources.Resources.Izlaz
      Me.btnClose.Appearance = Appearance44
      Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnClose.HotTrackAppearance = Appearance45
      Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
      Me.btnClose.Location = New System.Drawing.Point(873, 8)
      Me.btnClose.Name = "btnClose"
      Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnClose.PressedAppearance = Appearance46
      Me.btnClose.Size = New System.Drawing.Size(94, 30)
      Me.btnClose.TabIndex = 2
      Me.btnClose.Text = "&Zatvori"
      Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnPrint
      '
      Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance47.BackColor2 = System.Drawing.Color.DarkGray
      Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance47.Image = CType(resources.GetObject("Appearance47.Image"), Object)
      Appearance47.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnPrint.Appearance = Appearance47
      Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnPrint.HotTrackAppearance = Appearance48
      Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnPrint.Location = New System.Drawing.Point(4, 321)
      Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
      Me.btnPrint.Name = "btnPrint"
      Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnPrint.PressedAppearance = Appearance49
      Me.btnPrint.Size = New System.Drawing.Size(87, 34)
      Me.btnPrint.TabIndex = 1
      Me.btnPrint.Text = "&Ispiši "
      Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnExcel
      '
      Appearance50.BackColor2 = System.Drawing.Color.DarkGray
      Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance50.Image = My.Resources.Resources.EXCEL_ICON
      Me.btnExcel.Appearance = Appearance50
      Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnExcel.HotTrackAppearance = Appearance51
      Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnExcel.Location = New System.Drawing.Point(4, 286)
      Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
      Me.btnExcel.Name = "btnExcel"
      Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnExcel.PressedAppearance = Appearance52
      Me.btnExcel.Size = New System.Drawing.Size(87, 34)
      Me.btnExcel.TabIndex = 0
      Me.btnExcel.Text = "Zadaci  u excel"
      Me.ttInfo.SetToolTip(Me.btnExcel, "Izvoz tablice zadataka u excel")
      Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'Pan4
      '
      Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
      Me.Pan4.Controls.Add(Me.btnAkcije)
      Me.Pan4.Controls.Add(Me.btnDokumenti)
      Me.Pan4.Controls.Add(Me.btnRekapitulacija)
      Me.Pan4.Controls.Add(Me.btnGant)
      Me.Pan4.Controls.Add(Me.btnPrihRas)
      Me.Pan4.Controls.Add(Me.btnFaze)
      Me.Pan4.Controls.Add(Me.btnDelete)
      Me.Pan4.Controls.Add(Me.btnPrint)
      Me.Pan4.Controls.Add(Me.btnExcel)
      Me.Pan4.Controls.Add(Me.btnDetail)
      Me.Pan4.Controls.Add(Me.btnADD)
      Me.Pan4.Controls.Add(Me.btnListPrihodi)
      Me.Pan4.Controls.Add(Me.btnListRashodi)
      Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Me.Pan4.Location = New System.Drawing.Point(578, 0)
      Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
      Me.Pan4.Name = "Pan4"
      Me.Pan4.Size = New System.Drawing.Size(94, 601)
      Me.Pan4.TabIndex = 0
      '
      'btnAkcije
      '
      Me.btnAkcije.AcceptsFocus = False
      Me.btnAkcije.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance53.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnAkcije.Appearance = Appearance53
      Me.btnAkcije.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnAkcije.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnAkcije.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnAkcije.ImageSize = New System.Drawing.Size(20, 20)
      Me.btnAkcije.Location = New System.Drawing.Point(4, 6)
      Me.btnAkcije.Name = "btnAkcije"
      Me.btnAkcije.Size = New System.Drawing.Size(87, 34)
      Me.btnAkcije.TabIndex = 29
      Me.btnAkcije.Text = "Akcije"
      Me.btnAkcije.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnAkcije.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnDokumenti
      '
      Me.btnDokumenti.AcceptsFocus = False
      Me.btnDokumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance54.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnDokumenti.Appearance = Appearance54
      Me.btnDokumenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnDokumenti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnDokumenti.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnDokumenti.ImageSize = New System.Drawing.Size(20, 20)
      Me.btnDokumenti.Location = New System.Drawing.Point(4, 356)
      Me.btnDokumenti.Name = "btnDokumenti"
      Me.btnDokumenti.Size = New System.Drawing.Size(87, 34)
      Me.btnDokumenti.TabIndex = 23
      Me.btnDokumenti.Text = "Dokumenti"
      Me.btnDokumenti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnDokumenti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnRekapitulacija
      '
      Me.btnRekapitulacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance55.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnRekapitulacija.Appearance = Appearance55
      Me.btnRekapitulacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnRekapitulacija.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnRekapitulacija.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnRekapitulacija.ImageSize = New System.Drawing.Size(20, 20)
      Me.btnRekapitulacija.Location = New System.Drawing.Point(4, 391)
      Me.btnRekapitulacija.Margin = New System.Windows.Forms.Padding(0)
      Me.btnRekapitulacija.Name = "btnRekapitulacija"
      Me.btnRekapitulacija.Size = New System.Drawing.Size(87, 34)
      Me.btnRekapitulacija.TabIndex = 22
      Me.btnRekapitulacija.Text = "Rekapitulacija projekta"
      Me.btnRekapitulacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnRekapitulacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnGant
      '
      Me.btnGant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Appearance56.BackColor2 = System.Drawing.Color.DarkGray
      Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance56.Image = CType(resources.GetObject("Appearance56.Image"), Object)
      Appearance56.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
      Me.btnGant.Appearance = Appearance56
      Me.btnGant.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnGant.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnGant.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnGant.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance57.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnGant.HotTrackAppearance = Appearance57
      Me.btnGant.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnGant.Location = New System.Drawing.Point(4, 426)
      Me.btnGant.Margin = New System.Windows.Forms.Padding(0)
      Me.btnGant.Name = "btnGant"
      Appearance58.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnGant.PressedAppearance = Appearance58
      Me.btnGant.Size = New System.Drawing.Size(87, 34)
      Me.btnGant.TabIndex = 9
      Me.btnGant.Text = "&Gantogram"
      Me.btnGant.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnGant.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      Me.btnGant.Visible = False
      '
      'btnPrihRas
      '
      Appearance59.BackColor2 = System.Drawing.Color.DarkGray
      Appearance59.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Me.btnPrihRas.Appearance = Appearance59
      Me.btnPrihRas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnPrihRas.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnPrihRas.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnPrihRas.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnPrihRas.HotTrackAppearance = Appearance60
      Me.btnPrihRas.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnPrihRas.Location = New System.Drawing.Point(4, 216)
      Me.btnPrihRas.Margin = New System.Windows.Forms.Padding(0)
      Me.btnPrihRas.Name = "btnPrihRas"
      Appearance61.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnPrihRas.PressedAppearance = Appearance61
      Me.btnPrihRas.Size = New System.Drawing.Size(87, 34)
      Me.btnPrihRas.TabIndex = 7
      Me.btnPrihRas.Text = "PRIHODI / RASHODI"
      Me.btnPrihRas.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnPrihRas.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnFaze
      '
      Appearance62.BackColor2 = System.Drawing.Color.DarkGray
      Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Me.btnFaze.Appearance = Appearance62
      Me.btnFaze.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnFaze.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnFaze.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnFaze.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance63.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnFaze.HotTrackAppearance = Appearance63
      Me.btnFaze.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnFaze.Location = New System.Drawing.Point(4, 251)
      Me.btnFaze.Margin = New System.Windows.Forms.Padding(0)
      Me.btnFaze.Name = "btnFaze"
      Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnFaze.PressedAppearance = Appearance64
      Me.btnFaze.Size = New System.Drawing.Size(87, 34)
      Me.btnFaze.TabIndex = 8
      Me.btnFaze.Text = "Projektne faze"
      Me.btnFaze.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnFaze.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnDelete
      '
      Appearance65.BackColor2 = System.Drawing.Color.DarkGray
      Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance65.Image = My.Resources.Resources.Izbaci
      Me.btnDelete.Appearance = Appearance65
      Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnDelete.HotTrackAppearance = Appearance66
      Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnDelete.Location = New System.Drawing.Point(4, 111)
      Me.btnDelete.Margin = New System.Windows.Forms.Padding(0)
      Me.btnDelete.Name = "btnDelete"
      Appearance67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnDelete.PressedAppearance = Appearance67
      Me.btnDelete.Size = New System.Drawing.Size(87, 34)
      Me.btnDelete.TabIndex = 4
      Me.btnDelete.Text = "Brisanje zadatka"
      Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnDetail
      '
      Appearance68.BackColor2 = System.Drawing.Color.DarkGray
      Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance68.Image = My.Resources.Resources.detalji
      Me.btnDetail.Appearance = Appearance68
      Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnDetail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance69.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnDetail.HotTrackAppearance = Appearance69
      Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnDetail.Location = New System.Drawing.Point(4, 76)
      Me.btnDetail.Margin = New System.Windows.Forms.Padding(0)
      Me.btnDetail.Name = "btnDetail"
      Appearance70.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnDetail.PressedAppearance = Appearance70
      Me.btnDetail.Size = New System.Drawing.Size(87, 34)
      Me.btnDetail.TabIndex = 3
      Me.btnDetail.Text = "Detalji zadatka"
      Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnADD
      '
      Appearance71.BackColor2 = System.Drawing.Color.DarkGray
      Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance71.Image = My.Resources.Resources.add
      Me.btnADD.Appearance = Appearance71
      Me.btnADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnADD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnADD.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnADD.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance72.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnADD.HotTrackAppearance = Appearance72
      Me.btnADD.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnADD.Location = New System.Drawing.Point(4, 41)
      Me.btnADD.Margin = New System.Windows.Forms.Padding(0)
      Me.btnADD.Name = "btnADD"
      Appearance73.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnADD.PressedAppearance = Appearance73
      Me.btnADD.Size = New System.Drawing.Size(87, 34)
      Me.btnADD.TabIndex = 2
      Me.btnADD.Text = "Dodavanje zadatka"
      Me.btnADD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnADD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnListPrihodi
      '
      Appearance74.BackColor2 = System.Drawing.Color.DarkGray
      Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance74.Image = My.Resources.Resources.US_dollar_icon
      Me.btnListPrihodi.Appearance = Appearance74
      Me.btnListPrihodi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnListPrihodi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnListPrihodi.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnListPrihodi.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance75.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnListPrihodi.HotTrackAppearance = Appearance75
      Me.btnListPrihodi.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnListPrihodi.Location = New System.Drawing.Point(4, 181)
      Me.btnListPrihodi.Margin = New System.Windows.Forms.Padding(0)
      Me.btnListPrihodi.Name = "btnListPrihodi"
      Appearance76.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnListPrihodi.PressedAppearance = Appearance76
      Me.btnListPrihodi.Size = New System.Drawing.Size(87, 34)
      Me.btnListPrihodi.TabIndex = 6
      Me.btnListPrihodi.Text = "Prihodi"
      Me.btnListPrihodi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnListPrihodi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'btnListRashodi
      '
      Appearance77.BackColor2 = System.Drawing.Color.DarkGray
      Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
      Appearance77.Image = My.Resources.Resources.US_dollar_icon_RED
      Me.btnListRashodi.Appearance = Appearance77
      Me.btnListRashodi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
      Me.btnListRashodi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
      Me.btnListRashodi.Cursor = System.Windows.Forms.Cursors.Hand
      Me.btnListRashodi.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
      Appearance78.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnListRashodi.HotTrackAppearance = Appearance78
      Me.btnListRashodi.ImageSize = New System.Drawing.Size(18, 18)
      Me.btnListRashodi.Location = New System.Drawing.Point(4, 146)
      Me.btnListRashodi.Margin = New System.Windows.Forms.Padding(0)
      Me.btnListRashodi.Name = "btnListRashodi"
      Appearance79.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.btnListRashodi.PressedAppearance = Appearance79
      Me.btnListRashodi.Size = New System.Drawing.Size(87, 34)
      Me.btnListRashodi.TabIndex = 5
      Me.btnListRashodi.Text = "Rashodi"
      Me.btnListRashodi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
      Me.btnListRashodi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
      '
      'panMain
      '
      Me.panMain.Controls.Add(Me.Pan4)
      Me.panMain.Controls.Add(Me.pan3)
      Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
      Me.panMain.Location = New System.Drawing.Point(0, 0)
      Me.panMain.Name = "panMain"
      Me.panMain.Size = New System.Drawing.Size(673, 601)
      Me.panMain.TabIndex = 0
      '
      'ttTip
      '
      Me.ttTip.ContainingControl = Me
      '
      'SplitContainer1
      '
      Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
              Or System.Windows.Forms.AnchorStyles.Left) _
              Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
      Me.SplitContainer1.Location = New System.Drawing.Point(5, 5)
      Me.SplitContainer1.Name = "SplitContainer1"
      '
      'SplitContainer1.Panel1
      '
      Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
      '
      'SplitContainer1.Panel2
      '
      Me.SplitContainer1.Panel2.Controls.Add(Me.panMain)
      Me.SplitContainer1.Size = New System.Drawing.Size(972, 601)
      Me.SplitContainer1.SplitterDistance = 295
      Me.SplitContainer1.TabIndex = 1
      '
      'frm_PROJ_Project
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
      Me.ClientSize = New System.Drawing.Size(981, 662)
      Me.Controls.Add(Me.SplitContainer1)
      Me.Controls.Add(Me.pan2)
      Me.KeyPreview = True
      Me.Name = "frm_PROJ_Project"
      Me.ShowIcon = False
      Me.ShowInTaskbar = True
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.UltraTabPageControl7.ResumeLayout(False)
      Me.UltraTabPageControl7.PerformLayout()
      CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
      Me.UltraTabPageControl1.ResumeLayout(False)
      Me.pan6.ResumeLayout(False)
      CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).EndInit()
      Me.cmsCoppy.ResumeLayout(False)
      Me.cmsCoppyCancel.ResumeLayout(False)
      CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
      Me.pan1.ResumeLayout(False)
      Me.pan1.PerformLayout()
      Me.GroupBox2.ResumeLayout(False)
      Me.GroupBox2.PerformLayout()
      CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
      Me.UltraTabControl2.ResumeLayout(False)
      CType(Me.txtAPOSTILLE, System.ComponentModel.ISupportInitialize).EndInit()
      Me.GroupBox1.ResumeLayout(False)
      CType(Me.txtNumCopy, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
      Me.pan3.ResumeLayout(False)
      Me.pan2.ResumeLayout(False)
      Me.Pan4.ResumeLayout(False)
      Me.panMain.ResumeLayout(False)
      Me.SplitContainer1.Panel1.ResumeLayout(False)
      Me.SplitContainer1.Panel2.ResumeLayout(False)
      CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.SplitContainer1.ResumeLayout(False)
      Me.ResumeLayout(False)

    End Sub

  End Class
