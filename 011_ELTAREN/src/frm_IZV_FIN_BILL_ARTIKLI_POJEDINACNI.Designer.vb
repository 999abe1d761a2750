Partial Class frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim DayOfWeek3 As Infragistics.Win.UltraWinSchedule.DayOfWeek = New Infragistics.Win.UltraWinSchedule.DayOfWeek(System.DayOfWeek.Saturday)
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton()
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton()
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalendarLook2 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.panCompanyUvoznik = New System.Windows.Forms.Panel()
        Me.lblCompanyUvoznik = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListCompUvoznik = New Infragistics.Win.Misc.UltraButton()
        Me.cbCompanyUvoznik = New System.Windows.Forms.CheckBox()
        Me.cbNadGrupa = New System.Windows.Forms.CheckBox()
        Me.panNadGrupa = New System.Windows.Forms.Panel()
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton()
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel()
        Me.panKontakt = New System.Windows.Forms.Panel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.cbKontakt = New System.Windows.Forms.CheckBox()
        Me.panNU = New System.Windows.Forms.Panel()
        Me.btnListNU = New Infragistics.Win.Misc.UltraButton()
        Me.LBLNU = New Infragistics.Win.Misc.UltraLabel()
        Me.cbNU = New System.Windows.Forms.CheckBox()
        Me.panPoslovniProstor = New System.Windows.Forms.Panel()
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton()
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel()
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.panDocument = New System.Windows.Forms.Panel()
        Me.btnDocumentList = New Infragistics.Win.Misc.UltraButton()
        Me.lblDocument = New Infragistics.Win.Misc.UltraLabel()
        Me.cbDokument = New System.Windows.Forms.CheckBox()
        Me.panNacinPlacanja = New System.Windows.Forms.Panel()
        Me.lblNacinPlacanja = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListNacinPlacanja = New Infragistics.Win.Misc.UltraButton()
        Me.cbNacinPlacanja = New System.Windows.Forms.CheckBox()
        Me.panCompanyKupac = New System.Windows.Forms.Panel()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.cbCompany = New System.Windows.Forms.CheckBox()
        Me.cbGodina = New System.Windows.Forms.CheckBox()
        Me.panArtical = New System.Windows.Forms.Panel()
        Me.lblArtikl = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListArtikli = New Infragistics.Win.Misc.UltraButton()
        Me.cbArtikal = New System.Windows.Forms.CheckBox()
        Me.panDate = New System.Windows.Forms.Panel()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbDate = New System.Windows.Forms.CheckBox()
        Me.cbGrupaArtikala = New System.Windows.Forms.CheckBox()
        Me.panGroup = New System.Windows.Forms.Panel()
        Me.lblGrupa = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListGrupe = New Infragistics.Win.Misc.UltraButton()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.UltraCalendarInfo2 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.pan4.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.panCompanyUvoznik.SuspendLayout()
        Me.panNadGrupa.SuspendLayout()
        Me.panKontakt.SuspendLayout()
        Me.panNU.SuspendLayout()
        Me.panPoslovniProstor.SuspendLayout()
        Me.panDocument.SuspendLayout()
        Me.panNacinPlacanja.SuspendLayout()
        Me.panCompanyKupac.SuspendLayout()
        Me.panArtical.SuspendLayout()
        Me.panDate.SuspendLayout()
        Me.panGroup.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan4
        '
        Me.pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan4.Controls.Add(Me.btnGridSettings)
        Me.pan4.Controls.Add(Me.btnFilter)
        Me.pan4.Controls.Add(Me.btnColapse)
        Me.pan4.Controls.Add(Me.btnExpand)
        Me.pan4.Controls.Add(Me.grdItems)
        Me.pan4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan4.Location = New System.Drawing.Point(0, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(695, 578)
        Me.pan4.TabIndex = 3
        '
        'btnGridSettings
        '
        Me.btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Resources.Settings
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance4
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance1
        Me.btnGridSettings.Location = New System.Drawing.Point(582, 2)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(26, 24)
        Me.btnGridSettings.TabIndex = 323
        Me.btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnGridSettings.Visible = False
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Resources.BTN_FILTER
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFilter.Appearance = Appearance3
        Me.btnFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFilter.HotTrackAppearance = Appearance11
        Me.btnFilter.Location = New System.Drawing.Point(610, 2)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.ShowOutline = False
        Me.btnFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnFilter.TabIndex = 683
        Me.btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnColapse
        '
        Me.btnColapse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = My.Resources.Resources.COLLAPSE
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnColapse.Appearance = Appearance12
        Me.btnColapse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnColapse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnColapse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColapse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnColapse.HotTrackAppearance = Appearance14
        Me.btnColapse.Location = New System.Drawing.Point(638, 2)
        Me.btnColapse.Margin = New System.Windows.Forms.Padding(0)
        Me.btnColapse.Name = "btnColapse"
        Me.btnColapse.ShowOutline = False
        Me.btnColapse.Size = New System.Drawing.Size(26, 24)
        Me.btnColapse.TabIndex = 328
        Me.btnColapse.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnColapse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExpand
        '
        Me.btnExpand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = My.Resources.Resources.EXPAND
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnExpand.Appearance = Appearance13
        Me.btnExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExpand.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnExpand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExpand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnExpand.HotTrackAppearance = Appearance19
        Me.btnExpand.Location = New System.Drawing.Point(666, 2)
        Me.btnExpand.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.ShowOutline = False
        Me.btnExpand.Size = New System.Drawing.Size(26, 24)
        Me.btnExpand.TabIndex = 327
        Me.btnExpand.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExpand.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdItems.DisplayLayout.InterBandSpacing = 18
        Me.grdItems.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdItems.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdItems.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdItems.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.grdItems.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdItems.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.Location = New System.Drawing.Point(1, 29)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(691, 549)
        Me.grdItems.TabIndex = 4
        Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor2 = System.Drawing.Color.DarkGray
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.Image = My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = Appearance2
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance21
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(770, 8)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance22
        Me.btnExcel.Size = New System.Drawing.Size(100, 30)
        Me.btnExcel.TabIndex = 1
        Me.btnExcel.Text = "Izvoz  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalendarLook2
        '
        Appearance26.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance26.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.ActiveDayAppearance = Appearance26
        Appearance15.BackColor = System.Drawing.Color.LemonChiffon
        Me.UltraCalendarLook2.AppointmentAppearance = Appearance15
        Appearance17.BackColor = System.Drawing.Color.Silver
        Appearance17.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.DayHeaderAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.DarkGray
        Appearance18.BackColor2 = System.Drawing.Color.LightGray
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.DayOfWeekHeaderAppearance = Appearance18
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.UltraCalendarLook2.MonthAppearance = Appearance20
        Appearance16.BackColor = System.Drawing.Color.Gainsboro
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.MonthDayAppearance = Appearance16
        Appearance31.BackColor = System.Drawing.Color.DarkGray
        Appearance31.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.MonthHeaderAppearance = Appearance31
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance35.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.SelectedAppointmentAppearance = Appearance35
        Appearance37.BackColor = System.Drawing.Color.Gray
        Appearance37.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.SelectedDayAppearance = Appearance37
        Appearance5.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.TodayAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook2.TrailingDayAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook2.WeekAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.DarkGray
        Appearance8.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.WeekHeaderAppearance = Appearance8
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnExcel)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Location = New System.Drawing.Point(5, 589)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(972, 45)
        Me.pan2.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance23
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(873, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.panCompanyUvoznik)
        Me.pan1.Controls.Add(Me.cbCompanyUvoznik)
        Me.pan1.Controls.Add(Me.cbNadGrupa)
        Me.pan1.Controls.Add(Me.panNadGrupa)
        Me.pan1.Controls.Add(Me.panKontakt)
        Me.pan1.Controls.Add(Me.cbKontakt)
        Me.pan1.Controls.Add(Me.panNU)
        Me.pan1.Controls.Add(Me.cbNU)
        Me.pan1.Controls.Add(Me.panPoslovniProstor)
        Me.pan1.Controls.Add(Me.cbPoslovniProstor)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panDocument)
        Me.pan1.Controls.Add(Me.cbDokument)
        Me.pan1.Controls.Add(Me.panNacinPlacanja)
        Me.pan1.Controls.Add(Me.cbNacinPlacanja)
        Me.pan1.Controls.Add(Me.panCompanyKupac)
        Me.pan1.Controls.Add(Me.cbCompany)
        Me.pan1.Controls.Add(Me.cbGodina)
        Me.pan1.Controls.Add(Me.panArtical)
        Me.pan1.Controls.Add(Me.cbArtikal)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.cbDate)
        Me.pan1.Controls.Add(Me.cbGrupaArtikala)
        Me.pan1.Controls.Add(Me.panGroup)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.cmbYear)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(272, 578)
        Me.pan1.TabIndex = 0
        '
        'panCompanyUvoznik
        '
        Me.panCompanyUvoznik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCompanyUvoznik.Controls.Add(Me.lblCompanyUvoznik)
        Me.panCompanyUvoznik.Controls.Add(Me.btnListCompUvoznik)
        Me.panCompanyUvoznik.Location = New System.Drawing.Point(111, 236)
        Me.panCompanyUvoznik.Name = "panCompanyUvoznik"
        Me.panCompanyUvoznik.Size = New System.Drawing.Size(153, 32)
        Me.panCompanyUvoznik.TabIndex = 371
        Me.panCompanyUvoznik.Visible = False
        '
        'lblCompanyUvoznik
        '
        Me.lblCompanyUvoznik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance24.TextVAlignAsString = "Middle"
        Me.lblCompanyUvoznik.Appearance = Appearance24
        Me.lblCompanyUvoznik.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompanyUvoznik.Location = New System.Drawing.Point(1, 1)
        Me.lblCompanyUvoznik.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompanyUvoznik.Name = "lblCompanyUvoznik"
        Me.lblCompanyUvoznik.Size = New System.Drawing.Size(113, 30)
        Me.lblCompanyUvoznik.TabIndex = 340
        '
        'btnListCompUvoznik
        '
        Me.btnListCompUvoznik.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.Image = My.Resources.Resources.find2
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListCompUvoznik.Appearance = Appearance25
        Me.btnListCompUvoznik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListCompUvoznik.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListCompUvoznik.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListCompUvoznik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListCompUvoznik.HotTrackAppearance = Appearance27
        Me.btnListCompUvoznik.Location = New System.Drawing.Point(117, 1)
        Me.btnListCompUvoznik.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListCompUvoznik.Name = "btnListCompUvoznik"
        Me.btnListCompUvoznik.ShowOutline = False
        Me.btnListCompUvoznik.Size = New System.Drawing.Size(35, 30)
        Me.btnListCompUvoznik.TabIndex = 0
        Me.btnListCompUvoznik.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListCompUvoznik.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbCompanyUvoznik
        '
        Me.cbCompanyUvoznik.AutoEllipsis = True
        Me.cbCompanyUvoznik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbCompanyUvoznik.Location = New System.Drawing.Point(7, 239)
        Me.cbCompanyUvoznik.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbCompanyUvoznik.Name = "cbCompanyUvoznik"
        Me.cbCompanyUvoznik.Size = New System.Drawing.Size(97, 28)
        Me.cbCompanyUvoznik.TabIndex = 372
        Me.cbCompanyUvoznik.Text = "Uvoznik"
        Me.cbCompanyUvoznik.UseVisualStyleBackColor = True
        '
        'cbNadGrupa
        '
        Me.cbNadGrupa.AutoEllipsis = True
        Me.cbNadGrupa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbNadGrupa.Location = New System.Drawing.Point(7, 133)
        Me.cbNadGrupa.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbNadGrupa.Name = "cbNadGrupa"
        Me.cbNadGrupa.Size = New System.Drawing.Size(97, 33)
        Me.cbNadGrupa.TabIndex = 363
        Me.cbNadGrupa.TabStop = False
        Me.cbNadGrupa.Text = "Nad grupa artikla"
        Me.cbNadGrupa.UseVisualStyleBackColor = True
        '
        'panNadGrupa
        '
        Me.panNadGrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panNadGrupa.Controls.Add(Me.btnListNadGroups)
        Me.panNadGrupa.Controls.Add(Me.lblNadGrupa)
        Me.panNadGrupa.Location = New System.Drawing.Point(111, 134)
        Me.panNadGrupa.Name = "panNadGrupa"
        Me.panNadGrupa.Size = New System.Drawing.Size(153, 32)
        Me.panNadGrupa.TabIndex = 364
        Me.panNadGrupa.Visible = False
        '
        'btnListNadGroups
        '
        Me.btnListNadGroups.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.Image = My.Resources.Resources.find2
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNadGroups.Appearance = Appearance28
        Me.btnListNadGroups.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNadGroups.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNadGroups.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNadGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNadGroups.HotTrackAppearance = Appearance29
        Me.btnListNadGroups.Location = New System.Drawing.Point(117, 1)
        Me.btnListNadGroups.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNadGroups.Name = "btnListNadGroups"
        Me.btnListNadGroups.ShowOutline = False
        Me.btnListNadGroups.Size = New System.Drawing.Size(35, 30)
        Me.btnListNadGroups.TabIndex = 0
        Me.btnListNadGroups.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNadGroups.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblNadGrupa
        '
        Me.lblNadGrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance30.TextVAlignAsString = "Middle"
        Me.lblNadGrupa.Appearance = Appearance30
        Me.lblNadGrupa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNadGrupa.Location = New System.Drawing.Point(1, 1)
        Me.lblNadGrupa.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNadGrupa.Name = "lblNadGrupa"
        Me.lblNadGrupa.Size = New System.Drawing.Size(113, 30)
        Me.lblNadGrupa.TabIndex = 339
        '
        'panKontakt
        '
        Me.panKontakt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panKontakt.Controls.Add(Me.lblContact)
        Me.panKontakt.Controls.Add(Me.btnListContacts)
        Me.panKontakt.Location = New System.Drawing.Point(111, 270)
        Me.panKontakt.Name = "panKontakt"
        Me.panKontakt.Size = New System.Drawing.Size(153, 32)
        Me.panKontakt.TabIndex = 361
        Me.panKontakt.Visible = False
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance9
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.Location = New System.Drawing.Point(1, 1)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(113, 30)
        Me.lblContact.TabIndex = 365
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.Image = My.Resources.Resources.find2
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance10
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance57.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance57
        Me.btnListContacts.Location = New System.Drawing.Point(117, 1)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(35, 30)
        Me.btnListContacts.TabIndex = 0
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbKontakt
        '
        Me.cbKontakt.AutoEllipsis = True
        Me.cbKontakt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbKontakt.Location = New System.Drawing.Point(7, 272)
        Me.cbKontakt.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbKontakt.Name = "cbKontakt"
        Me.cbKontakt.Size = New System.Drawing.Size(97, 28)
        Me.cbKontakt.TabIndex = 362
        Me.cbKontakt.Text = "Kontakt"
        Me.cbKontakt.UseVisualStyleBackColor = True
        '
        'panNU
        '
        Me.panNU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panNU.Controls.Add(Me.btnListNU)
        Me.panNU.Controls.Add(Me.LBLNU)
        Me.panNU.Location = New System.Drawing.Point(111, 66)
        Me.panNU.Name = "panNU"
        Me.panNU.Size = New System.Drawing.Size(153, 32)
        Me.panNU.TabIndex = 3
        Me.panNU.Visible = False
        '
        'btnListNU
        '
        Me.btnListNU.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.Image = My.Resources.Resources.find2
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNU.Appearance = Appearance32
        Me.btnListNU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNU.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNU.HotTrackAppearance = Appearance33
        Me.btnListNU.Location = New System.Drawing.Point(117, 1)
        Me.btnListNU.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNU.Name = "btnListNU"
        Me.btnListNU.ShowOutline = False
        Me.btnListNU.Size = New System.Drawing.Size(35, 30)
        Me.btnListNU.TabIndex = 0
        Me.btnListNU.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNU.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LBLNU
        '
        Me.LBLNU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance34.TextVAlignAsString = "Middle"
        Me.LBLNU.Appearance = Appearance34
        Me.LBLNU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LBLNU.Location = New System.Drawing.Point(1, 1)
        Me.LBLNU.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LBLNU.Name = "LBLNU"
        Me.LBLNU.Size = New System.Drawing.Size(113, 30)
        Me.LBLNU.TabIndex = 0
        '
        'cbNU
        '
        Me.cbNU.AutoEllipsis = True
        Me.cbNU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbNU.Location = New System.Drawing.Point(7, 64)
        Me.cbNU.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbNU.Name = "cbNU"
        Me.cbNU.Size = New System.Drawing.Size(97, 32)
        Me.cbNU.TabIndex = 2
        Me.cbNU.Text = "Naplatni uređaj"
        Me.cbNU.UseVisualStyleBackColor = True
        '
        'panPoslovniProstor
        '
        Me.panPoslovniProstor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panPoslovniProstor.Controls.Add(Me.btnListaPoslovniProstori)
        Me.panPoslovniProstor.Controls.Add(Me.lblPoslovniProstor)
        Me.panPoslovniProstor.Location = New System.Drawing.Point(111, 32)
        Me.panPoslovniProstor.Name = "panPoslovniProstor"
        Me.panPoslovniProstor.Size = New System.Drawing.Size(153, 32)
        Me.panPoslovniProstor.TabIndex = 1
        Me.panPoslovniProstor.Visible = False
        '
        'btnListaPoslovniProstori
        '
        Me.btnListaPoslovniProstori.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.Image = My.Resources.Resources.find2
        Appearance36.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaPoslovniProstori.Appearance = Appearance36
        Me.btnListaPoslovniProstori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaPoslovniProstori.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListaPoslovniProstori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaPoslovniProstori.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaPoslovniProstori.HotTrackAppearance = Appearance38
        Me.btnListaPoslovniProstori.Location = New System.Drawing.Point(117, 1)
        Me.btnListaPoslovniProstori.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaPoslovniProstori.Name = "btnListaPoslovniProstori"
        Me.btnListaPoslovniProstori.ShowOutline = False
        Me.btnListaPoslovniProstori.Size = New System.Drawing.Size(35, 30)
        Me.btnListaPoslovniProstori.TabIndex = 0
        Me.btnListaPoslovniProstori.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaPoslovniProstori.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblPoslovniProstor
        '
        Me.lblPoslovniProstor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance39.TextVAlignAsString = "Middle"
        Me.lblPoslovniProstor.Appearance = Appearance39
        Me.lblPoslovniProstor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPoslovniProstor.Location = New System.Drawing.Point(1, 1)
        Me.lblPoslovniProstor.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPoslovniProstor.Name = "lblPoslovniProstor"
        Me.lblPoslovniProstor.Size = New System.Drawing.Size(113, 30)
        Me.lblPoslovniProstor.TabIndex = 0
        '
        'cbPoslovniProstor
        '
        Me.cbPoslovniProstor.AutoEllipsis = True
        Me.cbPoslovniProstor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbPoslovniProstor.Location = New System.Drawing.Point(7, 33)
        Me.cbPoslovniProstor.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbPoslovniProstor.Name = "cbPoslovniProstor"
        Me.cbPoslovniProstor.Size = New System.Drawing.Size(97, 28)
        Me.cbPoslovniProstor.TabIndex = 0
        Me.cbPoslovniProstor.Text = "Posl. prostor"
        Me.cbPoslovniProstor.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance58.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance58.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance58.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance58
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(9, 530)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(255, 38)
        Me.lblResult.TabIndex = 360
        '
        'panDocument
        '
        Me.panDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDocument.Controls.Add(Me.btnDocumentList)
        Me.panDocument.Controls.Add(Me.lblDocument)
        Me.panDocument.Location = New System.Drawing.Point(111, 338)
        Me.panDocument.Name = "panDocument"
        Me.panDocument.Size = New System.Drawing.Size(153, 32)
        Me.panDocument.TabIndex = 13
        Me.panDocument.Visible = False
        '
        'btnDocumentList
        '
        Me.btnDocumentList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.Image = My.Resources.Resources.find2
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance40.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDocumentList.Appearance = Appearance40
        Me.btnDocumentList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDocumentList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDocumentList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDocumentList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnDocumentList.HotTrackAppearance = Appearance41
        Me.btnDocumentList.Location = New System.Drawing.Point(117, 1)
        Me.btnDocumentList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDocumentList.Name = "btnDocumentList"
        Me.btnDocumentList.ShowOutline = False
        Me.btnDocumentList.Size = New System.Drawing.Size(35, 30)
        Me.btnDocumentList.TabIndex = 0
        Me.btnDocumentList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDocumentList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDocument
        '
        Me.lblDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance42.TextVAlignAsString = "Middle"
        Me.lblDocument.Appearance = Appearance42
        Me.lblDocument.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDocument.Location = New System.Drawing.Point(1, 1)
        Me.lblDocument.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.Size = New System.Drawing.Size(113, 30)
        Me.lblDocument.TabIndex = 339
        '
        'cbDokument
        '
        Me.cbDokument.AutoEllipsis = True
        Me.cbDokument.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDokument.Location = New System.Drawing.Point(7, 339)
        Me.cbDokument.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbDokument.Name = "cbDokument"
        Me.cbDokument.Size = New System.Drawing.Size(97, 28)
        Me.cbDokument.TabIndex = 12
        Me.cbDokument.Text = "Dokument"
        Me.cbDokument.UseVisualStyleBackColor = True
        '
        'panNacinPlacanja
        '
        Me.panNacinPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panNacinPlacanja.Controls.Add(Me.lblNacinPlacanja)
        Me.panNacinPlacanja.Controls.Add(Me.btnListNacinPlacanja)
        Me.panNacinPlacanja.Location = New System.Drawing.Point(111, 304)
        Me.panNacinPlacanja.Name = "panNacinPlacanja"
        Me.panNacinPlacanja.Size = New System.Drawing.Size(153, 32)
        Me.panNacinPlacanja.TabIndex = 11
        Me.panNacinPlacanja.Visible = False
        '
        'lblNacinPlacanja
        '
        Me.lblNacinPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance43.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance43.TextVAlignAsString = "Middle"
        Me.lblNacinPlacanja.Appearance = Appearance43
        Me.lblNacinPlacanja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNacinPlacanja.Location = New System.Drawing.Point(1, 1)
        Me.lblNacinPlacanja.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNacinPlacanja.Name = "lblNacinPlacanja"
        Me.lblNacinPlacanja.Size = New System.Drawing.Size(113, 30)
        Me.lblNacinPlacanja.TabIndex = 340
        '
        'btnListNacinPlacanja
        '
        Me.btnListNacinPlacanja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance44.Image = My.Resources.Resources.find2
        Appearance44.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance44.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNacinPlacanja.Appearance = Appearance44
        Me.btnListNacinPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNacinPlacanja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNacinPlacanja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNacinPlacanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNacinPlacanja.HotTrackAppearance = Appearance45
        Me.btnListNacinPlacanja.Location = New System.Drawing.Point(117, 1)
        Me.btnListNacinPlacanja.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNacinPlacanja.Name = "btnListNacinPlacanja"
        Me.btnListNacinPlacanja.ShowOutline = False
        Me.btnListNacinPlacanja.Size = New System.Drawing.Size(35, 30)
        Me.btnListNacinPlacanja.TabIndex = 0
        Me.btnListNacinPlacanja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNacinPlacanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbNacinPlacanja
        '
        Me.cbNacinPlacanja.AutoEllipsis = True
        Me.cbNacinPlacanja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbNacinPlacanja.Location = New System.Drawing.Point(7, 305)
        Me.cbNacinPlacanja.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbNacinPlacanja.Name = "cbNacinPlacanja"
        Me.cbNacinPlacanja.Size = New System.Drawing.Size(97, 28)
        Me.cbNacinPlacanja.TabIndex = 10
        Me.cbNacinPlacanja.Text = "Način plaćanja"
        Me.cbNacinPlacanja.UseVisualStyleBackColor = True
        '
        'panCompanyKupac
        '
        Me.panCompanyKupac.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCompanyKupac.Controls.Add(Me.lblCompany)
        Me.panCompanyKupac.Controls.Add(Me.btnListComp)
        Me.panCompanyKupac.Location = New System.Drawing.Point(111, 202)
        Me.panCompanyKupac.Name = "panCompanyKupac"
        Me.panCompanyKupac.Size = New System.Drawing.Size(153, 32)
        Me.panCompanyKupac.TabIndex = 9
        Me.panCompanyKupac.Visible = False
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance46.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance46.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance46
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(1, 1)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(113, 30)
        Me.lblCompany.TabIndex = 340
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance47.Image = My.Resources.Resources.find2
        Appearance47.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance47.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance47
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance48
        Me.btnListComp.Location = New System.Drawing.Point(117, 1)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(35, 30)
        Me.btnListComp.TabIndex = 0
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbCompany
        '
        Me.cbCompany.AutoEllipsis = True
        Me.cbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbCompany.Location = New System.Drawing.Point(7, 204)
        Me.cbCompany.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbCompany.Name = "cbCompany"
        Me.cbCompany.Size = New System.Drawing.Size(97, 28)
        Me.cbCompany.TabIndex = 8
        Me.cbCompany.Text = "Firma"
        Me.cbCompany.UseVisualStyleBackColor = True
        '
        'cbGodina
        '
        Me.cbGodina.AutoEllipsis = True
        Me.cbGodina.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGodina.ForeColor = System.Drawing.Color.Black
        Me.cbGodina.Location = New System.Drawing.Point(7, 375)
        Me.cbGodina.Name = "cbGodina"
        Me.cbGodina.Size = New System.Drawing.Size(97, 28)
        Me.cbGodina.TabIndex = 14
        Me.cbGodina.Text = "Godina"
        Me.cbGodina.UseVisualStyleBackColor = True
        '
        'panArtical
        '
        Me.panArtical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panArtical.Controls.Add(Me.lblArtikl)
        Me.panArtical.Controls.Add(Me.btnListArtikli)
        Me.panArtical.Location = New System.Drawing.Point(111, 100)
        Me.panArtical.Name = "panArtical"
        Me.panArtical.Size = New System.Drawing.Size(153, 32)
        Me.panArtical.TabIndex = 5
        Me.panArtical.Visible = False
        '
        'lblArtikl
        '
        Me.lblArtikl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance49.TextVAlignAsString = "Middle"
        Me.lblArtikl.Appearance = Appearance49
        Me.lblArtikl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblArtikl.Location = New System.Drawing.Point(1, 1)
        Me.lblArtikl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblArtikl.Name = "lblArtikl"
        Me.lblArtikl.Size = New System.Drawing.Size(113, 30)
        Me.lblArtikl.TabIndex = 340
        '
        'btnListArtikli
        '
        Me.btnListArtikli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance50.Image = My.Resources.Resources.find2
        Appearance50.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance50.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListArtikli.Appearance = Appearance50
        Me.btnListArtikli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListArtikli.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListArtikli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListArtikli.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListArtikli.HotTrackAppearance = Appearance51
        Me.btnListArtikli.Location = New System.Drawing.Point(117, 1)
        Me.btnListArtikli.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListArtikli.Name = "btnListArtikli"
        Me.btnListArtikli.ShowOutline = False
        Me.btnListArtikli.Size = New System.Drawing.Size(35, 30)
        Me.btnListArtikli.TabIndex = 0
        Me.btnListArtikli.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListArtikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbArtikal
        '
        Me.cbArtikal.AutoEllipsis = True
        Me.cbArtikal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbArtikal.ForeColor = System.Drawing.Color.Black
        Me.cbArtikal.Location = New System.Drawing.Point(7, 103)
        Me.cbArtikal.Name = "cbArtikal"
        Me.cbArtikal.Size = New System.Drawing.Size(97, 28)
        Me.cbArtikal.TabIndex = 4
        Me.cbArtikal.Text = "Artikal"
        Me.cbArtikal.UseVisualStyleBackColor = True
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label8)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.ForeColor = System.Drawing.Color.Black
        Me.panDate.Location = New System.Drawing.Point(125, 413)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(137, 53)
        Me.panDate.TabIndex = 17
        '
        'dtEnd
        '
        Me.dtEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEnd.CalendarForeColor = System.Drawing.Color.Black
        Me.dtEnd.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtEnd.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtEnd.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtEnd.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEnd.Location = New System.Drawing.Point(37, 26)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(99, 20)
        Me.dtEnd.TabIndex = 1
        '
        'dtStart
        '
        Me.dtStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtStart.CalendarForeColor = System.Drawing.Color.Black
        Me.dtStart.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtStart.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtStart.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtStart.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStart.Location = New System.Drawing.Point(36, 3)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(100, 20)
        Me.dtStart.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(10, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Do:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Od:"
        '
        'cbDate
        '
        Me.cbDate.AutoEllipsis = True
        Me.cbDate.Checked = True
        Me.cbDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDate.ForeColor = System.Drawing.Color.Black
        Me.cbDate.Location = New System.Drawing.Point(7, 407)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.Size = New System.Drawing.Size(97, 28)
        Me.cbDate.TabIndex = 16
        Me.cbDate.Text = "Datum računa"
        Me.cbDate.UseVisualStyleBackColor = True
        '
        'cbGrupaArtikala
        '
        Me.cbGrupaArtikala.AutoEllipsis = True
        Me.cbGrupaArtikala.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGrupaArtikala.ForeColor = System.Drawing.Color.Black
        Me.cbGrupaArtikala.Location = New System.Drawing.Point(7, 172)
        Me.cbGrupaArtikala.Name = "cbGrupaArtikala"
        Me.cbGrupaArtikala.Size = New System.Drawing.Size(97, 28)
        Me.cbGrupaArtikala.TabIndex = 6
        Me.cbGrupaArtikala.Text = "Grupa artikla"
        Me.cbGrupaArtikala.UseVisualStyleBackColor = True
        '
        'panGroup
        '
        Me.panGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panGroup.Controls.Add(Me.lblGrupa)
        Me.panGroup.Controls.Add(Me.btnListGrupe)
        Me.panGroup.Location = New System.Drawing.Point(111, 168)
        Me.panGroup.Name = "panGroup"
        Me.panGroup.Size = New System.Drawing.Size(153, 32)
        Me.panGroup.TabIndex = 7
        Me.panGroup.Visible = False
        '
        'lblGrupa
        '
        Me.lblGrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance52.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance52.TextVAlignAsString = "Middle"
        Me.lblGrupa.Appearance = Appearance52
        Me.lblGrupa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGrupa.Location = New System.Drawing.Point(1, 1)
        Me.lblGrupa.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblGrupa.Name = "lblGrupa"
        Me.lblGrupa.Size = New System.Drawing.Size(113, 30)
        Me.lblGrupa.TabIndex = 340
        '
        'btnListGrupe
        '
        Me.btnListGrupe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance53.Image = My.Resources.Resources.find2
        Appearance53.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance53.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListGrupe.Appearance = Appearance53
        Me.btnListGrupe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListGrupe.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListGrupe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListGrupe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListGrupe.HotTrackAppearance = Appearance54
        Me.btnListGrupe.Location = New System.Drawing.Point(117, 1)
        Me.btnListGrupe.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListGrupe.Name = "btnListGrupe"
        Me.btnListGrupe.ShowOutline = False
        Me.btnListGrupe.Size = New System.Drawing.Size(35, 30)
        Me.btnListGrupe.TabIndex = 0
        Me.btnListGrupe.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListGrupe.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(5, 507)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(256, 20)
        Me.lblTitle1.TabIndex = 326
        Me.lblTitle1.Text = "REZULTATI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbYear
        '
        Me.cmbYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbYear.BackColor = System.Drawing.Color.White
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.ForeColor = System.Drawing.Color.Black
        Me.cmbYear.FormattingEnabled = True
        Me.cmbYear.Location = New System.Drawing.Point(111, 377)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(153, 21)
        Me.cmbYear.TabIndex = 15
        Me.cmbYear.Visible = False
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
        Me.lblTitle2.Size = New System.Drawing.Size(257, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFind
        '
        Appearance55.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance55.BackColor2 = System.Drawing.Color.Silver
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance55.Image = My.Resources.Resources.find2
        Appearance55.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance55
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance56.BackColor = System.Drawing.Color.Silver
        Appearance56.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance56
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(9, 467)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 18
        Me.btnFind.Text = "&Traži"
        Me.btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.pan4)
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 578)
        Me.SplitContainer1.SplitterDistance = 272
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'UltraCalendarInfo2
        '
        Me.UltraCalendarInfo2.AllowRecurringAppointments = True
        Me.UltraCalendarInfo2.AppointmentActionsEnabled = False
        DayOfWeek3.IsWorkDay = True
        Me.UltraCalendarInfo2.DaysOfWeek.Add(DayOfWeek3)
        Me.UltraCalendarInfo2.FirstDayOfWeek = Infragistics.Win.UltraWinSchedule.FirstDayOfWeek.Monday
        '
        'frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 639)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.Name = "frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan4.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.panCompanyUvoznik.ResumeLayout(False)
        Me.panNadGrupa.ResumeLayout(False)
        Me.panKontakt.ResumeLayout(False)
        Me.panNU.ResumeLayout(False)
        Me.panPoslovniProstor.ResumeLayout(False)
        Me.panDocument.ResumeLayout(False)
        Me.panNacinPlacanja.ResumeLayout(False)
        Me.panCompanyKupac.ResumeLayout(False)
        Me.panArtical.ResumeLayout(False)
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
        Me.panGroup.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
