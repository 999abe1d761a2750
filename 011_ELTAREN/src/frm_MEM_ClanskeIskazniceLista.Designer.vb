<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MEM_ClanskeIskazniceLista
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
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MEM_ClanskeIskazniceLista))
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.panCompany = New System.Windows.Forms.Panel()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.cbCompany = New System.Windows.Forms.CheckBox()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.panVrsta = New System.Windows.Forms.Panel()
        Me.btnListaClanarinaTip = New Infragistics.Win.Misc.UltraButton()
        Me.lblClanarinaTip = New Infragistics.Win.Misc.UltraLabel()
        Me.cbVrsta = New System.Windows.Forms.CheckBox()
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
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspis = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnADD = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton()
        Me.cbColumnFitWindow = New System.Windows.Forms.CheckBox()
        Me.bwSinc = New System.ComponentModel.BackgroundWorker()
        Me.pan1.SuspendLayout()
        Me.panCompany.SuspendLayout()
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panVrsta.SuspendLayout()
        Me.panDate.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Size = New System.Drawing.Size(698, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "Članske iskaznice"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.panCompany)
        Me.pan1.Controls.Add(Me.cbCompany)
        Me.pan1.Controls.Add(Me.txtPartner)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panVrsta)
        Me.pan1.Controls.Add(Me.cbVrsta)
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
        Me.pan1.Size = New System.Drawing.Size(251, 372)
        Me.pan1.TabIndex = 0
        '
        'panCompany
        '
        Me.panCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCompany.Controls.Add(Me.btnListComp)
        Me.panCompany.Controls.Add(Me.lblCompany)
        Me.panCompany.Location = New System.Drawing.Point(92, 143)
        Me.panCompany.Name = "panCompany"
        Me.panCompany.Size = New System.Drawing.Size(154, 32)
        Me.panCompany.TabIndex = 5
        Me.panCompany.Visible = False
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance1
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance13
        Me.btnListComp.Location = New System.Drawing.Point(118, 1)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(35, 30)
        Me.btnListComp.TabIndex = 0
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance20.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance20
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(1, 5)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(115, 23)
        Me.lblCompany.TabIndex = 351
        '
        'cbCompany
        '
        Me.cbCompany.AutoEllipsis = True
        Me.cbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbCompany.Location = New System.Drawing.Point(7, 144)
        Me.cbCompany.Name = "cbCompany"
        Me.cbCompany.Size = New System.Drawing.Size(86, 34)
        Me.cbCompany.TabIndex = 4
        Me.cbCompany.Text = "xFirma"
        Me.cbCompany.UseVisualStyleBackColor = False
        '
        'txtPartner
        '
        Me.txtPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartner.Location = New System.Drawing.Point(94, 34)
        Me.txtPartner.MaxLength = 70
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(153, 21)
        Me.txtPartner.TabIndex = 0
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance21.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance21
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(7, 301)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(238, 63)
        Me.lblResult.TabIndex = 358
        '
        'panVrsta
        '
        Me.panVrsta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panVrsta.Controls.Add(Me.btnListaClanarinaTip)
        Me.panVrsta.Controls.Add(Me.lblClanarinaTip)
        Me.panVrsta.Location = New System.Drawing.Point(93, 107)
        Me.panVrsta.Name = "panVrsta"
        Me.panVrsta.Size = New System.Drawing.Size(153, 32)
        Me.panVrsta.TabIndex = 3
        Me.panVrsta.Visible = False
        '
        'btnListaClanarinaTip
        '
        Me.btnListaClanarinaTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance64.Image = Global.ELTAREN.My.Resources.Resources.find2
        Appearance64.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance64.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaClanarinaTip.Appearance = Appearance64
        Me.btnListaClanarinaTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaClanarinaTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnListaClanarinaTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaClanarinaTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance65.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaClanarinaTip.HotTrackAppearance = Appearance65
        Me.btnListaClanarinaTip.Location = New System.Drawing.Point(117, 1)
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
        Appearance67.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance67.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance67.TextVAlignAsString = "Middle"
        Me.lblClanarinaTip.Appearance = Appearance67
        Me.lblClanarinaTip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblClanarinaTip.Location = New System.Drawing.Point(1, 5)
        Me.lblClanarinaTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Size = New System.Drawing.Size(114, 23)
        Me.lblClanarinaTip.TabIndex = 339
        '
        'cbVrsta
        '
        Me.cbVrsta.AutoEllipsis = True
        Me.cbVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbVrsta.Location = New System.Drawing.Point(7, 107)
        Me.cbVrsta.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbVrsta.Name = "cbVrsta"
        Me.cbVrsta.Size = New System.Drawing.Size(85, 33)
        Me.cbVrsta.TabIndex = 2
        Me.cbVrsta.Text = "Vrsta"
        Me.cbVrsta.UseVisualStyleBackColor = True
        '
        'statSearch
        '
        Me.statSearch.AutoEllipsis = True
        Me.statSearch.Location = New System.Drawing.Point(7, 34)
        Me.statSearch.Name = "statSearch"
        Me.statSearch.Size = New System.Drawing.Size(86, 43)
        Me.statSearch.TabIndex = 355
        Me.statSearch.Text = "Član / Broj iskaznice / Mobitel:"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New System.Drawing.Point(7, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Status:"
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label8)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.Location = New System.Drawing.Point(92, 181)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(154, 53)
        Me.panDate.TabIndex = 7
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
        Me.dtEnd.Size = New System.Drawing.Size(120, 20)
        Me.dtEnd.TabIndex = 1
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
        Me.dtStart.Size = New System.Drawing.Size(120, 20)
        Me.dtStart.TabIndex = 0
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
        Me.cbDate.Location = New System.Drawing.Point(7, 186)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.Size = New System.Drawing.Size(85, 48)
        Me.cbDate.TabIndex = 6
        Me.cbDate.Text = "Datum valjanosti iskaznice"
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
        Me.lblTitle1.Location = New System.Drawing.Point(7, 277)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(240, 20)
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
        Me.lblTitle2.Size = New System.Drawing.Size(240, 20)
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
        Me.cmbStatus.Items.AddRange(New Object() {"Sve", "Aktivne", "Aktivne / Nevaljane", "Aktivne / Valjane", "Neaktivne"})
        Me.cmbStatus.Location = New System.Drawing.Point(93, 80)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(154, 21)
        Me.cmbStatus.TabIndex = 1
        '
        'btnFind
        '
        Appearance66.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance66.BackColor2 = System.Drawing.Color.Silver
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance66.Image = CType(resources.GetObject("Appearance66.Image"), Object)
        Appearance66.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnFind.Appearance = Appearance66
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance69.BackColor = System.Drawing.Color.Silver
        Appearance69.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance69
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(7, 240)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 8
        Me.btnFind.Text = "&Traži"
        Me.btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.InterBandSpacing = 18
        Me.grdItems.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdItems.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdItems.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Me.grdItems.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.Location = New System.Drawing.Point(3, 6)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(343, 363)
        Me.grdItems.TabIndex = 0
        Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnAkcije)
        Me.Pan4.Controls.Add(Me.btnDelete)
        Me.Pan4.Controls.Add(Me.btnIspis)
        Me.Pan4.Controls.Add(Me.btnExcel)
        Me.Pan4.Controls.Add(Me.btnDetail)
        Me.Pan4.Controls.Add(Me.btnADD)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(349, 3)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 372)
        Me.Pan4.TabIndex = 1
        '
        'btnAkcije
        '
        Me.btnAkcije.AcceptsFocus = False
        Me.btnAkcije.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance68.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnAkcije.Appearance = Appearance68
        Me.btnAkcije.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAkcije.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnAkcije.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAkcije.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnAkcije.Location = New System.Drawing.Point(4, 181)
        Me.btnAkcije.Name = "btnAkcije"
        Me.btnAkcije.Size = New System.Drawing.Size(86, 33)
        Me.btnAkcije.TabIndex = 32
        Me.btnAkcije.Text = "Sinkronizacija SNACK"
        Me.btnAkcije.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAkcije.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDelete
        '
        Appearance72.BackColor2 = System.Drawing.Color.DarkGray
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance72.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.btnDelete.Appearance = Appearance72
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance75.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance75
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.Location = New System.Drawing.Point(4, 76)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDelete.Name = "btnDelete"
        Appearance76.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance76
        Me.btnDelete.Size = New System.Drawing.Size(86, 33)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Briši "
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspis
        '
        Me.btnIspis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance78.BackColor2 = System.Drawing.Color.DarkGray
        Appearance78.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance78.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance78.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnIspis.Appearance = Appearance78
        Me.btnIspis.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspis.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnIspis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspis.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance81.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnIspis.HotTrackAppearance = Appearance81
        Me.btnIspis.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIspis.Location = New System.Drawing.Point(4, 146)
        Me.btnIspis.Margin = New System.Windows.Forms.Padding(0)
        Me.btnIspis.Name = "btnIspis"
        Appearance83.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnIspis.PressedAppearance = Appearance83
        Me.btnIspis.Size = New System.Drawing.Size(86, 33)
        Me.btnIspis.TabIndex = 4
        Me.btnIspis.Text = "&Ispiši "
        Me.btnIspis.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspis.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Appearance84.BackColor2 = System.Drawing.Color.DarkGray
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance84.Image = Global.ELTAREN.My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = Appearance84
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance85.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance85
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(4, 111)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance88.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance88
        Me.btnExcel.Size = New System.Drawing.Size(86, 33)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Text = "Iskaznice  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Appearance90.BackColor2 = System.Drawing.Color.DarkGray
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance90.Image = Global.ELTAREN.My.Resources.Resources.detalji
        Me.btnDetail.Appearance = Appearance90
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance91.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance91
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.Location = New System.Drawing.Point(4, 41)
        Me.btnDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDetail.Name = "btnDetail"
        Appearance92.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance92
        Me.btnDetail.Size = New System.Drawing.Size(86, 33)
        Me.btnDetail.TabIndex = 1
        Me.btnDetail.Text = "Detalji  "
        Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnADD
        '
        Appearance93.BackColor2 = System.Drawing.Color.DarkGray
        Appearance93.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance93.Image = Global.ELTAREN.My.Resources.Resources.add
        Me.btnADD.Appearance = Appearance93
        Me.btnADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnADD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnADD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnADD.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.HotTrackAppearance = Appearance86
        Me.btnADD.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnADD.Location = New System.Drawing.Point(4, 6)
        Me.btnADD.Margin = New System.Windows.Forms.Padding(0)
        Me.btnADD.Name = "btnADD"
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.PressedAppearance = Appearance87
        Me.btnADD.Size = New System.Drawing.Size(86, 33)
        Me.btnADD.TabIndex = 0
        Me.btnADD.Text = "Nova iskaznica"
        Me.btnADD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnADD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.pan2.Location = New System.Drawing.Point(5, 438)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(698, 45)
        Me.pan2.TabIndex = 333
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.Image = Global.ELTAREN.My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance37
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance38
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(599, 8)
        Me.btnClose.Name = "btnClose"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance39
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pan4)
        Me.SplitContainer1.Panel2MinSize = 200
        Me.SplitContainer1.Size = New System.Drawing.Size(698, 372)
        Me.SplitContainer1.SplitterDistance = 251
        Me.SplitContainer1.TabIndex = 0
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance89.Image = Global.ELTAREN.My.Resources.Resources.BTN_FILTER
        Appearance89.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance89.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFilter.Appearance = Appearance89
        Me.btnFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010ButtonSeamless
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance70.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFilter.HotTrackAppearance = Appearance70
        Me.btnFilter.Location = New System.Drawing.Point(677, 31)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.ShowOutline = False
        Me.btnFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnFilter.TabIndex = 335
        Me.btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbColumnFitWindow
        '
        Me.cbColumnFitWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbColumnFitWindow.AutoSize = True
        Me.cbColumnFitWindow.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbColumnFitWindow.Checked = True
        Me.cbColumnFitWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbColumnFitWindow.Location = New System.Drawing.Point(485, 37)
        Me.cbColumnFitWindow.Name = "cbColumnFitWindow"
        Me.cbColumnFitWindow.Size = New System.Drawing.Size(189, 17)
        Me.cbColumnFitWindow.TabIndex = 344
        Me.cbColumnFitWindow.Text = "Prikaži sve stupce vidljivim u grid-u"
        Me.cbColumnFitWindow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbColumnFitWindow.UseVisualStyleBackColor = True
        '
        'bwSinc
        '
        '
        'frm_MEM_ClanskeIskazniceLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(710, 488)
        Me.Controls.Add(Me.cbColumnFitWindow)
        Me.Controls.Add(Me.btnFilter)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.Name = "frm_MEM_ClanskeIskazniceLista"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.panCompany.ResumeLayout(False)
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panVrsta.ResumeLayout(False)
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan4.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents btnIspis As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnADD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents panVrsta As System.Windows.Forms.Panel
    Friend WithEvents btnListaClanarinaTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblClanarinaTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbVrsta As System.Windows.Forms.CheckBox
    Friend WithEvents statSearch As System.Windows.Forms.Label
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents panCompany As Panel
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbCompany As CheckBox
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbColumnFitWindow As CheckBox
    Friend WithEvents btnAkcije As Infragistics.Win.Misc.UltraButton
    Friend WithEvents bwSinc As System.ComponentModel.BackgroundWorker
End Class
