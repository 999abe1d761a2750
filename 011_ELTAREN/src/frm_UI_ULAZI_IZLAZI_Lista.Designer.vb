<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_UI_ULAZI_IZLAZI_Lista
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
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_UI_ULAZI_IZLAZI_Lista))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.panVrsta = New System.Windows.Forms.Panel()
        Me.btnListaClanarinaTip = New Infragistics.Win.Misc.UltraButton()
        Me.lblClanarinaTip = New Infragistics.Win.Misc.UltraLabel()
        Me.cbVrsta = New System.Windows.Forms.CheckBox()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.panCLANSKA_ISKAZNICA = New System.Windows.Forms.Panel()
        Me.lblCLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraLabel()
        Me.btnList_CLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraButton()
        Me.cbClanskaIskaznica = New System.Windows.Forms.CheckBox()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.statSearch = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panDate = New System.Windows.Forms.Panel()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbDate = New System.Windows.Forms.CheckBox()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.grdImputs = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnADD = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton()
        Me.bwSinc = New System.ComponentModel.BackgroundWorker()
        Me.pan1.SuspendLayout()
        Me.panVrsta.SuspendLayout()
        Me.panCLANSKA_ISKAZNICA.SuspendLayout()
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDate.SuspendLayout()
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan4.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.lblTitle.Size = New System.Drawing.Size(972, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "Lista ulaza / izlaza"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.panVrsta)
        Me.pan1.Controls.Add(Me.cbVrsta)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panCLANSKA_ISKAZNICA)
        Me.pan1.Controls.Add(Me.cbClanskaIskaznica)
        Me.pan1.Controls.Add(Me.txtPartner)
        Me.pan1.Controls.Add(Me.statSearch)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.cbDate)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.cmbStatus)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(275, 392)
        Me.pan1.TabIndex = 0
        '
        'panVrsta
        '
        Me.panVrsta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panVrsta.Controls.Add(Me.btnListaClanarinaTip)
        Me.panVrsta.Controls.Add(Me.lblClanarinaTip)
        Me.panVrsta.Location = New System.Drawing.Point(103, 93)
        Me.panVrsta.Name = "panVrsta"
        Me.panVrsta.Size = New System.Drawing.Size(167, 32)
        Me.panVrsta.TabIndex = 5
        Me.panVrsta.Visible = False
        '
        'btnListaClanarinaTip
        '
        Me.btnListaClanarinaTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.find2
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaClanarinaTip.Appearance = Appearance1
        Me.btnListaClanarinaTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaClanarinaTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnListaClanarinaTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaClanarinaTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaClanarinaTip.HotTrackAppearance = Appearance2
        Me.btnListaClanarinaTip.Location = New System.Drawing.Point(131, 1)
        Me.btnListaClanarinaTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaClanarinaTip.Name = "btnListaClanarinaTip"
        Me.btnListaClanarinaTip.ShowOutline = False
        Me.btnListaClanarinaTip.Size = New System.Drawing.Size(35, 30)
        Me.btnListaClanarinaTip.TabIndex = 0
        Me.btnListaClanarinaTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaClanarinaTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblClanarinaTip
        '
        Me.lblClanarinaTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblClanarinaTip.Appearance = Appearance3
        Me.lblClanarinaTip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblClanarinaTip.Location = New System.Drawing.Point(1, 5)
        Me.lblClanarinaTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Size = New System.Drawing.Size(128, 23)
        Me.lblClanarinaTip.TabIndex = 339
        '
        'cbVrsta
        '
        Me.cbVrsta.AutoEllipsis = True
        Me.cbVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbVrsta.Location = New System.Drawing.Point(7, 93)
        Me.cbVrsta.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbVrsta.Name = "cbVrsta"
        Me.cbVrsta.Size = New System.Drawing.Size(85, 33)
        Me.cbVrsta.TabIndex = 4
        Me.cbVrsta.Text = "Vrsta"
        Me.cbVrsta.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance23.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance23
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(7, 306)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(262, 78)
        Me.lblResult.TabIndex = 363
        '
        'panCLANSKA_ISKAZNICA
        '
        Me.panCLANSKA_ISKAZNICA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCLANSKA_ISKAZNICA.Controls.Add(Me.lblCLANSKA_ISKAZNICA)
        Me.panCLANSKA_ISKAZNICA.Controls.Add(Me.btnList_CLANSKA_ISKAZNICA)
        Me.panCLANSKA_ISKAZNICA.Location = New System.Drawing.Point(102, 131)
        Me.panCLANSKA_ISKAZNICA.Name = "panCLANSKA_ISKAZNICA"
        Me.panCLANSKA_ISKAZNICA.Size = New System.Drawing.Size(167, 32)
        Me.panCLANSKA_ISKAZNICA.TabIndex = 7
        Me.panCLANSKA_ISKAZNICA.Visible = False
        '
        'lblCLANSKA_ISKAZNICA
        '
        Me.lblCLANSKA_ISKAZNICA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance5.ForeColor = System.Drawing.Color.Navy
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCLANSKA_ISKAZNICA.Appearance = Appearance5
        Me.lblCLANSKA_ISKAZNICA.Location = New System.Drawing.Point(1, 5)
        Me.lblCLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCLANSKA_ISKAZNICA.Name = "lblCLANSKA_ISKAZNICA"
        Me.lblCLANSKA_ISKAZNICA.Size = New System.Drawing.Size(128, 23)
        Me.lblCLANSKA_ISKAZNICA.TabIndex = 369
        '
        'btnList_CLANSKA_ISKAZNICA
        '
        Me.btnList_CLANSKA_ISKAZNICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = My.Resources.Resources.find2
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnList_CLANSKA_ISKAZNICA.Appearance = Appearance6
        Me.btnList_CLANSKA_ISKAZNICA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList_CLANSKA_ISKAZNICA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnList_CLANSKA_ISKAZNICA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList_CLANSKA_ISKAZNICA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnList_CLANSKA_ISKAZNICA.HotTrackAppearance = Appearance7
        Me.btnList_CLANSKA_ISKAZNICA.Location = New System.Drawing.Point(131, 1)
        Me.btnList_CLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(0)
        Me.btnList_CLANSKA_ISKAZNICA.Name = "btnList_CLANSKA_ISKAZNICA"
        Me.btnList_CLANSKA_ISKAZNICA.ShowOutline = False
        Me.btnList_CLANSKA_ISKAZNICA.Size = New System.Drawing.Size(35, 30)
        Me.btnList_CLANSKA_ISKAZNICA.TabIndex = 0
        Me.btnList_CLANSKA_ISKAZNICA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnList_CLANSKA_ISKAZNICA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbClanskaIskaznica
        '
        Me.cbClanskaIskaznica.AutoEllipsis = True
        Me.cbClanskaIskaznica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbClanskaIskaznica.Location = New System.Drawing.Point(7, 129)
        Me.cbClanskaIskaznica.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbClanskaIskaznica.Name = "cbClanskaIskaznica"
        Me.cbClanskaIskaznica.Size = New System.Drawing.Size(94, 39)
        Me.cbClanskaIskaznica.TabIndex = 6
        Me.cbClanskaIskaznica.Text = "Članska iskaznica"
        Me.cbClanskaIskaznica.UseVisualStyleBackColor = True
        '
        'txtPartner
        '
        Me.txtPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartner.Location = New System.Drawing.Point(104, 37)
        Me.txtPartner.MaxLength = 70
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(167, 21)
        Me.txtPartner.TabIndex = 1
        '
        'statSearch
        '
        Me.statSearch.AutoEllipsis = True
        Me.statSearch.Location = New System.Drawing.Point(7, 34)
        Me.statSearch.Name = "statSearch"
        Me.statSearch.Size = New System.Drawing.Size(91, 27)
        Me.statSearch.TabIndex = 0
        Me.statSearch.Text = "Član / Broj iskaznice:"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New System.Drawing.Point(7, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 27)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Status"
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label8)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.Location = New System.Drawing.Point(102, 172)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(168, 50)
        Me.panDate.TabIndex = 9
        Me.panDate.Visible = False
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
        Me.dtEnd.Size = New System.Drawing.Size(130, 20)
        Me.dtEnd.TabIndex = 3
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
        Me.dtStart.Size = New System.Drawing.Size(130, 20)
        Me.dtStart.TabIndex = 2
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
        'cbDate
        '
        Me.cbDate.AutoEllipsis = True
        Me.cbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDate.Location = New System.Drawing.Point(7, 173)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.Size = New System.Drawing.Size(94, 33)
        Me.cbDate.TabIndex = 8
        Me.cbDate.Text = "Razdoblje"
        Me.cbDate.UseVisualStyleBackColor = True
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(7, 279)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(262, 20)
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
        Me.lblTitle2.Location = New System.Drawing.Point(7, 6)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(264, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStatus
        '
        Me.cmbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatus.BackColor = System.Drawing.Color.White
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.ForeColor = System.Drawing.Color.Black
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Items.AddRange(New Object() {"Svi ulazi / izlazi", "Trenutno prisutni / neodjavljeni", "Odjavljeni"})
        Me.cmbStatus.Location = New System.Drawing.Point(103, 65)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(168, 21)
        Me.cmbStatus.TabIndex = 3
        '
        'btnFind
        '
        Appearance8.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance8.BackColor2 = System.Drawing.Color.Silver
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance8
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance4.BackColor = System.Drawing.Color.Silver
        Appearance4.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance4
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(7, 239)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 10
        Me.btnFind.Text = "&Traži"
        Me.btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdImputs
        '
        Me.grdImputs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdImputs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdImputs.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdImputs.DisplayLayout.InterBandSpacing = 18
        Me.grdImputs.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.grdImputs.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdImputs.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdImputs.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdImputs.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdImputs.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdImputs.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Me.grdImputs.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdImputs.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdImputs.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdImputs.Location = New System.Drawing.Point(2, 6)
        Me.grdImputs.Name = "grdImputs"
        Me.grdImputs.Size = New System.Drawing.Size(594, 383)
        Me.grdImputs.TabIndex = 0
        Me.grdImputs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnAkcije)
        Me.Pan4.Controls.Add(Me.btnPrint)
        Me.Pan4.Controls.Add(Me.btnDelete)
        Me.Pan4.Controls.Add(Me.btnDetail)
        Me.Pan4.Controls.Add(Me.btnADD)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(599, 3)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 392)
        Me.Pan4.TabIndex = 1
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor2 = System.Drawing.Color.DarkGray
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint.Appearance = Appearance11
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance12
        Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrint.Location = New System.Drawing.Point(4, 108)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.PressedAppearance = Appearance9
        Me.btnPrint.Size = New System.Drawing.Size(86, 33)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "&Ispiši "
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDelete
        '
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.Image = My.Resources.Resources.Cancel
        Me.btnDelete.Appearance = Appearance10
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance21
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.Location = New System.Drawing.Point(4, 74)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDelete.Name = "btnDelete"
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance22
        Me.btnDelete.Size = New System.Drawing.Size(86, 33)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Briši "
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.Image = My.Resources.Resources.detalji
        Me.btnDetail.Appearance = Appearance13
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance14
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.Location = New System.Drawing.Point(4, 40)
        Me.btnDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDetail.Name = "btnDetail"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance15
        Me.btnDetail.Size = New System.Drawing.Size(86, 33)
        Me.btnDetail.TabIndex = 1
        Me.btnDetail.Text = "Detalji  "
        Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnADD
        '
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.Image = My.Resources.Resources.add
        Me.btnADD.Appearance = Appearance16
        Me.btnADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnADD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnADD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnADD.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.HotTrackAppearance = Appearance17
        Me.btnADD.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnADD.Location = New System.Drawing.Point(4, 6)
        Me.btnADD.Margin = New System.Windows.Forms.Padding(0)
        Me.btnADD.Name = "btnADD"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.PressedAppearance = Appearance18
        Me.btnADD.Size = New System.Drawing.Size(86, 33)
        Me.btnADD.TabIndex = 0
        Me.btnADD.Text = "Nova posjeta"
        Me.btnADD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnADD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.Image = My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = Appearance19
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance20
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(745, 8)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance24
        Me.btnExcel.Size = New System.Drawing.Size(125, 30)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Text = "Izvoz  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGridExcelExporter1
        '
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnExcel)
        Me.pan2.Location = New System.Drawing.Point(5, 458)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(972, 45)
        Me.pan2.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance25
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance26
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(873, 8)
        Me.btnClose.Name = "btnClose"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance27
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 323
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 60)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        Me.SplitContainer1.Panel1MinSize = 200
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdImputs)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pan4)
        Me.SplitContainer1.Panel2MinSize = 200
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 392)
        Me.SplitContainer1.SplitterDistance = 275
        Me.SplitContainer1.TabIndex = 0
        '
        'btnAkcije
        '
        Me.btnAkcije.AcceptsFocus = False
        Me.btnAkcije.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnAkcije.Appearance = Appearance28
        Me.btnAkcije.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAkcije.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnAkcije.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAkcije.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnAkcije.Location = New System.Drawing.Point(4, 143)
        Me.btnAkcije.Name = "btnAkcije"
        Me.btnAkcije.Size = New System.Drawing.Size(86, 33)
        Me.btnAkcije.TabIndex = 33
        Me.btnAkcije.Text = "Sinkronizacija SNACK"
        Me.btnAkcije.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAkcije.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_UI_ULAZI_IZLAZI_Lista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 508)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.Name = "frm_UI_ULAZI_IZLAZI_Lista"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.panVrsta.ResumeLayout(False)
        Me.panCLANSKA_ISKAZNICA.ResumeLayout(False)
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
        CType(Me.grdImputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan4.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents grdImputs As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnADD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents statSearch As System.Windows.Forms.Label
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents panCLANSKA_ISKAZNICA As System.Windows.Forms.Panel
    Friend WithEvents btnList_CLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbClanskaIskaznica As System.Windows.Forms.CheckBox
    Friend WithEvents lblCLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panVrsta As System.Windows.Forms.Panel
    Friend WithEvents btnListaClanarinaTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblClanarinaTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbVrsta As System.Windows.Forms.CheckBox
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwSinc As System.ComponentModel.BackgroundWorker
End Class
