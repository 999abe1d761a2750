Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SER_IZV_JournalPeriod_GroupByDate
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
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance237 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance224 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance262 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance263 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1_Layout As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance264 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance238 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance243 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance244 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DayOfWeek1 As Infragistics.Win.UltraWinSchedule.DayOfWeek = New Infragistics.Win.UltraWinSchedule.DayOfWeek(System.DayOfWeek.Saturday)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.pan4 = New System.Windows.Forms.Panel()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.grdRS = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraCalendarLook2 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbAktivnost = New System.Windows.Forms.CheckBox()
        Me.cbDjelatnik = New System.Windows.Forms.CheckBox()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.panUser = New System.Windows.Forms.Panel()
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.cbUser = New System.Windows.Forms.CheckBox()
        Me.panOU = New System.Windows.Forms.Panel()
        Me.lblOrganizationUnit = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListOrganizationUnits = New Infragistics.Win.Misc.UltraButton()
        Me.cbOrganizacija = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panDate = New System.Windows.Forms.Panel()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.UltraCalendarInfo2 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.pan4.SuspendLayout()
        CType(Me.grdRS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.panUser.SuspendLayout()
        Me.panOU.SuspendLayout()
        Me.panDate.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.pan4)
        Me.SplitContainer2.Panel2Collapsed = True
        Me.SplitContainer2.Size = New System.Drawing.Size(613, 550)
        Me.SplitContainer2.SplitterDistance = 376
        Me.SplitContainer2.TabIndex = 321
        '
        'pan4
        '
        Me.pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan4.Controls.Add(Me.btnPrint)
        Me.pan4.Controls.Add(Me.btnExcel)
        Me.pan4.Controls.Add(Me.grdRS)
        Me.pan4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan4.Location = New System.Drawing.Point(0, 0)
        Me.pan4.Name = "pan4"
        Me.pan4.Size = New System.Drawing.Size(613, 550)
        Me.pan4.TabIndex = 3
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.BackColor2 = System.Drawing.Color.DarkGray
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrint.Appearance = Appearance45
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance46
        Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrint.Location = New System.Drawing.Point(522, 41)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.PressedAppearance = Appearance47
        Me.btnPrint.Size = New System.Drawing.Size(86, 33)
        Me.btnPrint.TabIndex = 330
        Me.btnPrint.Text = "&Ispiši "
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnPrint.Visible = False
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance48.BackColor2 = System.Drawing.Color.DarkGray
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.Image = My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = Appearance48
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance49
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(522, 5)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance237.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance237
        Me.btnExcel.Size = New System.Drawing.Size(86, 33)
        Me.btnExcel.TabIndex = 328
        Me.btnExcel.Text = "Zadaci  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdRS
        '
        Me.grdRS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRS.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grdRS.DisplayLayout.Appearance = Appearance1
        Me.grdRS.DisplayLayout.InterBandSpacing = 18
        Me.grdRS.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.grdRS.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Appearance224.FontData.BoldAsString = "True"
        Appearance224.FontData.SizeInPoints = 9.0!
        Appearance224.ForeColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.grdRS.DisplayLayout.Override.CellAppearance = Appearance224
        Appearance225.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance225.FontData.BoldAsString = "True"
        Appearance225.FontData.SizeInPoints = 10.0!
        Appearance225.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.grdRS.DisplayLayout.Override.HeaderAppearance = Appearance225
        Me.grdRS.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance262.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance262.BorderColor = System.Drawing.Color.White
        Appearance262.ForeColor = System.Drawing.Color.White
        Me.grdRS.DisplayLayout.Override.RowSelectorAppearance = Appearance262
        Me.grdRS.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdRS.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdRS.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdRS.DisplayLayout.Override.RowSpacingBefore = 2
        Appearance263.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance263.ForeColor = System.Drawing.Color.White
        Me.grdRS.DisplayLayout.Override.SelectedRowAppearance = Appearance263
        Me.grdRS.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.grdRS.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdRS.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdRS.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdRS.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Appearance264.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        UltraGridBand1_Layout.Appearance = Appearance264
        Me.grdRS.DisplayLayout.ScrollBarLook = UltraGridBand1_Layout
        Me.grdRS.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdRS.Location = New System.Drawing.Point(0, 0)
        Me.grdRS.Name = "grdRS"
        Me.grdRS.Size = New System.Drawing.Size(515, 550)
        Me.grdRS.TabIndex = 4
        Me.grdRS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalendarLook2
        '
        Appearance2100.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance2100.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance2100.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2100.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2100.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.ActiveDayAppearance = Appearance2100
        Appearance2101.BackColor = System.Drawing.Color.LemonChiffon
        Me.UltraCalendarLook2.AppointmentAppearance = Appearance2101
        Appearance2102.BackColor = System.Drawing.Color.Silver
        Appearance2102.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance2102.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.DayHeaderAppearance = Appearance2102
        Appearance2103.BackColor = System.Drawing.Color.DarkGray
        Appearance2103.BackColor2 = System.Drawing.Color.LightGray
        Appearance2103.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2103.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.DayOfWeekHeaderAppearance = Appearance2103
        Appearance2104.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.UltraCalendarLook2.MonthAppearance = Appearance2104
        Appearance2105.BackColor = System.Drawing.Color.Gainsboro
        Appearance2105.BackColor2 = System.Drawing.Color.White
        Appearance2105.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2105.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.MonthDayAppearance = Appearance2105
        Appearance2106.BackColor = System.Drawing.Color.DarkGray
        Appearance2106.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance2106.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2106.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.MonthHeaderAppearance = Appearance2106
        Appearance2107.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance2107.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.SelectedAppointmentAppearance = Appearance2107
        Appearance2108.BackColor = System.Drawing.Color.Gray
        Appearance2108.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance2108.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2108.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.SelectedDayAppearance = Appearance2108
        Appearance2109.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance2109.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance2109.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2109.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.TodayAppearance = Appearance2109
        Appearance2110.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance2110.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook2.TrailingDayAppearance = Appearance2110
        Appearance2111.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Appearance2111.ForeColor = System.Drawing.Color.DarkGray
        Me.UltraCalendarLook2.WeekAppearance = Appearance2111
        Appearance2112.BackColor = System.Drawing.Color.DarkGray
        Appearance2112.BackColor2 = System.Drawing.Color.WhiteSmoke
        Appearance2112.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2112.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarLook2.WeekHeaderAppearance = Appearance2112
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
        Me.lblTitle.Size = New System.Drawing.Size(865, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "Rekapitulacija prijava/odjava grupirana po datumu"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Location = New System.Drawing.Point(5, 614)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(865, 45)
        Me.pan2.TabIndex = 322
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance238.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance238
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(766, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 29
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.cbAktivnost)
        Me.pan1.Controls.Add(Me.cbDjelatnik)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panUser)
        Me.pan1.Controls.Add(Me.cbUser)
        Me.pan1.Controls.Add(Me.panOU)
        Me.pan1.Controls.Add(Me.cbOrganizacija)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(247, 550)
        Me.pan1.TabIndex = 327
        '
        'cbAktivnost
        '
        Me.cbAktivnost.AutoEllipsis = True
        Me.cbAktivnost.Checked = True
        Me.cbAktivnost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAktivnost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbAktivnost.Location = New System.Drawing.Point(4, 181)
        Me.cbAktivnost.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbAktivnost.Name = "cbAktivnost"
        Me.cbAktivnost.Size = New System.Drawing.Size(226, 19)
        Me.cbAktivnost.TabIndex = 375
        Me.cbAktivnost.Text = "Korisnik je aktivan"
        Me.cbAktivnost.UseVisualStyleBackColor = True
        '
        'cbDjelatnik
        '
        Me.cbDjelatnik.AutoEllipsis = True
        Me.cbDjelatnik.Checked = True
        Me.cbDjelatnik.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDjelatnik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDjelatnik.Location = New System.Drawing.Point(4, 159)
        Me.cbDjelatnik.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbDjelatnik.Name = "cbDjelatnik"
        Me.cbDjelatnik.Size = New System.Drawing.Size(226, 19)
        Me.cbDjelatnik.TabIndex = 374
        Me.cbDjelatnik.Text = "Korisnik je djelatnik"
        Me.cbDjelatnik.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance243.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance243.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance243.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance243
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(4, 269)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(238, 271)
        Me.lblResult.TabIndex = 373
        '
        'panUser
        '
        Me.panUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panUser.Controls.Add(Me.lblUserAssign)
        Me.panUser.Controls.Add(Me.btnListUsers)
        Me.panUser.Location = New System.Drawing.Point(107, 65)
        Me.panUser.Name = "panUser"
        Me.panUser.Size = New System.Drawing.Size(137, 32)
        Me.panUser.TabIndex = 371
        Me.panUser.Visible = False
        '
        'lblUserAssign
        '
        Me.lblUserAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance244.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance244.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance244.TextVAlignAsString = "Middle"
        Me.lblUserAssign.Appearance = Appearance244
        Me.lblUserAssign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUserAssign.Location = New System.Drawing.Point(1, 1)
        Me.lblUserAssign.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserAssign.Name = "lblUserAssign"
        Me.lblUserAssign.Size = New System.Drawing.Size(97, 30)
        Me.lblUserAssign.TabIndex = 364
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2113.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2113.Image = My.Resources.Resources.find2
        Appearance2113.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2113.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance2113
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2114.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance2114
        Me.btnListUsers.Location = New System.Drawing.Point(101, 1)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(35, 30)
        Me.btnListUsers.TabIndex = 0
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbUser
        '
        Me.cbUser.AutoEllipsis = True
        Me.cbUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbUser.Location = New System.Drawing.Point(7, 69)
        Me.cbUser.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbUser.Name = "cbUser"
        Me.cbUser.Size = New System.Drawing.Size(99, 28)
        Me.cbUser.TabIndex = 372
        Me.cbUser.Text = "Korisnik"
        Me.cbUser.UseVisualStyleBackColor = True
        '
        'panOU
        '
        Me.panOU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panOU.Controls.Add(Me.lblOrganizationUnit)
        Me.panOU.Controls.Add(Me.btnListOrganizationUnits)
        Me.panOU.Location = New System.Drawing.Point(107, 31)
        Me.panOU.Name = "panOU"
        Me.panOU.Size = New System.Drawing.Size(137, 32)
        Me.panOU.TabIndex = 330
        Me.panOU.Visible = False
        '
        'lblOrganizationUnit
        '
        Me.lblOrganizationUnit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance62.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance62.TextVAlignAsString = "Middle"
        Me.lblOrganizationUnit.Appearance = Appearance62
        Me.lblOrganizationUnit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOrganizationUnit.Location = New System.Drawing.Point(1, 1)
        Me.lblOrganizationUnit.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblOrganizationUnit.Name = "lblOrganizationUnit"
        Me.lblOrganizationUnit.Size = New System.Drawing.Size(97, 30)
        Me.lblOrganizationUnit.TabIndex = 342
        '
        'btnListOrganizationUnits
        '
        Me.btnListOrganizationUnits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance63.Image = My.Resources.Resources.find2
        Appearance63.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance63.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListOrganizationUnits.Appearance = Appearance63
        Me.btnListOrganizationUnits.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListOrganizationUnits.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListOrganizationUnits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListOrganizationUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2115.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListOrganizationUnits.HotTrackAppearance = Appearance2115
        Me.btnListOrganizationUnits.Location = New System.Drawing.Point(101, 1)
        Me.btnListOrganizationUnits.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListOrganizationUnits.Name = "btnListOrganizationUnits"
        Me.btnListOrganizationUnits.ShowOutline = False
        Me.btnListOrganizationUnits.Size = New System.Drawing.Size(35, 30)
        Me.btnListOrganizationUnits.TabIndex = 0
        Me.btnListOrganizationUnits.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListOrganizationUnits.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbOrganizacija
        '
        Me.cbOrganizacija.AutoEllipsis = True
        Me.cbOrganizacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOrganizacija.Location = New System.Drawing.Point(6, 29)
        Me.cbOrganizacija.Name = "cbOrganizacija"
        Me.cbOrganizacija.Size = New System.Drawing.Size(100, 34)
        Me.cbOrganizacija.TabIndex = 329
        Me.cbOrganizacija.Text = "Organizacijska jedinica"
        Me.cbOrganizacija.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 22)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Datum:"
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label8)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.Location = New System.Drawing.Point(65, 102)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(171, 53)
        Me.panDate.TabIndex = 328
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
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEnd.Location = New System.Drawing.Point(35, 26)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(138, 20)
        Me.dtEnd.TabIndex = 11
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
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStart.Location = New System.Drawing.Point(34, 3)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(138, 20)
        Me.dtStart.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Do:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Od:"
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(3, 244)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(237, 20)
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
        Me.lblTitle2.Size = New System.Drawing.Size(236, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFind
        '
        Appearance2116.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2116.BackColor2 = System.Drawing.Color.Silver
        Appearance2116.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2116.Image = My.Resources.Resources.trazi
        Appearance2116.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnFind.Appearance = Appearance2116
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2117.BackColor = System.Drawing.Color.Silver
        Appearance2117.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance2117
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(3, 203)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 322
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
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 58)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(865, 550)
        Me.SplitContainer1.SplitterDistance = 247
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 333
        '
        'UltraCalendarInfo2
        '
        Me.UltraCalendarInfo2.AllowRecurringAppointments = True
        Me.UltraCalendarInfo2.AppointmentActionsEnabled = False
        DayOfWeek1.IsWorkDay = True
        Me.UltraCalendarInfo2.DaysOfWeek.Add(DayOfWeek1)
        Me.UltraCalendarInfo2.FirstDayOfWeek = Infragistics.Win.UltraWinSchedule.FirstDayOfWeek.Sunday
        '
        'frm_SER_IZV_JournalPeriod_GroupByDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(877, 664)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.Name = "frm_SER_IZV_JournalPeriod_GroupByDate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.pan4.ResumeLayout(False)
        CType(Me.grdRS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.panUser.ResumeLayout(False)
        Me.panOU.ResumeLayout(False)
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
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
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents UltraCalendarInfo2 As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLook2 As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents pan4 As System.Windows.Forms.Panel
    Friend WithEvents grdRS As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents panOU As System.Windows.Forms.Panel
    Friend WithEvents lblOrganizationUnit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListOrganizationUnits As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbOrganizacija As System.Windows.Forms.CheckBox
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbUser As System.Windows.Forms.CheckBox
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbAktivnost As System.Windows.Forms.CheckBox
    Friend WithEvents cbDjelatnik As System.Windows.Forms.CheckBox
End Class
