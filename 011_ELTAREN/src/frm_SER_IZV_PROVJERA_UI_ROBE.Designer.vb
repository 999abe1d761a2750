<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SER_IZV_PROVJERA_UI_ROBE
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SER_IZV_PROVJERA_UI_ROBE))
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
    Me.lblTitle = New System.Windows.Forms.Label()
    Me.pan2 = New System.Windows.Forms.Panel()
    Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton()
    Me.btnClose = New Infragistics.Win.Misc.UltraButton()
    Me.pan1 = New System.Windows.Forms.Panel()
    Me.panVrsta = New System.Windows.Forms.Panel()
    Me.lblVrsta = New Infragistics.Win.Misc.UltraLabel()
    Me.btnListVrste = New Infragistics.Win.Misc.UltraButton()
    Me.cbVrsta = New System.Windows.Forms.CheckBox()
    Me.cmbComplete = New System.Windows.Forms.ComboBox()
    Me.panDate = New System.Windows.Forms.Panel()
    Me.rbZavrsetak = New System.Windows.Forms.RadioButton()
    Me.rbPrijem = New System.Windows.Forms.RadioButton()
    Me.dtEnd = New System.Windows.Forms.DateTimePicker()
    Me.dtStart = New System.Windows.Forms.DateTimePicker()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.cbDate = New System.Windows.Forms.CheckBox()
    Me.panKontakt = New System.Windows.Forms.Panel()
    Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
    Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
    Me.cbKontakt = New System.Windows.Forms.CheckBox()
    Me.panCompany = New System.Windows.Forms.Panel()
    Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
    Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
    Me.cbCompany = New System.Windows.Forms.CheckBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
    Me.lblTitle1 = New System.Windows.Forms.Label()
    Me.lblTitle2 = New System.Windows.Forms.Label()
    Me.btnFind = New Infragistics.Win.Misc.UltraButton()
    Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.panSelect = New System.Windows.Forms.Panel()
    Me.btnOK = New Infragistics.Win.Misc.UltraButton()
    Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
    Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
    Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
    Me.btnFilter = New Infragistics.Win.Misc.UltraButton()
    Me.bwWORK = New System.ComponentModel.BackgroundWorker()
    Me.pan2.SuspendLayout
    Me.pan1.SuspendLayout
    Me.panVrsta.SuspendLayout
    Me.panDate.SuspendLayout
    Me.panKontakt.SuspendLayout
    Me.panCompany.SuspendLayout
    CType(Me.grdItems,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.SplitContainer1,System.ComponentModel.ISupportInitialize).BeginInit
    Me.SplitContainer1.Panel1.SuspendLayout
    Me.SplitContainer1.Panel2.SuspendLayout
    Me.SplitContainer1.SuspendLayout
    Me.panSelect.SuspendLayout
    Me.SuspendLayout
    '
    'lblTitle
    '
    Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblTitle.AutoEllipsis = true
    Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(77,Byte),Integer), CType(CType(113,Byte),Integer))
    Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.lblTitle.ForeColor = System.Drawing.Color.White
    Me.lblTitle.Location = New System.Drawing.Point(5, 5)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(822, 50)
    Me.lblTitle.TabIndex = 320
    Me.lblTitle.Text = "Provjera razduženja materijala sa prolaznog skladišta te nabavne cijene zaprimlje"& _ 
    "nih gotovih proizvoda"
    Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'pan2
    '
    Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(235,Byte),Integer))
    Me.pan2.Controls.Add(Me.btnExportExcel)
    Me.pan2.Controls.Add(Me.btnClose)
    Me.pan2.Location = New System.Drawing.Point(5, 561)
    Me.pan2.Name = "pan2"
    Me.pan2.Size = New System.Drawing.Size(821, 45)
    Me.pan2.TabIndex = 322
    '
    'btnExportExcel
    '
    Me.btnExportExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance1.BackColor = System.Drawing.Color.White
    Appearance1.BackColor2 = System.Drawing.Color.DarkGray
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance1.ForeColor = System.Drawing.Color.Black
    Appearance1.Image = My.Resources.Resources.EXCEL_ICON
    Me.btnExportExcel.Appearance = Appearance1
    Me.btnExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnExportExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnExportExcel.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnExportExcel.HotTrackAppearance = Appearance2
    Me.btnExportExcel.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnExportExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnExportExcel.Location = New System.Drawing.Point(622, 8)
    Me.btnExportExcel.Name = "btnExportExcel"
    Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnExportExcel.PressedAppearance = Appearance3
    Me.btnExportExcel.Size = New System.Drawing.Size(94, 28)
    Me.btnExportExcel.TabIndex = 35
    Me.btnExportExcel.Text = "Ispiši"
    Me.btnExportExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnExportExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance4.BackColor = System.Drawing.Color.White
    Appearance4.BackColor2 = System.Drawing.Color.DarkGray
    Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance4.ForeColor = System.Drawing.Color.Black
    Appearance4.Image = CType(resources.GetObject("Appearance4.Image"),Object)
    Me.btnClose.Appearance = Appearance4
    Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnClose.HotTrackAppearance = Appearance5
    Me.btnClose.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnClose.Location = New System.Drawing.Point(722, 8)
    Me.btnClose.Name = "btnClose"
    Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnClose.PressedAppearance = Appearance6
    Me.btnClose.Size = New System.Drawing.Size(94, 28)
    Me.btnClose.TabIndex = 34
    Me.btnClose.Text = "Zatvori"
    Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'pan1
    '
    Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(235,Byte),Integer))
    Me.pan1.Controls.Add(Me.panVrsta)
    Me.pan1.Controls.Add(Me.cbVrsta)
    Me.pan1.Controls.Add(Me.cmbComplete)
    Me.pan1.Controls.Add(Me.panDate)
    Me.pan1.Controls.Add(Me.cbDate)
    Me.pan1.Controls.Add(Me.panKontakt)
    Me.pan1.Controls.Add(Me.cbKontakt)
    Me.pan1.Controls.Add(Me.panCompany)
    Me.pan1.Controls.Add(Me.cbCompany)
    Me.pan1.Controls.Add(Me.Label1)
    Me.pan1.Controls.Add(Me.lblResult)
    Me.pan1.Controls.Add(Me.lblTitle1)
    Me.pan1.Controls.Add(Me.lblTitle2)
    Me.pan1.Controls.Add(Me.btnFind)
    Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.pan1.Location = New System.Drawing.Point(0, 0)
    Me.pan1.Name = "pan1"
    Me.pan1.Size = New System.Drawing.Size(295, 496)
    Me.pan1.TabIndex = 0
    '
    'panVrsta
    '
    Me.panVrsta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.panVrsta.Controls.Add(Me.lblVrsta)
    Me.panVrsta.Controls.Add(Me.btnListVrste)
    Me.panVrsta.Location = New System.Drawing.Point(127, 143)
    Me.panVrsta.Name = "panVrsta"
    Me.panVrsta.Size = New System.Drawing.Size(159, 32)
    Me.panVrsta.TabIndex = 372
    Me.panVrsta.Visible = false
    '
    'lblVrsta
    '
    Me.lblVrsta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
    Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
    Appearance7.TextVAlignAsString = "Middle"
    Me.lblVrsta.Appearance = Appearance7
    Me.lblVrsta.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.lblVrsta.Location = New System.Drawing.Point(1, 1)
    Me.lblVrsta.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
    Me.lblVrsta.Name = "lblVrsta"
    Me.lblVrsta.Size = New System.Drawing.Size(119, 30)
    Me.lblVrsta.TabIndex = 364
    '
    'btnListVrste
    '
    Me.btnListVrste.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance8.Image = My.Resources.Resources.find2
    Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.btnListVrste.Appearance = Appearance8
    Me.btnListVrste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnListVrste.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnListVrste.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnListVrste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(156,Byte),Integer), CType(CType(206,Byte),Integer))
    Me.btnListVrste.HotTrackAppearance = Appearance9
    Me.btnListVrste.Location = New System.Drawing.Point(123, 1)
    Me.btnListVrste.Margin = New System.Windows.Forms.Padding(0)
    Me.btnListVrste.Name = "btnListVrste"
    Me.btnListVrste.ShowOutline = false
    Me.btnListVrste.Size = New System.Drawing.Size(35, 30)
    Me.btnListVrste.TabIndex = 0
    Me.btnListVrste.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnListVrste.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'cbVrsta
    '
    Me.cbVrsta.AutoEllipsis = true
    Me.cbVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.cbVrsta.Location = New System.Drawing.Point(7, 147)
    Me.cbVrsta.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
    Me.cbVrsta.Name = "cbVrsta"
    Me.cbVrsta.Size = New System.Drawing.Size(100, 28)
    Me.cbVrsta.TabIndex = 373
    Me.cbVrsta.Text = "Vrsta naloga"
    Me.cbVrsta.UseVisualStyleBackColor = true
    '
    'cmbComplete
    '
    Me.cmbComplete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.cmbComplete.BackColor = System.Drawing.Color.LemonChiffon
    Me.cmbComplete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbComplete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.cmbComplete.ForeColor = System.Drawing.Color.Black
    Me.cmbComplete.FormattingEnabled = true
    Me.cmbComplete.Items.AddRange(New Object() {"Otvoreni", "Zatvoreni", "Svi"})
    Me.cmbComplete.Location = New System.Drawing.Point(127, 40)
    Me.cmbComplete.Name = "cmbComplete"
    Me.cmbComplete.Size = New System.Drawing.Size(160, 21)
    Me.cmbComplete.TabIndex = 371
    '
    'panDate
    '
    Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.panDate.Controls.Add(Me.rbZavrsetak)
    Me.panDate.Controls.Add(Me.rbPrijem)
    Me.panDate.Controls.Add(Me.dtEnd)
    Me.panDate.Controls.Add(Me.dtStart)
    Me.panDate.Controls.Add(Me.Label8)
    Me.panDate.Controls.Add(Me.Label6)
    Me.panDate.Location = New System.Drawing.Point(132, 187)
    Me.panDate.Name = "panDate"
    Me.panDate.Size = New System.Drawing.Size(160, 92)
    Me.panDate.TabIndex = 370
    '
    'rbZavrsetak
    '
    Me.rbZavrsetak.AutoSize = true
    Me.rbZavrsetak.Location = New System.Drawing.Point(3, 23)
    Me.rbZavrsetak.Name = "rbZavrsetak"
    Me.rbZavrsetak.Size = New System.Drawing.Size(105, 17)
    Me.rbZavrsetak.TabIndex = 11
    Me.rbZavrsetak.Text = "Datum završetka"
    Me.rbZavrsetak.UseVisualStyleBackColor = true
    '
    'rbPrijem
    '
    Me.rbPrijem.AutoSize = true
    Me.rbPrijem.Checked = true
    Me.rbPrijem.Location = New System.Drawing.Point(3, 3)
    Me.rbPrijem.Name = "rbPrijem"
    Me.rbPrijem.Size = New System.Drawing.Size(92, 17)
    Me.rbPrijem.TabIndex = 10
    Me.rbPrijem.TabStop = true
    Me.rbPrijem.Text = "Datum prijema"
    Me.rbPrijem.UseVisualStyleBackColor = true
    '
    'dtEnd
    '
    Me.dtEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.dtEnd.CalendarForeColor = System.Drawing.Color.Black
    Me.dtEnd.CalendarMonthBackground = System.Drawing.Color.White
    Me.dtEnd.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me.dtEnd.CalendarTitleForeColor = System.Drawing.Color.White
    Me.dtEnd.CalendarTrailingForeColor = System.Drawing.Color.Gray
    Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtEnd.Location = New System.Drawing.Point(35, 67)
    Me.dtEnd.Name = "dtEnd"
    Me.dtEnd.Size = New System.Drawing.Size(120, 20)
    Me.dtEnd.TabIndex = 1
    '
    'dtStart
    '
    Me.dtStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.dtStart.CalendarForeColor = System.Drawing.Color.Black
    Me.dtStart.CalendarMonthBackground = System.Drawing.Color.White
    Me.dtStart.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
    Me.dtStart.CalendarTitleForeColor = System.Drawing.Color.White
    Me.dtStart.CalendarTrailingForeColor = System.Drawing.Color.Gray
    Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtStart.Location = New System.Drawing.Point(34, 44)
    Me.dtStart.Name = "dtStart"
    Me.dtStart.Size = New System.Drawing.Size(121, 20)
    Me.dtStart.TabIndex = 0
    '
    'Label8
    '
    Me.Label8.AutoSize = true
    Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.Label8.Location = New System.Drawing.Point(6, 71)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(24, 13)
    Me.Label8.TabIndex = 9
    Me.Label8.Text = "Do:"
    '
    'Label6
    '
    Me.Label6.AutoSize = true
    Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.Label6.Location = New System.Drawing.Point(5, 50)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(25, 13)
    Me.Label6.TabIndex = 8
    Me.Label6.Text = "Od:"
    '
    'cbDate
    '
    Me.cbDate.AutoEllipsis = true
    Me.cbDate.Checked = true
    Me.cbDate.CheckState = System.Windows.Forms.CheckState.Checked
    Me.cbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.cbDate.Location = New System.Drawing.Point(7, 187)
    Me.cbDate.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
    Me.cbDate.Name = "cbDate"
    Me.cbDate.Size = New System.Drawing.Size(118, 31)
    Me.cbDate.TabIndex = 369
    Me.cbDate.Text = "Razdoblje"
    Me.cbDate.UseVisualStyleBackColor = false
    '
    'panKontakt
    '
    Me.panKontakt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.panKontakt.Controls.Add(Me.lblContact)
    Me.panKontakt.Controls.Add(Me.btnListContacts)
    Me.panKontakt.Location = New System.Drawing.Point(126, 103)
    Me.panKontakt.Name = "panKontakt"
    Me.panKontakt.Size = New System.Drawing.Size(161, 32)
    Me.panKontakt.TabIndex = 366
    Me.panKontakt.Visible = false
    '
    'lblContact
    '
    Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
    Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
    Appearance10.TextVAlignAsString = "Middle"
    Me.lblContact.Appearance = Appearance10
    Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.lblContact.Location = New System.Drawing.Point(1, 1)
    Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
    Me.lblContact.Name = "lblContact"
    Me.lblContact.Size = New System.Drawing.Size(121, 30)
    Me.lblContact.TabIndex = 365
    '
    'btnListContacts
    '
    Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance11.Image = My.Resources.Resources.find2
    Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.btnListContacts.Appearance = Appearance11
    Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(156,Byte),Integer), CType(CType(206,Byte),Integer))
    Me.btnListContacts.HotTrackAppearance = Appearance12
    Me.btnListContacts.Location = New System.Drawing.Point(125, 1)
    Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
    Me.btnListContacts.Name = "btnListContacts"
    Me.btnListContacts.ShowOutline = false
    Me.btnListContacts.Size = New System.Drawing.Size(35, 30)
    Me.btnListContacts.TabIndex = 0
    Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'cbKontakt
    '
    Me.cbKontakt.AutoEllipsis = true
    Me.cbKontakt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.cbKontakt.Location = New System.Drawing.Point(7, 108)
    Me.cbKontakt.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
    Me.cbKontakt.Name = "cbKontakt"
    Me.cbKontakt.Size = New System.Drawing.Size(113, 27)
    Me.cbKontakt.TabIndex = 368
    Me.cbKontakt.Text = "Kontakt"
    Me.cbKontakt.UseVisualStyleBackColor = true
    '
    'panCompany
    '
    Me.panCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.panCompany.Controls.Add(Me.lblCompany)
    Me.panCompany.Controls.Add(Me.btnListComp)
    Me.panCompany.Location = New System.Drawing.Point(126, 67)
    Me.panCompany.Name = "panCompany"
    Me.panCompany.Size = New System.Drawing.Size(161, 32)
    Me.panCompany.TabIndex = 365
    Me.panCompany.Visible = false
    '
    'lblCompany
    '
    Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
    Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
    Appearance13.TextVAlignAsString = "Middle"
    Me.lblCompany.Appearance = Appearance13
    Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.lblCompany.Location = New System.Drawing.Point(1, 1)
    Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
    Me.lblCompany.Name = "lblCompany"
    Me.lblCompany.Size = New System.Drawing.Size(121, 30)
    Me.lblCompany.TabIndex = 364
    '
    'btnListComp
    '
    Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance14.Image = My.Resources.Resources.find2
    Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.btnListComp.Appearance = Appearance14
    Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(156,Byte),Integer), CType(CType(206,Byte),Integer))
    Me.btnListComp.HotTrackAppearance = Appearance15
    Me.btnListComp.Location = New System.Drawing.Point(125, 1)
    Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
    Me.btnListComp.Name = "btnListComp"
    Me.btnListComp.ShowOutline = false
    Me.btnListComp.Size = New System.Drawing.Size(35, 30)
    Me.btnListComp.TabIndex = 0
    Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'cbCompany
    '
    Me.cbCompany.AutoEllipsis = true
    Me.cbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.cbCompany.Location = New System.Drawing.Point(7, 72)
    Me.cbCompany.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
    Me.cbCompany.Name = "cbCompany"
    Me.cbCompany.Size = New System.Drawing.Size(113, 27)
    Me.cbCompany.TabIndex = 367
    Me.cbCompany.Text = "Firma"
    Me.cbCompany.UseVisualStyleBackColor = true
    '
    'Label1
    '
    Me.Label1.AutoEllipsis = true
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(7, 37)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(113, 27)
    Me.Label1.TabIndex = 364
    Me.Label1.Text = "Aktivnost"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblResult
    '
    Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
    Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
    Appearance16.TextVAlignAsString = "Middle"
    Me.lblResult.Appearance = Appearance16
    Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.lblResult.Location = New System.Drawing.Point(7, 349)
    Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
    Me.lblResult.Name = "lblResult"
    Me.lblResult.Size = New System.Drawing.Size(280, 139)
    Me.lblResult.TabIndex = 362
    '
    'lblTitle1
    '
    Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblTitle1.AutoEllipsis = true
    Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(77,Byte),Integer), CType(CType(113,Byte),Integer))
    Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.lblTitle1.ForeColor = System.Drawing.Color.White
    Me.lblTitle1.Location = New System.Drawing.Point(7, 324)
    Me.lblTitle1.Name = "lblTitle1"
    Me.lblTitle1.Size = New System.Drawing.Size(279, 20)
    Me.lblTitle1.TabIndex = 326
    Me.lblTitle1.Text = "REZULTATI"
    Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblTitle2
    '
    Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.lblTitle2.AutoEllipsis = true
    Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(77,Byte),Integer), CType(CType(113,Byte),Integer))
    Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Me.lblTitle2.ForeColor = System.Drawing.Color.White
    Me.lblTitle2.Location = New System.Drawing.Point(7, 6)
    Me.lblTitle2.Name = "lblTitle2"
    Me.lblTitle2.Size = New System.Drawing.Size(280, 20)
    Me.lblTitle2.TabIndex = 312
    Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
    Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'btnFind
    '
    Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
    Appearance17.BackColor2 = System.Drawing.Color.Silver
    Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance17.Image = CType(resources.GetObject("Appearance17.Image"),Object)
    Appearance17.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
    Me.btnFind.Appearance = Appearance17
    Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance18.BackColor = System.Drawing.Color.Silver
    Appearance18.BackColor2 = System.Drawing.Color.WhiteSmoke
    Me.btnFind.HotTrackAppearance = Appearance18
    Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
    Me.btnFind.Location = New System.Drawing.Point(7, 284)
    Me.btnFind.Name = "btnFind"
    Me.btnFind.Size = New System.Drawing.Size(100, 34)
    Me.btnFind.TabIndex = 8
    Me.btnFind.Text = "&Traži"
    Me.btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'grdItems
    '
    Me.grdItems.AccessibleDescription = ""
    Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
    Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
    Me.grdItems.Location = New System.Drawing.Point(2, 0)
    Me.grdItems.Name = "grdItems"
    Me.grdItems.Size = New System.Drawing.Size(520, 493)
    Me.grdItems.TabIndex = 333
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
    Me.SplitContainer1.Location = New System.Drawing.Point(5, 60)
    Me.SplitContainer1.Name = "SplitContainer1"
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
    Me.SplitContainer1.Panel1MinSize = 100
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.grdItems)
    Me.SplitContainer1.Size = New System.Drawing.Size(822, 496)
    Me.SplitContainer1.SplitterDistance = 295
    Me.SplitContainer1.TabIndex = 0
    '
    'panSelect
    '
    Me.panSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.panSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(190,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(235,Byte),Integer))
    Me.panSelect.Controls.Add(Me.btnOK)
    Me.panSelect.Controls.Add(Me.btnCancel)
    Me.panSelect.Location = New System.Drawing.Point(5, 561)
    Me.panSelect.Name = "panSelect"
    Me.panSelect.Size = New System.Drawing.Size(822, 45)
    Me.panSelect.TabIndex = 334
    '
    'btnOK
    '
    Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance19.BackColor = System.Drawing.Color.White
    Appearance19.BackColor2 = System.Drawing.Color.DarkGray
    Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance19.ForeColor = System.Drawing.Color.Black
    Appearance19.Image = My.Resources.Resources.Dodaj
    Me.btnOK.Appearance = Appearance19
    Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnOK.HotTrackAppearance = Appearance20
    Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnOK.Location = New System.Drawing.Point(619, 8)
    Me.btnOK.Name = "btnOK"
    Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnOK.PressedAppearance = Appearance21
    Me.btnOK.Size = New System.Drawing.Size(94, 28)
    Me.btnOK.TabIndex = 1
    Me.btnOK.Text = "Prihvati"
    Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance22.BackColor = System.Drawing.Color.White
    Appearance22.BackColor2 = System.Drawing.Color.DarkGray
    Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
    Appearance22.ForeColor = System.Drawing.Color.Black
    Appearance22.Image = My.Resources.Resources.Cancel
    Me.btnCancel.Appearance = Appearance22
    Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
    Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnCancel.HotTrackAppearance = Appearance23
    Me.btnCancel.ImageSize = New System.Drawing.Size(18, 18)
    Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnCancel.Location = New System.Drawing.Point(719, 8)
    Me.btnCancel.Name = "btnCancel"
    Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
    Me.btnCancel.PressedAppearance = Appearance24
    Me.btnCancel.Size = New System.Drawing.Size(94, 28)
    Me.btnCancel.TabIndex = 0
    Me.btnCancel.Text = "Odustani"
    Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'UltraGridExcelExporter1
    '
    '
    'ttInfo
    '
    '
    'btnFilter
    '
    Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Appearance25.Image = My.Resources.Resources.BTN_FILTER
    Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
    Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
    Me.btnFilter.Appearance = Appearance25
    Me.btnFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
    Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
    Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(156,Byte),Integer), CType(CType(206,Byte),Integer))
    Me.btnFilter.HotTrackAppearance = Appearance26
    Me.btnFilter.Location = New System.Drawing.Point(801, 31)
    Me.btnFilter.Margin = New System.Windows.Forms.Padding(0)
    Me.btnFilter.Name = "btnFilter"
    Me.btnFilter.ShowOutline = false
    Me.btnFilter.Size = New System.Drawing.Size(26, 24)
    Me.btnFilter.TabIndex = 685
    Me.btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    '
    'bwWORK
    '
    '
    'frm_SER_IZV_PROVJERA_UI_ROBE
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101,Byte),Integer), CType(CType(157,Byte),Integer), CType(CType(207,Byte),Integer))
    Me.ClientSize = New System.Drawing.Size(834, 611)
    Me.Controls.Add(Me.btnFilter)
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.lblTitle)
    Me.Controls.Add(Me.pan2)
    Me.Controls.Add(Me.panSelect)
    Me.KeyPreview = true
    Me.Name = "frm_SER_IZV_PROVJERA_UI_ROBE"
    Me.ShowIcon = false
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.pan2.ResumeLayout(false)
    Me.pan1.ResumeLayout(false)
    Me.panVrsta.ResumeLayout(false)
    Me.panDate.ResumeLayout(false)
    Me.panDate.PerformLayout
    Me.panKontakt.ResumeLayout(false)
    Me.panCompany.ResumeLayout(false)
    CType(Me.grdItems,System.ComponentModel.ISupportInitialize).EndInit
    Me.SplitContainer1.Panel1.ResumeLayout(false)
    Me.SplitContainer1.Panel2.ResumeLayout(false)
    CType(Me.SplitContainer1,System.ComponentModel.ISupportInitialize).EndInit
    Me.SplitContainer1.ResumeLayout(false)
    Me.panSelect.ResumeLayout(false)
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnExportExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panSelect As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panKontakt As System.Windows.Forms.Panel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbKontakt As System.Windows.Forms.CheckBox
    Friend WithEvents panCompany As System.Windows.Forms.Panel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbCompany As System.Windows.Forms.CheckBox
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents rbZavrsetak As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrijem As System.Windows.Forms.RadioButton
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents bwWORK As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmbComplete As System.Windows.Forms.ComboBox
    Friend WithEvents panVrsta As System.Windows.Forms.Panel
    Friend WithEvents lblVrsta As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListVrste As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbVrsta As System.Windows.Forms.CheckBox
End Class
