Partial Class frm_RM_IZV_RekapSklDocPoArtiklima
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance235 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_RM_IZV_RekapSklDocPoArtiklima))
        Dim Appearance252 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        lblTitle = New Label()
        pan2 = New Panel()
        btnExportExcel2 = New Infragistics.Win.Misc.UltraButton()
        btnClose = New Infragistics.Win.Misc.UltraButton()
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        SplitContainer1 = New SplitContainer()
        btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        btnFilter = New Infragistics.Win.Misc.UltraButton()
        btnColapse = New Infragistics.Win.Misc.UltraButton()
        btnExpand = New Infragistics.Win.Misc.UltraButton()
        btnDelete = New Infragistics.Win.Misc.UltraButton()
        btnExportExcel = New Infragistics.Win.Misc.UltraButton()
        btnDetail = New Infragistics.Win.Misc.UltraButton()
        btnAdd = New Infragistics.Win.Misc.UltraButton()
        panSelect = New Panel()
        btnOK = New Infragistics.Win.Misc.UltraButton()
        btnCancel = New Infragistics.Win.Misc.UltraButton()
        UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(components)
        ttInfo = New ToolTip(components)
        SplitContainer2 = New SplitContainer()
        pan1 = New Panel()
        panArtGroupMain = New Panel()
        btnListNadGroups = New Infragistics.Win.Misc.UltraButton()
        lblNadGrupa = New Infragistics.Win.Misc.UltraLabel()
        cbGroupMain = New CheckBox()
        cmbGroup = New ComboBox()
        Label1 = New Label()
        cbGrupaArtikala = New CheckBox()
        panGroup = New Panel()
        lblGrupa = New Infragistics.Win.Misc.UltraLabel()
        btnListGrupe = New Infragistics.Win.Misc.UltraButton()
        cbRacuni = New CheckBox()
        panArtical = New Panel()
        lblArtikl = New Infragistics.Win.Misc.UltraLabel()
        btnListArtikli = New Infragistics.Win.Misc.UltraButton()
        cbArtikal = New CheckBox()
        lblResult = New Infragistics.Win.Misc.UltraLabel()
        panSkladiste = New Panel()
        lblSkladiste = New Infragistics.Win.Misc.UltraLabel()
        btnListaSkladista = New Infragistics.Win.Misc.UltraButton()
        cbSklasiste = New CheckBox()
        panSO = New Panel()
        lblSO = New Infragistics.Win.Misc.UltraLabel()
        btnSO = New Infragistics.Win.Misc.UltraButton()
        cbSO = New CheckBox()
        panCompany2 = New Panel()
        lblCompany2 = New Infragistics.Win.Misc.UltraLabel()
        btnListComp2 = New Infragistics.Win.Misc.UltraButton()
        cbCompany2 = New CheckBox()
        panDokument = New Panel()
        lblDokument = New Infragistics.Win.Misc.UltraLabel()
        btnListDokument = New Infragistics.Win.Misc.UltraButton()
        cbDokument = New CheckBox()
        panCompany = New Panel()
        lblCompany = New Infragistics.Win.Misc.UltraLabel()
        btnListComp = New Infragistics.Win.Misc.UltraButton()
        cbCompany = New CheckBox()
        panDate = New Panel()
        dtEnd = New DateTimePicker()
        dtStart = New DateTimePicker()
        Label8 = New Label()
        Label6 = New Label()
        cbDate = New CheckBox()
        lblTitle1 = New Label()
        lblTitle2 = New Label()
        btnFind = New Infragistics.Win.Misc.UltraButton()
        btnPrint = New Infragistics.Win.Misc.UltraButton()
        pan2.SuspendLayout()
        CType(grdItems, ComponentModel.ISupportInitialize).BeginInit()
        CType(SplitContainer1, ComponentModel.ISupportInitialize).BeginInit()
        SplitContainer1.Panel1.SuspendLayout()
        SplitContainer1.Panel2.SuspendLayout()
        SplitContainer1.SuspendLayout()
        panSelect.SuspendLayout()
        CType(SplitContainer2, ComponentModel.ISupportInitialize).BeginInit()
        SplitContainer2.Panel1.SuspendLayout()
        SplitContainer2.Panel2.SuspendLayout()
        SplitContainer2.SuspendLayout()
        pan1.SuspendLayout()
        panArtGroupMain.SuspendLayout()
        panGroup.SuspendLayout()
        panArtical.SuspendLayout()
        panSkladiste.SuspendLayout()
        panSO.SuspendLayout()
        panCompany2.SuspendLayout()
        panDokument.SuspendLayout()
        panCompany.SuspendLayout()
        panDate.SuspendLayout()
        SuspendLayout()
        ' 
        ' lblTitle
        ' 
        lblTitle.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblTitle.AutoEllipsis = True
        lblTitle.BackColor = Color.FromArgb(CByte(36), CByte(77), CByte(113))
        lblTitle.Font = New Font("Tahoma", 24F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblTitle.ForeColor = Color.White
        lblTitle.Location = New Point(5, 5)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New Size(822, 50)
        lblTitle.TabIndex = 320
        lblTitle.Text = "Rekapitulacija skladišnih dokumenata"
        lblTitle.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' pan2
        ' 
        pan2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pan2.BackColor = Color.FromArgb(CByte(190), CByte(214), CByte(235))
        pan2.Controls.Add(btnPrint)
        pan2.Controls.Add(btnExportExcel2)
        pan2.Controls.Add(btnClose)
        pan2.Location = New Point(5, 699)
        pan2.Name = "pan2"
        pan2.Size = New Size(821, 45)
        pan2.TabIndex = 322
        ' 
        ' btnExportExcel2
        ' 
        btnExportExcel2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Appearance17.BackColor = Color.White
        Appearance17.BackColor2 = Color.DarkGray
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = Color.Black
        Appearance17.Image = My.Resources.Resources.EXCEL_ICON
        btnExportExcel2.Appearance = Appearance17
        btnExportExcel2.BackgroundImageLayout = ImageLayout.Center
        btnExportExcel2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnExportExcel2.Cursor = Cursors.Hand
        Appearance185.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnExportExcel2.HotTrackAppearance = Appearance185
        btnExportExcel2.ImageSize = New Size(18, 18)
        btnExportExcel2.ImeMode = ImeMode.NoControl
        btnExportExcel2.Location = New Point(603, 8)
        btnExportExcel2.Name = "btnExportExcel2"
        Appearance235.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnExportExcel2.PressedAppearance = Appearance235
        btnExportExcel2.Size = New Size(113, 28)
        btnExportExcel2.TabIndex = 341
        btnExportExcel2.Text = "Izvoz u excel"
        btnExportExcel2.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnExportExcel2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Appearance4.BackColor = Color.White
        Appearance4.BackColor2 = Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = Color.Black
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        btnClose.Appearance = Appearance4
        btnClose.BackgroundImageLayout = ImageLayout.Center
        btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnClose.Cursor = Cursors.Hand
        btnClose.DialogResult = DialogResult.Cancel
        Appearance252.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnClose.HotTrackAppearance = Appearance252
        btnClose.ImageSize = New Size(18, 18)
        btnClose.ImeMode = ImeMode.NoControl
        btnClose.Location = New Point(722, 8)
        btnClose.Name = "btnClose"
        Appearance1.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnClose.PressedAppearance = Appearance1
        btnClose.Size = New Size(94, 28)
        btnClose.TabIndex = 34
        btnClose.Text = "Zatvori"
        btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' grdItems
        ' 
        grdItems.AccessibleDescription = ""
        grdItems.Cursor = Cursors.Hand
        grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        grdItems.DisplayLayout.InterBandSpacing = 18
        grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        grdItems.DisplayLayout.Override.RowSpacingAfter = 4
        grdItems.DisplayLayout.Override.RowSpacingBefore = 2
        grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        grdItems.DisplayLayout.RowConnectorColor = Color.Black
        grdItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        grdItems.Dock = DockStyle.Fill
        grdItems.Location = New Point(0, 0)
        grdItems.Name = "grdItems"
        grdItems.Size = New Size(570, 633)
        grdItems.TabIndex = 333
        ' 
        ' SplitContainer1
        ' 
        SplitContainer1.Dock = DockStyle.Fill
        SplitContainer1.FixedPanel = FixedPanel.Panel2
        SplitContainer1.Location = New Point(0, 0)
        SplitContainer1.Name = "SplitContainer1"
        ' 
        ' SplitContainer1.Panel1
        ' 
        SplitContainer1.Panel1.Controls.Add(btnGridSettings)
        SplitContainer1.Panel1.Controls.Add(btnFilter)
        SplitContainer1.Panel1.Controls.Add(btnColapse)
        SplitContainer1.Panel1.Controls.Add(btnExpand)
        SplitContainer1.Panel1.Controls.Add(grdItems)
        ' 
        ' SplitContainer1.Panel2
        ' 
        SplitContainer1.Panel2.Controls.Add(btnDelete)
        SplitContainer1.Panel2.Controls.Add(btnExportExcel)
        SplitContainer1.Panel2.Controls.Add(btnDetail)
        SplitContainer1.Panel2.Controls.Add(btnAdd)
        SplitContainer1.Panel2Collapsed = True
        SplitContainer1.Size = New Size(570, 633)
        SplitContainer1.SplitterDistance = 516
        SplitContainer1.TabIndex = 334
        ' 
        ' btnGridSettings
        ' 
        btnGridSettings.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance2.Image = My.Resources.Resources.Settings
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnGridSettings.Appearance = Appearance2
        btnGridSettings.BackgroundImageLayout = ImageLayout.Stretch
        btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnGridSettings.Cursor = Cursors.Hand
        btnGridSettings.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance52.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnGridSettings.HotTrackAppearance = Appearance52
        btnGridSettings.Location = New Point(461, 6)
        btnGridSettings.Margin = New Padding(0)
        btnGridSettings.Name = "btnGridSettings"
        btnGridSettings.ShowOutline = False
        btnGridSettings.Size = New Size(26, 24)
        btnGridSettings.TabIndex = 684
        btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        btnGridSettings.Visible = False
        ' 
        ' btnFilter
        ' 
        btnFilter.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance58.Image = My.Resources.Resources.BTN_FILTER
        Appearance58.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance58.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnFilter.Appearance = Appearance58
        btnFilter.BackgroundImageLayout = ImageLayout.Stretch
        btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnFilter.Cursor = Cursors.Hand
        btnFilter.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance67.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnFilter.HotTrackAppearance = Appearance67
        btnFilter.Location = New Point(489, 6)
        btnFilter.Margin = New Padding(0)
        btnFilter.Name = "btnFilter"
        btnFilter.ShowOutline = False
        btnFilter.Size = New Size(26, 24)
        btnFilter.TabIndex = 685
        btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnColapse
        ' 
        btnColapse.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance13.Image = My.Resources.Resources.COLLAPSE
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnColapse.Appearance = Appearance13
        btnColapse.BackgroundImageLayout = ImageLayout.Stretch
        btnColapse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnColapse.Cursor = Cursors.Hand
        btnColapse.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance15.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnColapse.HotTrackAppearance = Appearance15
        btnColapse.Location = New Point(515, 6)
        btnColapse.Margin = New Padding(0)
        btnColapse.Name = "btnColapse"
        btnColapse.ShowOutline = False
        btnColapse.Size = New Size(26, 24)
        btnColapse.TabIndex = 335
        btnColapse.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnColapse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnExpand
        ' 
        btnExpand.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance93.Image = My.Resources.Resources.EXPAND
        Appearance93.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance93.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnExpand.Appearance = Appearance93
        btnExpand.BackgroundImageLayout = ImageLayout.Stretch
        btnExpand.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnExpand.Cursor = Cursors.Hand
        btnExpand.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance81.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnExpand.HotTrackAppearance = Appearance81
        btnExpand.Location = New Point(543, 6)
        btnExpand.Margin = New Padding(0)
        btnExpand.Name = "btnExpand"
        btnExpand.ShowOutline = False
        btnExpand.Size = New Size(26, 24)
        btnExpand.TabIndex = 334
        btnExpand.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnExpand.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnDelete
        ' 
        btnDelete.AcceptsFocus = False
        btnDelete.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance57.BackColor = Color.White
        Appearance57.BackColor2 = Color.DarkGray
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance57.Image = CType(resources.GetObject("Appearance57.Image"), Object)
        Appearance57.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance57.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnDelete.Appearance = Appearance57
        btnDelete.BackgroundImageLayout = ImageLayout.Center
        btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnDelete.Cursor = Cursors.Hand
        Appearance7.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnDelete.HotTrackAppearance = Appearance7
        btnDelete.ImageSize = New Size(18, 18)
        btnDelete.ImeMode = ImeMode.NoControl
        btnDelete.Location = New Point(5, 64)
        btnDelete.Name = "btnDelete"
        Appearance12.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnDelete.PressedAppearance = Appearance12
        btnDelete.Size = New Size(40, 28)
        btnDelete.TabIndex = 336
        btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnExportExcel
        ' 
        btnExportExcel.AcceptsFocus = False
        btnExportExcel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance63.BackColor = Color.White
        Appearance63.BackColor2 = Color.DarkGray
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance63.Image = My.Resources.Resources.EXCEL_ICON
        Appearance63.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance63.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnExportExcel.Appearance = Appearance63
        btnExportExcel.BackgroundImageLayout = ImageLayout.Center
        btnExportExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnExportExcel.Cursor = Cursors.Hand
        Appearance21.BackColor = Color.FromArgb(CByte(255), CByte(224), CByte(192))
        Appearance21.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnExportExcel.HotTrackAppearance = Appearance21
        btnExportExcel.ImageSize = New Size(18, 18)
        btnExportExcel.ImeMode = ImeMode.NoControl
        btnExportExcel.Location = New Point(5, 95)
        btnExportExcel.Name = "btnExportExcel"
        Appearance3.BackColor = Color.FromArgb(CByte(255), CByte(224), CByte(192))
        btnExportExcel.PressedAppearance = Appearance3
        btnExportExcel.Size = New Size(40, 28)
        btnExportExcel.TabIndex = 335
        btnExportExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnExportExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnDetail
        ' 
        btnDetail.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance47.BackColor = Color.White
        Appearance47.BackColor2 = Color.DarkGray
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance47.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance47.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnDetail.Appearance = Appearance47
        btnDetail.BackgroundImageLayout = ImageLayout.Center
        btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnDetail.Cursor = Cursors.Hand
        Appearance48.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnDetail.HotTrackAppearance = Appearance48
        btnDetail.ImageSize = New Size(18, 18)
        btnDetail.ImeMode = ImeMode.NoControl
        btnDetail.Location = New Point(5, 33)
        btnDetail.Name = "btnDetail"
        Appearance10.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnDetail.PressedAppearance = Appearance10
        btnDetail.Size = New Size(40, 28)
        btnDetail.TabIndex = 5
        btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnAdd
        ' 
        btnAdd.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance49.BackColor = Color.White
        Appearance49.BackColor2 = Color.DarkGray
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.Image = My.Resources.Resources.add
        Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnAdd.Appearance = Appearance49
        btnAdd.BackgroundImageLayout = ImageLayout.Center
        btnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnAdd.Cursor = Cursors.Hand
        Appearance11.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnAdd.HotTrackAppearance = Appearance11
        btnAdd.ImageSize = New Size(18, 18)
        btnAdd.ImeMode = ImeMode.NoControl
        btnAdd.Location = New Point(5, 3)
        btnAdd.Name = "btnAdd"
        Appearance50.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnAdd.PressedAppearance = Appearance50
        btnAdd.Size = New Size(40, 28)
        btnAdd.TabIndex = 4
        btnAdd.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnAdd.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' panSelect
        ' 
        panSelect.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        panSelect.BackColor = Color.FromArgb(CByte(190), CByte(214), CByte(235))
        panSelect.Controls.Add(btnOK)
        panSelect.Controls.Add(btnCancel)
        panSelect.Location = New Point(5, 699)
        panSelect.Name = "panSelect"
        panSelect.Size = New Size(821, 45)
        panSelect.TabIndex = 334
        ' 
        ' btnOK
        ' 
        btnOK.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance25.BackColor = Color.White
        Appearance25.BackColor2 = Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = Color.Black
        Appearance25.Image = My.Resources.Resources.Dodaj
        btnOK.Appearance = Appearance25
        btnOK.BackgroundImageLayout = ImageLayout.Center
        btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnOK.Cursor = Cursors.Hand
        Appearance26.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnOK.HotTrackAppearance = Appearance26
        btnOK.ImageSize = New Size(18, 18)
        btnOK.ImeMode = ImeMode.NoControl
        btnOK.Location = New Point(618, 8)
        btnOK.Name = "btnOK"
        Appearance18.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnOK.PressedAppearance = Appearance18
        btnOK.Size = New Size(94, 28)
        btnOK.TabIndex = 1
        btnOK.Text = "Prihvati"
        btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance27.BackColor = Color.White
        Appearance27.BackColor2 = Color.DarkGray
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.ForeColor = Color.Black
        Appearance27.Image = My.Resources.Resources.Cancel
        btnCancel.Appearance = Appearance27
        btnCancel.BackgroundImageLayout = ImageLayout.Center
        btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnCancel.Cursor = Cursors.Hand
        Appearance19.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnCancel.HotTrackAppearance = Appearance19
        btnCancel.ImageSize = New Size(18, 18)
        btnCancel.ImeMode = ImeMode.NoControl
        btnCancel.Location = New Point(718, 8)
        btnCancel.Name = "btnCancel"
        Appearance28.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnCancel.PressedAppearance = Appearance28
        btnCancel.Size = New Size(94, 28)
        btnCancel.TabIndex = 0
        btnCancel.Text = "Odustani"
        btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' SplitContainer2
        ' 
        SplitContainer2.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        SplitContainer2.FixedPanel = FixedPanel.Panel1
        SplitContainer2.Location = New Point(5, 60)
        SplitContainer2.Name = "SplitContainer2"
        ' 
        ' SplitContainer2.Panel1
        ' 
        SplitContainer2.Panel1.Controls.Add(pan1)
        ' 
        ' SplitContainer2.Panel2
        ' 
        SplitContainer2.Panel2.Controls.Add(SplitContainer1)
        SplitContainer2.Size = New Size(821, 633)
        SplitContainer2.SplitterDistance = 247
        SplitContainer2.TabIndex = 0
        ' 
        ' pan1
        ' 
        pan1.BackColor = Color.FromArgb(CByte(190), CByte(214), CByte(235))
        pan1.Controls.Add(panArtGroupMain)
        pan1.Controls.Add(cbGroupMain)
        pan1.Controls.Add(cmbGroup)
        pan1.Controls.Add(Label1)
        pan1.Controls.Add(cbGrupaArtikala)
        pan1.Controls.Add(panGroup)
        pan1.Controls.Add(cbRacuni)
        pan1.Controls.Add(panArtical)
        pan1.Controls.Add(cbArtikal)
        pan1.Controls.Add(lblResult)
        pan1.Controls.Add(panSkladiste)
        pan1.Controls.Add(cbSklasiste)
        pan1.Controls.Add(panSO)
        pan1.Controls.Add(cbSO)
        pan1.Controls.Add(panCompany2)
        pan1.Controls.Add(cbCompany2)
        pan1.Controls.Add(panDokument)
        pan1.Controls.Add(cbDokument)
        pan1.Controls.Add(panCompany)
        pan1.Controls.Add(cbCompany)
        pan1.Controls.Add(panDate)
        pan1.Controls.Add(cbDate)
        pan1.Controls.Add(lblTitle1)
        pan1.Controls.Add(lblTitle2)
        pan1.Controls.Add(btnFind)
        pan1.Dock = DockStyle.Fill
        pan1.Location = New Point(0, 0)
        pan1.Name = "pan1"
        pan1.Size = New Size(247, 633)
        pan1.TabIndex = 0
        ' 
        ' panArtGroupMain
        ' 
        panArtGroupMain.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panArtGroupMain.Controls.Add(btnListNadGroups)
        panArtGroupMain.Controls.Add(lblNadGrupa)
        panArtGroupMain.Location = New Point(88, 268)
        panArtGroupMain.Name = "panArtGroupMain"
        panArtGroupMain.Size = New Size(151, 32)
        panArtGroupMain.TabIndex = 363
        panArtGroupMain.Visible = False
        ' 
        ' btnListNadGroups
        ' 
        btnListNadGroups.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance29.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListNadGroups.Appearance = Appearance29
        btnListNadGroups.BackgroundImageLayout = ImageLayout.Stretch
        btnListNadGroups.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListNadGroups.Cursor = Cursors.Hand
        btnListNadGroups.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance30.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListNadGroups.HotTrackAppearance = Appearance30
        btnListNadGroups.Location = New Point(122, 2)
        btnListNadGroups.Margin = New Padding(0)
        btnListNadGroups.Name = "btnListNadGroups"
        btnListNadGroups.ShowOutline = False
        btnListNadGroups.Size = New Size(27, 27)
        btnListNadGroups.TabIndex = 0
        btnListNadGroups.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnListNadGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' lblNadGrupa
        ' 
        lblNadGrupa.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance36.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance36.TextVAlignAsString = "Middle"
        lblNadGrupa.Appearance = Appearance36
        lblNadGrupa.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblNadGrupa.Location = New Point(1, 1)
        lblNadGrupa.Margin = New Padding(3, 3, 3, 0)
        lblNadGrupa.Name = "lblNadGrupa"
        lblNadGrupa.Size = New Size(118, 27)
        lblNadGrupa.TabIndex = 372
        ' 
        ' cbGroupMain
        ' 
        cbGroupMain.AutoEllipsis = True
        cbGroupMain.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbGroupMain.Location = New Point(3, 269)
        cbGroupMain.Margin = New Padding(0, 3, 0, 0)
        cbGroupMain.Name = "cbGroupMain"
        cbGroupMain.Size = New Size(84, 38)
        cbGroupMain.TabIndex = 362
        cbGroupMain.Text = "Nad grupa artikala"
        cbGroupMain.UseVisualStyleBackColor = True
        ' 
        ' cmbGroup
        ' 
        cmbGroup.BackColor = Color.White
        cmbGroup.DropDownStyle = ComboBoxStyle.DropDownList
        cmbGroup.ForeColor = Color.Black
        cmbGroup.FormattingEnabled = True
        cmbGroup.Items.AddRange(New Object() {"BEZ GRUPIRANJA", "Skladište  --> Dokument", "Dokument  --> Datum"})
        cmbGroup.Location = New Point(88, 399)
        cmbGroup.Name = "cmbGroup"
        cmbGroup.Size = New Size(149, 21)
        cmbGroup.TabIndex = 361
        ' 
        ' Label1
        ' 
        Label1.AutoEllipsis = True
        Label1.Location = New Point(4, 391)
        Label1.Name = "Label1"
        Label1.Size = New Size(83, 32)
        Label1.TabIndex = 360
        Label1.Text = "Grupiranje rezultata:"
        ' 
        ' cbGrupaArtikala
        ' 
        cbGrupaArtikala.AutoEllipsis = True
        cbGrupaArtikala.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbGrupaArtikala.ForeColor = Color.Black
        cbGrupaArtikala.Location = New Point(3, 231)
        cbGrupaArtikala.Name = "cbGrupaArtikala"
        cbGrupaArtikala.Size = New Size(85, 32)
        cbGrupaArtikala.TabIndex = 359
        cbGrupaArtikala.Text = "Grupa artikla"
        cbGrupaArtikala.UseVisualStyleBackColor = True
        ' 
        ' panGroup
        ' 
        panGroup.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panGroup.Controls.Add(lblGrupa)
        panGroup.Controls.Add(btnListGrupe)
        panGroup.Location = New Point(88, 234)
        panGroup.Name = "panGroup"
        panGroup.Size = New Size(151, 32)
        panGroup.TabIndex = 358
        panGroup.Visible = False
        ' 
        ' lblGrupa
        ' 
        lblGrupa.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance37.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance37.TextVAlignAsString = "Middle"
        lblGrupa.Appearance = Appearance37
        lblGrupa.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblGrupa.Location = New Point(1, 1)
        lblGrupa.Margin = New Padding(3, 3, 3, 0)
        lblGrupa.Name = "lblGrupa"
        lblGrupa.Size = New Size(118, 27)
        lblGrupa.TabIndex = 340
        ' 
        ' btnListGrupe
        ' 
        btnListGrupe.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance31.Image = My.Resources.Resources.find2
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListGrupe.Appearance = Appearance31
        btnListGrupe.BackgroundImageLayout = ImageLayout.Stretch
        btnListGrupe.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListGrupe.Cursor = Cursors.Hand
        btnListGrupe.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance38.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListGrupe.HotTrackAppearance = Appearance38
        btnListGrupe.Location = New Point(122, 2)
        btnListGrupe.Margin = New Padding(0)
        btnListGrupe.Name = "btnListGrupe"
        btnListGrupe.ShowOutline = False
        btnListGrupe.Size = New Size(27, 27)
        btnListGrupe.TabIndex = 0
        btnListGrupe.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnListGrupe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' cbRacuni
        ' 
        cbRacuni.AutoEllipsis = True
        cbRacuni.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbRacuni.Location = New Point(3, 366)
        cbRacuni.Name = "cbRacuni"
        cbRacuni.Size = New Size(204, 34)
        cbRacuni.TabIndex = 357
        cbRacuni.Text = "Uključiti račune - otpremnice"
        cbRacuni.UseVisualStyleBackColor = False
        ' 
        ' panArtical
        ' 
        panArtical.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panArtical.Controls.Add(lblArtikl)
        panArtical.Controls.Add(btnListArtikli)
        panArtical.Location = New Point(88, 200)
        panArtical.Name = "panArtical"
        panArtical.Size = New Size(151, 32)
        panArtical.TabIndex = 11
        panArtical.Visible = False
        ' 
        ' lblArtikl
        ' 
        lblArtikl.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance32.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance32.TextVAlignAsString = "Middle"
        lblArtikl.Appearance = Appearance32
        lblArtikl.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblArtikl.Location = New Point(1, 1)
        lblArtikl.Margin = New Padding(3, 3, 3, 0)
        lblArtikl.Name = "lblArtikl"
        lblArtikl.Size = New Size(118, 27)
        lblArtikl.TabIndex = 340
        ' 
        ' btnListArtikli
        ' 
        btnListArtikli.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance39.Image = My.Resources.Resources.find2
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListArtikli.Appearance = Appearance39
        btnListArtikli.BackgroundImageLayout = ImageLayout.Stretch
        btnListArtikli.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListArtikli.Cursor = Cursors.Hand
        btnListArtikli.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance40.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListArtikli.HotTrackAppearance = Appearance40
        btnListArtikli.Location = New Point(122, 2)
        btnListArtikli.Margin = New Padding(0)
        btnListArtikli.Name = "btnListArtikli"
        btnListArtikli.ShowOutline = False
        btnListArtikli.Size = New Size(27, 27)
        btnListArtikli.TabIndex = 0
        btnListArtikli.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnListArtikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' cbArtikal
        ' 
        cbArtikal.AutoEllipsis = True
        cbArtikal.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbArtikal.ForeColor = Color.Black
        cbArtikal.Location = New Point(3, 199)
        cbArtikal.Name = "cbArtikal"
        cbArtikal.Size = New Size(84, 34)
        cbArtikal.TabIndex = 10
        cbArtikal.Text = "Artikal"
        cbArtikal.UseVisualStyleBackColor = True
        ' 
        ' lblResult
        ' 
        lblResult.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance41.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance41.TextVAlignAsString = "Middle"
        lblResult.Appearance = Appearance41
        lblResult.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblResult.Location = New Point(7, 492)
        lblResult.Margin = New Padding(3, 3, 3, 0)
        lblResult.Name = "lblResult"
        lblResult.Size = New Size(231, 134)
        lblResult.TabIndex = 356
        ' 
        ' panSkladiste
        ' 
        panSkladiste.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panSkladiste.Controls.Add(lblSkladiste)
        panSkladiste.Controls.Add(btnListaSkladista)
        panSkladiste.Location = New Point(88, 29)
        panSkladiste.Name = "panSkladiste"
        panSkladiste.Size = New Size(151, 32)
        panSkladiste.TabIndex = 1
        ' 
        ' lblSkladiste
        ' 
        lblSkladiste.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance20.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance20.TextVAlignAsString = "Middle"
        lblSkladiste.Appearance = Appearance20
        lblSkladiste.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblSkladiste.Location = New Point(1, 1)
        lblSkladiste.Margin = New Padding(3, 3, 3, 0)
        lblSkladiste.Name = "lblSkladiste"
        lblSkladiste.Size = New Size(118, 27)
        lblSkladiste.TabIndex = 341
        ' 
        ' btnListaSkladista
        ' 
        btnListaSkladista.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance8.Image = My.Resources.Resources.find2
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListaSkladista.Appearance = Appearance8
        btnListaSkladista.BackgroundImageLayout = ImageLayout.Stretch
        btnListaSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListaSkladista.Cursor = Cursors.Hand
        btnListaSkladista.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance9.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListaSkladista.HotTrackAppearance = Appearance9
        btnListaSkladista.Location = New Point(122, 2)
        btnListaSkladista.Margin = New Padding(0)
        btnListaSkladista.Name = "btnListaSkladista"
        btnListaSkladista.ShowOutline = False
        btnListaSkladista.Size = New Size(27, 27)
        btnListaSkladista.TabIndex = 0
        btnListaSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnListaSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' cbSklasiste
        ' 
        cbSklasiste.AutoEllipsis = True
        cbSklasiste.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbSklasiste.Location = New Point(3, 30)
        cbSklasiste.Name = "cbSklasiste"
        cbSklasiste.Size = New Size(84, 34)
        cbSklasiste.TabIndex = 0
        cbSklasiste.Text = "Skladište"
        cbSklasiste.UseVisualStyleBackColor = False
        ' 
        ' panSO
        ' 
        panSO.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panSO.Controls.Add(lblSO)
        panSO.Controls.Add(btnSO)
        panSO.Location = New Point(88, 165)
        panSO.Name = "panSO"
        panSO.Size = New Size(151, 32)
        panSO.TabIndex = 9
        ' 
        ' lblSO
        ' 
        lblSO.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance55.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance55.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance55.TextVAlignAsString = "Middle"
        lblSO.Appearance = Appearance55
        lblSO.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblSO.Location = New Point(1, 1)
        lblSO.Margin = New Padding(3, 3, 3, 0)
        lblSO.Name = "lblSO"
        lblSO.Size = New Size(118, 27)
        lblSO.TabIndex = 341
        ' 
        ' btnSO
        ' 
        btnSO.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance22.Image = My.Resources.Resources.find2
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnSO.Appearance = Appearance22
        btnSO.BackgroundImageLayout = ImageLayout.Stretch
        btnSO.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnSO.Cursor = Cursors.Hand
        btnSO.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance6.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnSO.HotTrackAppearance = Appearance6
        btnSO.Location = New Point(122, 2)
        btnSO.Margin = New Padding(0)
        btnSO.Name = "btnSO"
        btnSO.ShowOutline = False
        btnSO.Size = New Size(27, 27)
        btnSO.TabIndex = 0
        btnSO.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnSO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' cbSO
        ' 
        cbSO.AutoEllipsis = True
        cbSO.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbSO.Location = New Point(3, 166)
        cbSO.Name = "cbSO"
        cbSO.Size = New Size(84, 34)
        cbSO.TabIndex = 8
        cbSO.Text = "Prodajni nalog"
        cbSO.UseVisualStyleBackColor = False
        ' 
        ' panCompany2
        ' 
        panCompany2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panCompany2.Controls.Add(lblCompany2)
        panCompany2.Controls.Add(btnListComp2)
        panCompany2.Location = New Point(88, 131)
        panCompany2.Name = "panCompany2"
        panCompany2.Size = New Size(151, 32)
        panCompany2.TabIndex = 7
        ' 
        ' lblCompany2
        ' 
        lblCompany2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance42.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance42.TextVAlignAsString = "Middle"
        lblCompany2.Appearance = Appearance42
        lblCompany2.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblCompany2.Location = New Point(1, 1)
        lblCompany2.Margin = New Padding(3, 3, 3, 0)
        lblCompany2.Name = "lblCompany2"
        lblCompany2.Size = New Size(118, 27)
        lblCompany2.TabIndex = 341
        ' 
        ' btnListComp2
        ' 
        btnListComp2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance43.Image = My.Resources.Resources.find2
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListComp2.Appearance = Appearance43
        btnListComp2.BackgroundImageLayout = ImageLayout.Stretch
        btnListComp2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListComp2.Cursor = Cursors.Hand
        btnListComp2.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance23.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListComp2.HotTrackAppearance = Appearance23
        btnListComp2.Location = New Point(122, 2)
        btnListComp2.Margin = New Padding(0)
        btnListComp2.Name = "btnListComp2"
        btnListComp2.ShowOutline = False
        btnListComp2.Size = New Size(27, 27)
        btnListComp2.TabIndex = 0
        btnListComp2.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnListComp2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' cbCompany2
        ' 
        cbCompany2.AutoEllipsis = True
        cbCompany2.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbCompany2.Location = New Point(3, 132)
        cbCompany2.Name = "cbCompany2"
        cbCompany2.Size = New Size(84, 34)
        cbCompany2.TabIndex = 6
        cbCompany2.Text = "Osim firme"
        cbCompany2.UseVisualStyleBackColor = False
        ' 
        ' panDokument
        ' 
        panDokument.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panDokument.Controls.Add(lblDokument)
        panDokument.Controls.Add(btnListDokument)
        panDokument.Location = New Point(88, 62)
        panDokument.Name = "panDokument"
        panDokument.Size = New Size(151, 32)
        panDokument.TabIndex = 3
        ' 
        ' lblDokument
        ' 
        lblDokument.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance44.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance44.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance44.TextVAlignAsString = "Middle"
        lblDokument.Appearance = Appearance44
        lblDokument.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblDokument.Location = New Point(1, 1)
        lblDokument.Margin = New Padding(3, 3, 3, 0)
        lblDokument.Name = "lblDokument"
        lblDokument.Size = New Size(118, 27)
        lblDokument.TabIndex = 341
        ' 
        ' btnListDokument
        ' 
        btnListDokument.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance24.Image = My.Resources.Resources.find2
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListDokument.Appearance = Appearance24
        btnListDokument.BackgroundImageLayout = ImageLayout.Stretch
        btnListDokument.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListDokument.Cursor = Cursors.Hand
        btnListDokument.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance45.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListDokument.HotTrackAppearance = Appearance45
        btnListDokument.Location = New Point(122, 2)
        btnListDokument.Margin = New Padding(0)
        btnListDokument.Name = "btnListDokument"
        btnListDokument.ShowOutline = False
        btnListDokument.Size = New Size(27, 27)
        btnListDokument.TabIndex = 0
        btnListDokument.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnListDokument.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' cbDokument
        ' 
        cbDokument.AutoEllipsis = True
        cbDokument.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbDokument.Location = New Point(3, 63)
        cbDokument.Name = "cbDokument"
        cbDokument.Size = New Size(84, 34)
        cbDokument.TabIndex = 2
        cbDokument.Text = "Dokument"
        cbDokument.UseVisualStyleBackColor = False
        ' 
        ' panCompany
        ' 
        panCompany.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panCompany.Controls.Add(lblCompany)
        panCompany.Controls.Add(btnListComp)
        panCompany.Location = New Point(88, 97)
        panCompany.Name = "panCompany"
        panCompany.Size = New Size(151, 32)
        panCompany.TabIndex = 5
        ' 
        ' lblCompany
        ' 
        lblCompany.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Appearance51.BackColor = Color.FromArgb(CByte(223), CByte(232), CByte(242))
        Appearance51.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance51.TextVAlignAsString = "Middle"
        lblCompany.Appearance = Appearance51
        lblCompany.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblCompany.Location = New Point(1, 1)
        lblCompany.Margin = New Padding(3, 3, 3, 0)
        lblCompany.Name = "lblCompany"
        lblCompany.Size = New Size(118, 27)
        lblCompany.TabIndex = 341
        ' 
        ' btnListComp
        ' 
        btnListComp.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Appearance62.Image = My.Resources.Resources.find2
        Appearance62.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance62.ImageVAlign = Infragistics.Win.VAlign.Middle
        btnListComp.Appearance = Appearance62
        btnListComp.BackgroundImageLayout = ImageLayout.Stretch
        btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnListComp.Cursor = Cursors.Hand
        btnListComp.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Appearance14.BackColor = Color.FromArgb(CByte(102), CByte(156), CByte(206))
        btnListComp.HotTrackAppearance = Appearance14
        btnListComp.Location = New Point(122, 2)
        btnListComp.Margin = New Padding(0)
        btnListComp.Name = "btnListComp"
        btnListComp.ShowOutline = False
        btnListComp.Size = New Size(27, 27)
        btnListComp.TabIndex = 0
        btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' cbCompany
        ' 
        cbCompany.AutoEllipsis = True
        cbCompany.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbCompany.Location = New Point(3, 98)
        cbCompany.Name = "cbCompany"
        cbCompany.Size = New Size(84, 34)
        cbCompany.TabIndex = 4
        cbCompany.Text = "Firma"
        cbCompany.UseVisualStyleBackColor = False
        ' 
        ' panDate
        ' 
        panDate.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        panDate.Controls.Add(dtEnd)
        panDate.Controls.Add(dtStart)
        panDate.Controls.Add(Label8)
        panDate.Controls.Add(Label6)
        panDate.Location = New Point(88, 310)
        panDate.Name = "panDate"
        panDate.Size = New Size(150, 53)
        panDate.TabIndex = 13
        ' 
        ' dtEnd
        ' 
        dtEnd.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        dtEnd.CalendarForeColor = Color.Black
        dtEnd.CalendarMonthBackground = Color.White
        dtEnd.CalendarTitleBackColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        dtEnd.CalendarTitleForeColor = Color.White
        dtEnd.CalendarTrailingForeColor = Color.Gray
        dtEnd.Format = DateTimePickerFormat.[Short]
        dtEnd.Location = New Point(35, 26)
        dtEnd.Name = "dtEnd"
        dtEnd.Size = New Size(115, 20)
        dtEnd.TabIndex = 1
        ' 
        ' dtStart
        ' 
        dtStart.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        dtStart.CalendarForeColor = Color.Black
        dtStart.CalendarMonthBackground = Color.White
        dtStart.CalendarTitleBackColor = Color.FromArgb(CByte(0), CByte(0), CByte(192))
        dtStart.CalendarTitleForeColor = Color.White
        dtStart.CalendarTrailingForeColor = Color.Gray
        dtStart.Format = DateTimePickerFormat.[Short]
        dtStart.Location = New Point(34, 3)
        dtStart.Name = "dtStart"
        dtStart.Size = New Size(116, 20)
        dtStart.TabIndex = 0
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label8.Location = New Point(6, 30)
        Label8.Name = "Label8"
        Label8.Size = New Size(24, 13)
        Label8.TabIndex = 9
        Label8.Text = "Do:"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label6.Location = New Point(5, 9)
        Label6.Name = "Label6"
        Label6.Size = New Size(25, 13)
        Label6.TabIndex = 8
        Label6.Text = "Od:"
        ' 
        ' cbDate
        ' 
        cbDate.AutoEllipsis = True
        cbDate.Font = New Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cbDate.Location = New Point(3, 310)
        cbDate.Name = "cbDate"
        cbDate.Size = New Size(84, 34)
        cbDate.TabIndex = 12
        cbDate.Text = "Datum dokumenta"
        cbDate.UseVisualStyleBackColor = False
        ' 
        ' lblTitle1
        ' 
        lblTitle1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblTitle1.AutoEllipsis = True
        lblTitle1.BackColor = Color.FromArgb(CByte(36), CByte(77), CByte(113))
        lblTitle1.Font = New Font("Tahoma", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblTitle1.ForeColor = Color.White
        lblTitle1.Location = New Point(6, 466)
        lblTitle1.Name = "lblTitle1"
        lblTitle1.Size = New Size(231, 20)
        lblTitle1.TabIndex = 326
        lblTitle1.Text = "REZULTATI"
        lblTitle1.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' lblTitle2
        ' 
        lblTitle2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblTitle2.AutoEllipsis = True
        lblTitle2.BackColor = Color.FromArgb(CByte(36), CByte(77), CByte(113))
        lblTitle2.Font = New Font("Tahoma", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblTitle2.ForeColor = Color.White
        lblTitle2.Location = New Point(6, 6)
        lblTitle2.Name = "lblTitle2"
        lblTitle2.Size = New Size(233, 20)
        lblTitle2.TabIndex = 312
        lblTitle2.Text = "POSTAVKE PRETRAGE"
        lblTitle2.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' btnFind
        ' 
        Appearance16.BackColor = Color.WhiteSmoke
        Appearance16.BackColor2 = Color.Silver
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        Appearance16.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnFind.Appearance = Appearance16
        btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnFind.Cursor = Cursors.Hand
        Appearance65.BackColor = Color.Silver
        Appearance65.BackColor2 = Color.WhiteSmoke
        btnFind.HotTrackAppearance = Appearance65
        btnFind.ImageSize = New Size(20, 20)
        btnFind.Location = New Point(7, 429)
        btnFind.Name = "btnFind"
        btnFind.Size = New Size(100, 34)
        btnFind.TabIndex = 14
        btnFind.Text = "&Traži"
        btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' btnPrint
        ' 
        btnPrint.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Appearance5.BackColor = Color.White
        Appearance5.BackColor2 = Color.DarkGray
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = Color.Black
        Appearance5.Image = My.Resources.Resources.DOC_PREVIEW
        btnPrint.Appearance = Appearance5
        btnPrint.BackgroundImageLayout = ImageLayout.Center
        btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        btnPrint.Cursor = Cursors.Hand
        Appearance33.BackColor2 = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnPrint.HotTrackAppearance = Appearance33
        btnPrint.ImageSize = New Size(18, 18)
        btnPrint.ImeMode = ImeMode.NoControl
        btnPrint.Location = New Point(451, 8)
        btnPrint.Name = "btnPrint"
        Appearance34.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(128))
        btnPrint.PressedAppearance = Appearance34
        btnPrint.Size = New Size(146, 28)
        btnPrint.TabIndex = 342
        btnPrint.Text = "Opcije izvještaja"
        btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        ' 
        ' frm_RM_IZV_RekapSklDocPoArtiklima
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(101), CByte(157), CByte(207))
        ClientSize = New Size(834, 749)
        Controls.Add(SplitContainer2)
        Controls.Add(lblTitle)
        Controls.Add(pan2)
        Controls.Add(panSelect)
        KeyPreview = True
        Name = "frm_RM_IZV_RekapSklDocPoArtiklima"
        ShowIcon = False
        StartPosition = FormStartPosition.CenterScreen
        pan2.ResumeLayout(False)
        CType(grdItems, ComponentModel.ISupportInitialize).EndInit()
        SplitContainer1.Panel1.ResumeLayout(False)
        SplitContainer1.Panel2.ResumeLayout(False)
        CType(SplitContainer1, ComponentModel.ISupportInitialize).EndInit()
        SplitContainer1.ResumeLayout(False)
        panSelect.ResumeLayout(False)
        SplitContainer2.Panel1.ResumeLayout(False)
        SplitContainer2.Panel2.ResumeLayout(False)
        CType(SplitContainer2, ComponentModel.ISupportInitialize).EndInit()
        SplitContainer2.ResumeLayout(False)
        pan1.ResumeLayout(False)
        panArtGroupMain.ResumeLayout(False)
        panGroup.ResumeLayout(False)
        panArtical.ResumeLayout(False)
        panSkladiste.ResumeLayout(False)
        panSO.ResumeLayout(False)
        panCompany2.ResumeLayout(False)
        panDokument.ResumeLayout(False)
        panCompany.ResumeLayout(False)
        panDate.ResumeLayout(False)
        panDate.PerformLayout()
        ResumeLayout(False)
    End Sub

End Class
