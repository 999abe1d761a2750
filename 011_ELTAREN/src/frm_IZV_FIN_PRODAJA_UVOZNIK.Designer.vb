<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IZV_FIN_PRODAJA_UVOZNIK
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
        Dim dow1 As Infragistics.Win.UltraWinSchedule.DayOfWeek = New Infragistics.Win.UltraWinSchedule.DayOfWeek(System.DayOfWeek.Saturday)
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalendarLook2 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbNadGrupa = New System.Windows.Forms.CheckBox()
        Me.panNadGrupa = New System.Windows.Forms.Panel()
        Me.btnListNadGroups = New Infragistics.Win.Misc.UltraButton()
        Me.lblNadGrupa = New Infragistics.Win.Misc.UltraLabel()
        Me.panNU = New System.Windows.Forms.Panel()
        Me.btnListNU = New Infragistics.Win.Misc.UltraButton()
        Me.LBLNU = New Infragistics.Win.Misc.UltraLabel()
        Me.cbNU = New System.Windows.Forms.CheckBox()
        Me.panPoslovniProstor = New System.Windows.Forms.Panel()
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton()
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel()
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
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
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.UltraCalendarInfo2 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.pan4.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.panNadGrupa.SuspendLayout()
        Me.panNU.SuspendLayout()
        Me.panPoslovniProstor.SuspendLayout()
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
        Me.pan4.Controls.Add(Me.grdItems)
        Me.pan4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan4.Location = New System.Drawing.Point(0, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(695, 521)
        Me.pan4.TabIndex = 3
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = Global.ELTAREN.My.Resources.Resources.BTN_FILTER
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFilter.Appearance = Appearance1
        Me.btnFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFilter.HotTrackAppearance = Appearance2
        Me.btnFilter.Location = New System.Drawing.Point(951, 36)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.ShowOutline = False
        Me.btnFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnFilter.TabIndex = 683
        Me.btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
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
        Me.grdItems.Location = New System.Drawing.Point(1, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(691, 518)
        Me.grdItems.TabIndex = 4
        Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor2 = System.Drawing.Color.DarkGray
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.Image = Global.ELTAREN.My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = Appearance3
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance4
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(770, 8)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance5
        Me.btnExcel.Size = New System.Drawing.Size(100, 30)
        Me.btnExcel.TabIndex = 1
        Me.btnExcel.Text = "Izvoz  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalendarLook2
        '
        Appearance6.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance6.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.ActiveDayAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.LemonChiffon
        Me.UltraCalendarLook2.AppointmentAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.Silver
        Appearance8.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.DayHeaderAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.DarkGray
        Appearance9.BackColor2 = System.Drawing.Color.LightGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.DayOfWeekHeaderAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.UltraCalendarLook2.MonthAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.Gainsboro
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.MonthDayAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.DarkGray
        Appearance12.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.MonthHeaderAppearance = Appearance12
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.SelectedAppointmentAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.Gray
        Appearance14.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.SelectedDayAppearance = Appearance14
        Appearance15.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.TodayAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook2.TrailingDayAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook2.WeekAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.Color.DarkGray
        Appearance18.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.WeekHeaderAppearance = Appearance18
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(972, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "Rekapitulacija prodaje - Uvoznik"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Appearance19.Image = Global.ELTAREN.My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance19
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
        Me.pan1.Controls.Add(Me.cbNadGrupa)
        Me.pan1.Controls.Add(Me.panNadGrupa)
        Me.pan1.Controls.Add(Me.panNU)
        Me.pan1.Controls.Add(Me.cbNU)
        Me.pan1.Controls.Add(Me.panPoslovniProstor)
        Me.pan1.Controls.Add(Me.cbPoslovniProstor)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panArtical)
        Me.pan1.Controls.Add(Me.cbArtikal)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.cbDate)
        Me.pan1.Controls.Add(Me.cbGrupaArtikala)
        Me.pan1.Controls.Add(Me.panGroup)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(272, 521)
        Me.pan1.TabIndex = 0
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
        Me.panNadGrupa.Size = New System.Drawing.Size(156, 32)
        Me.panNadGrupa.TabIndex = 364
        Me.panNadGrupa.Visible = False
        '
        'btnListNadGroups
        '
        Me.btnListNadGroups.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNadGroups.Appearance = Appearance20
        Me.btnListNadGroups.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNadGroups.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNadGroups.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNadGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNadGroups.HotTrackAppearance = Appearance21
        Me.btnListNadGroups.Location = New System.Drawing.Point(120, 1)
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
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance22.TextVAlignAsString = "Middle"
        Me.lblNadGrupa.Appearance = Appearance22
        Me.lblNadGrupa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNadGrupa.Location = New System.Drawing.Point(1, 1)
        Me.lblNadGrupa.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNadGrupa.Name = "lblNadGrupa"
        Me.lblNadGrupa.Size = New System.Drawing.Size(116, 30)
        Me.lblNadGrupa.TabIndex = 339
        '
        'panNU
        '
        Me.panNU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panNU.Controls.Add(Me.btnListNU)
        Me.panNU.Controls.Add(Me.LBLNU)
        Me.panNU.Location = New System.Drawing.Point(111, 66)
        Me.panNU.Name = "panNU"
        Me.panNU.Size = New System.Drawing.Size(156, 32)
        Me.panNU.TabIndex = 3
        Me.panNU.Visible = False
        '
        'btnListNU
        '
        Me.btnListNU.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNU.Appearance = Appearance23
        Me.btnListNU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNU.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListNU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNU.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNU.HotTrackAppearance = Appearance24
        Me.btnListNU.Location = New System.Drawing.Point(120, 1)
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
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance25.TextVAlignAsString = "Middle"
        Me.LBLNU.Appearance = Appearance25
        Me.LBLNU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LBLNU.Location = New System.Drawing.Point(1, 1)
        Me.LBLNU.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LBLNU.Name = "LBLNU"
        Me.LBLNU.Size = New System.Drawing.Size(116, 30)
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
        Me.panPoslovniProstor.Size = New System.Drawing.Size(156, 32)
        Me.panPoslovniProstor.TabIndex = 1
        Me.panPoslovniProstor.Visible = False
        '
        'btnListaPoslovniProstori
        '
        Me.btnListaPoslovniProstori.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance26.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaPoslovniProstori.Appearance = Appearance26
        Me.btnListaPoslovniProstori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaPoslovniProstori.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListaPoslovniProstori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaPoslovniProstori.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaPoslovniProstori.HotTrackAppearance = Appearance27
        Me.btnListaPoslovniProstori.Location = New System.Drawing.Point(120, 1)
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
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance28.TextVAlignAsString = "Middle"
        Me.lblPoslovniProstor.Appearance = Appearance28
        Me.lblPoslovniProstor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPoslovniProstor.Location = New System.Drawing.Point(1, 1)
        Me.lblPoslovniProstor.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblPoslovniProstor.Name = "lblPoslovniProstor"
        Me.lblPoslovniProstor.Size = New System.Drawing.Size(116, 30)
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
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance29.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance29
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(9, 335)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(255, 176)
        Me.lblResult.TabIndex = 360
        '
        'panArtical
        '
        Me.panArtical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panArtical.Controls.Add(Me.lblArtikl)
        Me.panArtical.Controls.Add(Me.btnListArtikli)
        Me.panArtical.Location = New System.Drawing.Point(111, 100)
        Me.panArtical.Name = "panArtical"
        Me.panArtical.Size = New System.Drawing.Size(156, 32)
        Me.panArtical.TabIndex = 5
        Me.panArtical.Visible = False
        '
        'lblArtikl
        '
        Me.lblArtikl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance30.TextVAlignAsString = "Middle"
        Me.lblArtikl.Appearance = Appearance30
        Me.lblArtikl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblArtikl.Location = New System.Drawing.Point(1, 1)
        Me.lblArtikl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblArtikl.Name = "lblArtikl"
        Me.lblArtikl.Size = New System.Drawing.Size(116, 30)
        Me.lblArtikl.TabIndex = 340
        '
        'btnListArtikli
        '
        Me.btnListArtikli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListArtikli.Appearance = Appearance31
        Me.btnListArtikli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListArtikli.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListArtikli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListArtikli.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListArtikli.HotTrackAppearance = Appearance32
        Me.btnListArtikli.Location = New System.Drawing.Point(120, 1)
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
        Me.panDate.Location = New System.Drawing.Point(125, 213)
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
        Me.cbDate.Location = New System.Drawing.Point(7, 207)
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
        Me.cbGrupaArtikala.Location = New System.Drawing.Point(7, 173)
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
        Me.panGroup.Location = New System.Drawing.Point(111, 169)
        Me.panGroup.Name = "panGroup"
        Me.panGroup.Size = New System.Drawing.Size(156, 32)
        Me.panGroup.TabIndex = 7
        Me.panGroup.Visible = False
        '
        'lblGrupa
        '
        Me.lblGrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance33.TextVAlignAsString = "Middle"
        Me.lblGrupa.Appearance = Appearance33
        Me.lblGrupa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGrupa.Location = New System.Drawing.Point(1, 1)
        Me.lblGrupa.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblGrupa.Name = "lblGrupa"
        Me.lblGrupa.Size = New System.Drawing.Size(116, 30)
        Me.lblGrupa.TabIndex = 340
        '
        'btnListGrupe
        '
        Me.btnListGrupe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListGrupe.Appearance = Appearance34
        Me.btnListGrupe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListGrupe.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListGrupe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListGrupe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListGrupe.HotTrackAppearance = Appearance35
        Me.btnListGrupe.Location = New System.Drawing.Point(120, 1)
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
        Me.lblTitle1.Location = New System.Drawing.Point(6, 312)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(257, 20)
        Me.lblTitle1.TabIndex = 326
        Me.lblTitle1.Text = "REZULTATI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Appearance36.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance36.BackColor2 = System.Drawing.Color.Silver
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance36.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance36.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnFind.Appearance = Appearance36
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance37.BackColor = System.Drawing.Color.Silver
        Appearance37.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance37
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(7, 266)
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
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 62)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pan4)
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 521)
        Me.SplitContainer1.SplitterDistance = 272
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'UltraCalendarInfo2
        '
        Me.UltraCalendarInfo2.AllowRecurringAppointments = True
        Me.UltraCalendarInfo2.AppointmentActionsEnabled = False
        dow1.IsWorkDay = True
        Me.UltraCalendarInfo2.DaysOfWeek.Add(dow1)
        Me.UltraCalendarInfo2.FirstDayOfWeek = Infragistics.Win.UltraWinSchedule.FirstDayOfWeek.Monday
        '
        'frm_IZV_FIN_PRODAJA_PROIZVODJAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 639)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.btnFilter)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.Name = "frm_IZV_FIN_PRODAJA_PROIZVODJAC"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan4.ResumeLayout(False)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.panNadGrupa.ResumeLayout(False)
        Me.panNU.ResumeLayout(False)
        Me.panPoslovniProstor.ResumeLayout(False)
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
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalendarInfo2 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLook2 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents pan4 As System.Windows.Forms.Panel
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents panArtical As System.Windows.Forms.Panel
    Friend WithEvents btnListArtikli As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbArtikal As System.Windows.Forms.CheckBox
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents panGroup As System.Windows.Forms.Panel
    Friend WithEvents btnListGrupe As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbGrupaArtikala As System.Windows.Forms.CheckBox
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblArtikl As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblGrupa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panNU As System.Windows.Forms.Panel
    Friend WithEvents btnListNU As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LBLNU As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbNU As System.Windows.Forms.CheckBox
    Friend WithEvents panPoslovniProstor As System.Windows.Forms.Panel
    Friend WithEvents btnListaPoslovniProstori As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPoslovniProstor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbPoslovniProstor As System.Windows.Forms.CheckBox
    Friend WithEvents cbNadGrupa As System.Windows.Forms.CheckBox
    Friend WithEvents panNadGrupa As System.Windows.Forms.Panel
    Friend WithEvents btnListNadGroups As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblNadGrupa As Infragistics.Win.Misc.UltraLabel
End Class
