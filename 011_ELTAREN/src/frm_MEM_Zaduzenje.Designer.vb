<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MEM_Zaduzenje
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MEM_Zaduzenje))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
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
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton
        Me.statClan = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.statDateValue = New System.Windows.Forms.Label
        Me.statNapomena = New System.Windows.Forms.Label
        Me.statVrsta = New System.Windows.Forms.Label
        Me.datDatumValjanosti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.panMain = New System.Windows.Forms.Panel
        Me.Pan4 = New System.Windows.Forms.Panel
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton
        Me.pan3 = New System.Windows.Forms.Panel
        Me.lblType = New Infragistics.Win.Misc.UltraLabel
        Me.statType = New System.Windows.Forms.Label
        Me.statDO = New System.Windows.Forms.Label
        Me.statOD = New System.Windows.Forms.Label
        Me.statPeriodZaduzenja = New System.Windows.Forms.Label
        Me.datDatumStart = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.datDatumStop = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.statDatumZaduzenja = New System.Windows.Forms.Label
        Me.datDatumZaduzenja = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.txtPOZIV_NA_BROJ = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.statPOZIV_NA_BROJ = New System.Windows.Forms.Label
        Me.btnList_CLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraButton
        Me.lblCLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraLabel
        Me.statCardNumber = New System.Windows.Forms.Label
        Me.statIznos = New System.Windows.Forms.Label
        Me.neIznos = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel
        Me.lblClanarinaTip = New Infragistics.Win.Misc.UltraLabel
        Me.btnListClanarinaTip = New Infragistics.Win.Misc.UltraButton
        Me.pan2 = New System.Windows.Forms.Panel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.btnSave = New Infragistics.Win.Misc.UltraButton
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        Me.Pan4.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.datDatumStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datDatumStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datDatumZaduzenja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPOZIV_NA_BROJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neIznos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance1
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance2
        Me.btnListContacts.Location = New System.Drawing.Point(321, 68)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 1
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statClan
        '
        Me.statClan.AutoEllipsis = True
        Me.statClan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statClan.Location = New System.Drawing.Point(7, 70)
        Me.statClan.Name = "statClan"
        Me.statClan.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statClan.Size = New System.Drawing.Size(120, 20)
        Me.statClan.TabIndex = 218
        Me.statClan.Text = "xČlan"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(112, 26)
        Me.ContextMenuStrip1.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.PonistiToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(112, 48)
        Me.ContextMenuStrip2.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'PonistiToolStripMenuItem
        '
        Me.PonistiToolStripMenuItem.AutoToolTip = True
        Me.PonistiToolStripMenuItem.Image = CType(resources.GetObject("PonistiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PonistiToolStripMenuItem.Name = "PonistiToolStripMenuItem"
        Me.PonistiToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.PonistiToolStripMenuItem.Text = "Poništi"
        '
        'statDateValue
        '
        Me.statDateValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateValue.Location = New System.Drawing.Point(7, 153)
        Me.statDateValue.Name = "statDateValue"
        Me.statDateValue.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDateValue.Size = New System.Drawing.Size(120, 20)
        Me.statDateValue.TabIndex = 37
        Me.statDateValue.Text = "xDatum valjanosti"
        '
        'statNapomena
        '
        Me.statNapomena.AutoEllipsis = True
        Me.statNapomena.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statNapomena.Location = New System.Drawing.Point(7, 279)
        Me.statNapomena.Name = "statNapomena"
        Me.statNapomena.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statNapomena.Size = New System.Drawing.Size(120, 20)
        Me.statNapomena.TabIndex = 18
        Me.statNapomena.Text = "xNapomena"
        '
        'statVrsta
        '
        Me.statVrsta.AutoEllipsis = True
        Me.statVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statVrsta.Location = New System.Drawing.Point(7, 97)
        Me.statVrsta.Name = "statVrsta"
        Me.statVrsta.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statVrsta.Size = New System.Drawing.Size(120, 20)
        Me.statVrsta.TabIndex = 13
        Me.statVrsta.Text = "xVrsta"
        '
        'datDatumValjanosti
        '
        Me.datDatumValjanosti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.LemonChiffon
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.datDatumValjanosti.Appearance = Appearance3
        Me.datDatumValjanosti.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.datDatumValjanosti.DateButtons.Add(DateButton1)
        Me.datDatumValjanosti.Location = New System.Drawing.Point(129, 150)
        Me.datDatumValjanosti.Name = "datDatumValjanosti"
        Me.datDatumValjanosti.NonAutoSizeHeight = 21
        Me.datDatumValjanosti.Size = New System.Drawing.Size(218, 21)
        Me.datDatumValjanosti.TabIndex = 4
        Me.datDatumValjanosti.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumValjanosti.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.Controls.Add(Me.Pan4)
        Me.panMain.Controls.Add(Me.pan3)
        Me.panMain.Location = New System.Drawing.Point(5, 5)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(461, 343)
        Me.panMain.TabIndex = 0
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnSendMail)
        Me.Pan4.Controls.Add(Me.btnPlacanja)
        Me.Pan4.Controls.Add(Me.btnPrint)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(366, 0)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 343)
        Me.Pan4.TabIndex = 1
        '
        'btnSendMail
        '
        Me.btnSendMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        Appearance4.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSendMail.Appearance = Appearance4
        Me.btnSendMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnSendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendMail.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendMail.Location = New System.Drawing.Point(3, 89)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(86, 34)
        Me.btnSendMail.TabIndex = 10
        Me.btnSendMail.Text = "&eMail"
        Me.btnSendMail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSendMail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPlacanja
        '
        Me.btnPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPlacanja.Appearance = Appearance5
        Me.btnPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPlacanja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnPlacanja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlacanja.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPlacanja.Location = New System.Drawing.Point(3, 3)
        Me.btnPlacanja.Name = "btnPlacanja"
        Me.btnPlacanja.Size = New System.Drawing.Size(86, 34)
        Me.btnPlacanja.TabIndex = 8
        Me.btnPlacanja.Text = "Plaćanja"
        Me.btnPlacanja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPlacanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor2 = System.Drawing.Color.DarkGray
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPrint.Appearance = Appearance6
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance7
        Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrint.Location = New System.Drawing.Point(3, 39)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.PressedAppearance = Appearance8
        Me.btnPrint.Size = New System.Drawing.Size(86, 48)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "&Uplatnica HUB 3A"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan3
        '
        Me.pan3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.lblType)
        Me.pan3.Controls.Add(Me.statType)
        Me.pan3.Controls.Add(Me.statDO)
        Me.pan3.Controls.Add(Me.statOD)
        Me.pan3.Controls.Add(Me.statPeriodZaduzenja)
        Me.pan3.Controls.Add(Me.datDatumStart)
        Me.pan3.Controls.Add(Me.datDatumStop)
        Me.pan3.Controls.Add(Me.statDatumZaduzenja)
        Me.pan3.Controls.Add(Me.datDatumZaduzenja)
        Me.pan3.Controls.Add(Me.txtPOZIV_NA_BROJ)
        Me.pan3.Controls.Add(Me.statPOZIV_NA_BROJ)
        Me.pan3.Controls.Add(Me.btnList_CLANSKA_ISKAZNICA)
        Me.pan3.Controls.Add(Me.lblCLANSKA_ISKAZNICA)
        Me.pan3.Controls.Add(Me.statCardNumber)
        Me.pan3.Controls.Add(Me.statIznos)
        Me.pan3.Controls.Add(Me.neIznos)
        Me.pan3.Controls.Add(Me.txtDescription)
        Me.pan3.Controls.Add(Me.lblContact)
        Me.pan3.Controls.Add(Me.lblClanarinaTip)
        Me.pan3.Controls.Add(Me.btnListClanarinaTip)
        Me.pan3.Controls.Add(Me.btnListContacts)
        Me.pan3.Controls.Add(Me.statClan)
        Me.pan3.Controls.Add(Me.statDateValue)
        Me.pan3.Controls.Add(Me.statNapomena)
        Me.pan3.Controls.Add(Me.statVrsta)
        Me.pan3.Controls.Add(Me.datDatumValjanosti)
        Me.pan3.Location = New System.Drawing.Point(0, -2)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(363, 345)
        Me.pan3.TabIndex = 0
        '
        'lblType
        '
        Me.lblType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblType.Appearance = Appearance9
        Me.lblType.Location = New System.Drawing.Point(129, 11)
        Me.lblType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(217, 23)
        Me.lblType.TabIndex = 410
        '
        'statType
        '
        Me.statType.AutoEllipsis = True
        Me.statType.ForeColor = System.Drawing.Color.Black
        Me.statType.Location = New System.Drawing.Point(7, 12)
        Me.statType.Name = "statType"
        Me.statType.Size = New System.Drawing.Size(115, 22)
        Me.statType.TabIndex = 409
        Me.statType.Text = "xTip:"
        Me.statType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statDO
        '
        Me.statDO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDO.Location = New System.Drawing.Point(127, 200)
        Me.statDO.Name = "statDO"
        Me.statDO.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDO.Size = New System.Drawing.Size(49, 20)
        Me.statDO.TabIndex = 408
        Me.statDO.Text = "xDo"
        '
        'statOD
        '
        Me.statOD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statOD.Location = New System.Drawing.Point(126, 179)
        Me.statOD.Name = "statOD"
        Me.statOD.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statOD.Size = New System.Drawing.Size(49, 20)
        Me.statOD.TabIndex = 407
        Me.statOD.Text = "xOd"
        '
        'statPeriodZaduzenja
        '
        Me.statPeriodZaduzenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statPeriodZaduzenja.Location = New System.Drawing.Point(7, 179)
        Me.statPeriodZaduzenja.Name = "statPeriodZaduzenja"
        Me.statPeriodZaduzenja.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statPeriodZaduzenja.Size = New System.Drawing.Size(120, 20)
        Me.statPeriodZaduzenja.TabIndex = 406
        Me.statPeriodZaduzenja.Text = "xPeriod zaduženja"
        '
        'datDatumStart
        '
        Me.datDatumStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.LemonChiffon
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.datDatumStart.Appearance = Appearance10
        Me.datDatumStart.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.datDatumStart.DateButtons.Add(DateButton2)
        Me.datDatumStart.Location = New System.Drawing.Point(181, 176)
        Me.datDatumStart.Name = "datDatumStart"
        Me.datDatumStart.NonAutoSizeHeight = 21
        Me.datDatumStart.Size = New System.Drawing.Size(166, 21)
        Me.datDatumStart.TabIndex = 5
        Me.datDatumStart.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumStart.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'datDatumStop
        '
        Me.datDatumStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.LemonChiffon
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.datDatumStop.Appearance = Appearance11
        Me.datDatumStop.BackColor = System.Drawing.Color.LemonChiffon
        DateButton3.Caption = "Danas"
        Me.datDatumStop.DateButtons.Add(DateButton3)
        Me.datDatumStop.Location = New System.Drawing.Point(181, 200)
        Me.datDatumStop.Name = "datDatumStop"
        Me.datDatumStop.NonAutoSizeHeight = 21
        Me.datDatumStop.Size = New System.Drawing.Size(165, 21)
        Me.datDatumStop.TabIndex = 6
        Me.datDatumStop.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumStop.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'statDatumZaduzenja
        '
        Me.statDatumZaduzenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDatumZaduzenja.Location = New System.Drawing.Point(7, 125)
        Me.statDatumZaduzenja.Name = "statDatumZaduzenja"
        Me.statDatumZaduzenja.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDatumZaduzenja.Size = New System.Drawing.Size(120, 20)
        Me.statDatumZaduzenja.TabIndex = 402
        Me.statDatumZaduzenja.Text = "xDatum zaduzenja"
        '
        'datDatumZaduzenja
        '
        Me.datDatumZaduzenja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.LemonChiffon
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.datDatumZaduzenja.Appearance = Appearance12
        Me.datDatumZaduzenja.BackColor = System.Drawing.Color.LemonChiffon
        DateButton4.Caption = "Danas"
        Me.datDatumZaduzenja.DateButtons.Add(DateButton4)
        Me.datDatumZaduzenja.Location = New System.Drawing.Point(130, 125)
        Me.datDatumZaduzenja.Name = "datDatumZaduzenja"
        Me.datDatumZaduzenja.NonAutoSizeHeight = 21
        Me.datDatumZaduzenja.Size = New System.Drawing.Size(218, 21)
        Me.datDatumZaduzenja.TabIndex = 3
        Me.datDatumZaduzenja.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumZaduzenja.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtPOZIV_NA_BROJ
        '
        Me.txtPOZIV_NA_BROJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPOZIV_NA_BROJ.Location = New System.Drawing.Point(129, 254)
        Me.txtPOZIV_NA_BROJ.MaxLength = 50
        Me.txtPOZIV_NA_BROJ.Name = "txtPOZIV_NA_BROJ"
        Me.txtPOZIV_NA_BROJ.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPOZIV_NA_BROJ.Size = New System.Drawing.Size(214, 21)
        Me.txtPOZIV_NA_BROJ.TabIndex = 8
        '
        'statPOZIV_NA_BROJ
        '
        Me.statPOZIV_NA_BROJ.AutoEllipsis = True
        Me.statPOZIV_NA_BROJ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statPOZIV_NA_BROJ.Location = New System.Drawing.Point(7, 254)
        Me.statPOZIV_NA_BROJ.Name = "statPOZIV_NA_BROJ"
        Me.statPOZIV_NA_BROJ.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statPOZIV_NA_BROJ.Size = New System.Drawing.Size(120, 20)
        Me.statPOZIV_NA_BROJ.TabIndex = 400
        Me.statPOZIV_NA_BROJ.Text = "xPozivNaBroj"
        '
        'btnList_CLANSKA_ISKAZNICA
        '
        Me.btnList_CLANSKA_ISKAZNICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = resources.GetObject("Appearance12.Image")
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnList_CLANSKA_ISKAZNICA.Appearance = Appearance13
        Me.btnList_CLANSKA_ISKAZNICA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList_CLANSKA_ISKAZNICA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnList_CLANSKA_ISKAZNICA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList_CLANSKA_ISKAZNICA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnList_CLANSKA_ISKAZNICA.HotTrackAppearance = Appearance14
        Me.btnList_CLANSKA_ISKAZNICA.Location = New System.Drawing.Point(321, 40)
        Me.btnList_CLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(0)
        Me.btnList_CLANSKA_ISKAZNICA.Name = "btnList_CLANSKA_ISKAZNICA"
        Me.btnList_CLANSKA_ISKAZNICA.ShowOutline = False
        Me.btnList_CLANSKA_ISKAZNICA.Size = New System.Drawing.Size(26, 24)
        Me.btnList_CLANSKA_ISKAZNICA.TabIndex = 0
        Me.btnList_CLANSKA_ISKAZNICA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnList_CLANSKA_ISKAZNICA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblCLANSKA_ISKAZNICA
        '
        Me.lblCLANSKA_ISKAZNICA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCLANSKA_ISKAZNICA.Appearance = Appearance15
        Me.lblCLANSKA_ISKAZNICA.Location = New System.Drawing.Point(129, 40)
        Me.lblCLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCLANSKA_ISKAZNICA.Name = "lblCLANSKA_ISKAZNICA"
        Me.lblCLANSKA_ISKAZNICA.Size = New System.Drawing.Size(189, 23)
        Me.lblCLANSKA_ISKAZNICA.TabIndex = 398
        '
        'statCardNumber
        '
        Me.statCardNumber.AutoEllipsis = True
        Me.statCardNumber.ForeColor = System.Drawing.Color.Black
        Me.statCardNumber.Location = New System.Drawing.Point(7, 41)
        Me.statCardNumber.Name = "statCardNumber"
        Me.statCardNumber.Size = New System.Drawing.Size(115, 22)
        Me.statCardNumber.TabIndex = 397
        Me.statCardNumber.Text = "xČlanska iskaznica:"
        Me.statCardNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statIznos
        '
        Me.statIznos.AutoEllipsis = True
        Me.statIznos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statIznos.Location = New System.Drawing.Point(6, 225)
        Me.statIznos.Name = "statIznos"
        Me.statIznos.Size = New System.Drawing.Size(118, 21)
        Me.statIznos.TabIndex = 395
        Me.statIznos.Text = "xIznos"
        Me.statIznos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'neIznos
        '
        Me.neIznos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.LemonChiffon
        Appearance16.ForeColor = System.Drawing.Color.Black
        Me.neIznos.Appearance = Appearance16
        Me.neIznos.BackColor = System.Drawing.Color.LemonChiffon
        Me.neIznos.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neIznos.Location = New System.Drawing.Point(129, 225)
        Me.neIznos.MaxValue = 10000000.0R
        Me.neIznos.MinValue = 0
        Me.neIznos.Name = "neIznos"
        Me.neIznos.NullText = "0"
        Me.neIznos.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.neIznos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neIznos.Size = New System.Drawing.Size(214, 23)
        Me.neIznos.TabIndex = 7
        Me.neIznos.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(129, 280)
        Me.txtDescription.MaxLength = 200
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(214, 55)
        Me.txtDescription.TabIndex = 9
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance17
        Me.lblContact.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblContact.Location = New System.Drawing.Point(129, 67)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(188, 23)
        Me.lblContact.TabIndex = 368
        '
        'lblClanarinaTip
        '
        Me.lblClanarinaTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblClanarinaTip.Appearance = Appearance18
        Me.lblClanarinaTip.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblClanarinaTip.Location = New System.Drawing.Point(129, 96)
        Me.lblClanarinaTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Size = New System.Drawing.Size(188, 23)
        Me.lblClanarinaTip.TabIndex = 367
        '
        'btnListClanarinaTip
        '
        Me.btnListClanarinaTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = resources.GetObject("Appearance18.Image")
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListClanarinaTip.Appearance = Appearance19
        Me.btnListClanarinaTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListClanarinaTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnListClanarinaTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListClanarinaTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.HotTrackAppearance = Appearance20
        Me.btnListClanarinaTip.Location = New System.Drawing.Point(321, 96)
        Me.btnListClanarinaTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListClanarinaTip.Name = "btnListClanarinaTip"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.PressedAppearance = Appearance21
        Me.btnListClanarinaTip.ShowOutline = False
        Me.btnListClanarinaTip.Size = New System.Drawing.Size(26, 24)
        Me.btnListClanarinaTip.TabIndex = 2
        Me.btnListClanarinaTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListClanarinaTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Location = New System.Drawing.Point(5, 354)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(460, 45)
        Me.pan2.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.Image = resources.GetObject("Appearance24.Image")
        Appearance22.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance22
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance23
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(361, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance24
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.Image = resources.GetObject("Appearance27.Image")
        Me.btnClose.Appearance = Appearance25
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance26
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(361, 8)
        Me.btnClose.Name = "btnClose"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance27
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.Image = resources.GetObject("Appearance30.Image")
        Appearance28.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance28
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance29
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(261, 7)
        Me.btnSave.Name = "btnSave"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance30
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = resources.GetObject("Appearance21.Image")
        Appearance31.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance31
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance32
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(261, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance33
        Me.btnEdit.Size = New System.Drawing.Size(94, 30)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmjeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'tt_INFO
        '
        Me.tt_INFO.IsBalloon = True
        Me.tt_INFO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frm_MEM_Zaduzenje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(469, 405)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 389)
        Me.Name = "frm_MEM_Zaduzenje"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        Me.Pan4.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.pan3.PerformLayout()
        CType(Me.datDatumStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datDatumStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datDatumZaduzenja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOZIV_NA_BROJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neIznos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents statNapomena As System.Windows.Forms.Label
    Friend WithEvents statVrsta As System.Windows.Forms.Label
    Friend WithEvents statDateValue As System.Windows.Forms.Label
    Friend WithEvents datDatumValjanosti As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statClan As System.Windows.Forms.Label
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListClanarinaTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PonistiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblClanarinaTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents statIznos As System.Windows.Forms.Label
    Friend WithEvents neIznos As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents statDatumZaduzenja As System.Windows.Forms.Label
    Friend WithEvents datDatumZaduzenja As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents txtPOZIV_NA_BROJ As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents statPOZIV_NA_BROJ As System.Windows.Forms.Label
    Friend WithEvents btnList_CLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents statCardNumber As System.Windows.Forms.Label
    Friend WithEvents statPeriodZaduzenja As System.Windows.Forms.Label
    Friend WithEvents datDatumStart As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents datDatumStop As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents statDO As System.Windows.Forms.Label
    Friend WithEvents statOD As System.Windows.Forms.Label
    Friend WithEvents btnPlacanja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSendMail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents statType As System.Windows.Forms.Label
End Class
