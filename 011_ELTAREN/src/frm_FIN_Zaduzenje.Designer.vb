<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_Zaduzenje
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FIN_Zaduzenje))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.statKontaktOsoba = New System.Windows.Forms.Label()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statDateValue = New System.Windows.Forms.Label()
        Me.statNapomena = New System.Windows.Forms.Label()
        Me.datDatumValjanosti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.btnPlacanja = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.statDatumZaduzenja = New System.Windows.Forms.Label()
        Me.datDatumZaduzenja = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.txtPOZIV_NA_BROJ = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.statPOZIV_NA_BROJ = New System.Windows.Forms.Label()
        Me.btnList_FIRMA = New Infragistics.Win.Misc.UltraButton()
        Me.lblFIRMA = New Infragistics.Win.Misc.UltraLabel()
        Me.statFirma = New System.Windows.Forms.Label()
        Me.statIznos = New System.Windows.Forms.Label()
        Me.neIznos = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblKontaktOsoba = New Infragistics.Win.Misc.UltraLabel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        Me.Pan4.SuspendLayout()
        Me.pan3.SuspendLayout()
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
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance1
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance2
        Me.btnListContacts.Location = New System.Drawing.Point(330, 40)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 1
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statKontaktOsoba
        '
        Me.statKontaktOsoba.AutoEllipsis = True
        Me.statKontaktOsoba.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statKontaktOsoba.Location = New System.Drawing.Point(15, 42)
        Me.statKontaktOsoba.Name = "statKontaktOsoba"
        Me.statKontaktOsoba.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statKontaktOsoba.Size = New System.Drawing.Size(120, 20)
        Me.statKontaktOsoba.TabIndex = 218
        Me.statKontaktOsoba.Text = "xKontakt"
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
        Me.statDateValue.Location = New System.Drawing.Point(15, 95)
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
        Me.statNapomena.Location = New System.Drawing.Point(15, 172)
        Me.statNapomena.Name = "statNapomena"
        Me.statNapomena.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statNapomena.Size = New System.Drawing.Size(120, 20)
        Me.statNapomena.TabIndex = 18
        Me.statNapomena.Text = "xNapomena"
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
        Me.datDatumValjanosti.Location = New System.Drawing.Point(137, 92)
        Me.datDatumValjanosti.Name = "datDatumValjanosti"
        Me.datDatumValjanosti.NonAutoSizeHeight = 21
        Me.datDatumValjanosti.Size = New System.Drawing.Size(219, 21)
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
        Me.panMain.Size = New System.Drawing.Size(462, 236)
        Me.panMain.TabIndex = 0
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnPlacanja)
        Me.Pan4.Controls.Add(Me.btnPrint)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(367, 0)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 236)
        Me.Pan4.TabIndex = 1
        '
        'btnPlacanja
        '
        Me.btnPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPlacanja.Appearance = Appearance4
        Me.btnPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPlacanja.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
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
        Appearance5.BackColor2 = System.Drawing.Color.DarkGray
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrint.Appearance = Appearance5
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance6
        Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrint.Location = New System.Drawing.Point(3, 39)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.PressedAppearance = Appearance7
        Me.btnPrint.Size = New System.Drawing.Size(86, 33)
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
        Me.pan3.Controls.Add(Me.statDatumZaduzenja)
        Me.pan3.Controls.Add(Me.datDatumZaduzenja)
        Me.pan3.Controls.Add(Me.txtPOZIV_NA_BROJ)
        Me.pan3.Controls.Add(Me.statPOZIV_NA_BROJ)
        Me.pan3.Controls.Add(Me.btnList_FIRMA)
        Me.pan3.Controls.Add(Me.lblFIRMA)
        Me.pan3.Controls.Add(Me.statFirma)
        Me.pan3.Controls.Add(Me.statIznos)
        Me.pan3.Controls.Add(Me.neIznos)
        Me.pan3.Controls.Add(Me.txtDescription)
        Me.pan3.Controls.Add(Me.lblKontaktOsoba)
        Me.pan3.Controls.Add(Me.btnListContacts)
        Me.pan3.Controls.Add(Me.statKontaktOsoba)
        Me.pan3.Controls.Add(Me.statDateValue)
        Me.pan3.Controls.Add(Me.statNapomena)
        Me.pan3.Controls.Add(Me.datDatumValjanosti)
        Me.pan3.Location = New System.Drawing.Point(0, -2)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(364, 238)
        Me.pan3.TabIndex = 0
        '
        'statDatumZaduzenja
        '
        Me.statDatumZaduzenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDatumZaduzenja.Location = New System.Drawing.Point(15, 67)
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
        Appearance8.BackColor = System.Drawing.Color.LemonChiffon
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.datDatumZaduzenja.Appearance = Appearance8
        Me.datDatumZaduzenja.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.datDatumZaduzenja.DateButtons.Add(DateButton2)
        Me.datDatumZaduzenja.Location = New System.Drawing.Point(138, 67)
        Me.datDatumZaduzenja.Name = "datDatumZaduzenja"
        Me.datDatumZaduzenja.NonAutoSizeHeight = 21
        Me.datDatumZaduzenja.Size = New System.Drawing.Size(219, 21)
        Me.datDatumZaduzenja.TabIndex = 3
        Me.datDatumZaduzenja.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumZaduzenja.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtPOZIV_NA_BROJ
        '
        Me.txtPOZIV_NA_BROJ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPOZIV_NA_BROJ.Location = New System.Drawing.Point(137, 147)
        Me.txtPOZIV_NA_BROJ.MaxLength = 50
        Me.txtPOZIV_NA_BROJ.Name = "txtPOZIV_NA_BROJ"
        Me.txtPOZIV_NA_BROJ.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPOZIV_NA_BROJ.Size = New System.Drawing.Size(215, 21)
        Me.txtPOZIV_NA_BROJ.TabIndex = 8
        '
        'statPOZIV_NA_BROJ
        '
        Me.statPOZIV_NA_BROJ.AutoEllipsis = True
        Me.statPOZIV_NA_BROJ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statPOZIV_NA_BROJ.Location = New System.Drawing.Point(15, 147)
        Me.statPOZIV_NA_BROJ.Name = "statPOZIV_NA_BROJ"
        Me.statPOZIV_NA_BROJ.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statPOZIV_NA_BROJ.Size = New System.Drawing.Size(120, 20)
        Me.statPOZIV_NA_BROJ.TabIndex = 400
        Me.statPOZIV_NA_BROJ.Text = "xPozivNaBroj"
        '
        'btnList_FIRMA
        '
        Me.btnList_FIRMA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnList_FIRMA.Appearance = Appearance9
        Me.btnList_FIRMA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList_FIRMA.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnList_FIRMA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList_FIRMA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnList_FIRMA.HotTrackAppearance = Appearance10
        Me.btnList_FIRMA.Location = New System.Drawing.Point(330, 12)
        Me.btnList_FIRMA.Margin = New System.Windows.Forms.Padding(0)
        Me.btnList_FIRMA.Name = "btnList_FIRMA"
        Me.btnList_FIRMA.ShowOutline = False
        Me.btnList_FIRMA.Size = New System.Drawing.Size(26, 24)
        Me.btnList_FIRMA.TabIndex = 0
        Me.btnList_FIRMA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnList_FIRMA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblFIRMA
        '
        Me.lblFIRMA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblFIRMA.Appearance = Appearance11
        Me.lblFIRMA.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblFIRMA.Location = New System.Drawing.Point(137, 12)
        Me.lblFIRMA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblFIRMA.Name = "lblFIRMA"
        Me.lblFIRMA.Size = New System.Drawing.Size(190, 23)
        Me.lblFIRMA.TabIndex = 398
        '
        'statFirma
        '
        Me.statFirma.AutoEllipsis = True
        Me.statFirma.ForeColor = System.Drawing.Color.Black
        Me.statFirma.Location = New System.Drawing.Point(15, 13)
        Me.statFirma.Name = "statFirma"
        Me.statFirma.Size = New System.Drawing.Size(115, 22)
        Me.statFirma.TabIndex = 397
        Me.statFirma.Text = "xFirna:"
        Me.statFirma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statIznos
        '
        Me.statIznos.AutoEllipsis = True
        Me.statIznos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statIznos.Location = New System.Drawing.Point(14, 118)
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
        Appearance12.BackColor = System.Drawing.Color.LemonChiffon
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.neIznos.Appearance = Appearance12
        Me.neIznos.BackColor = System.Drawing.Color.LemonChiffon
        Me.neIznos.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neIznos.Location = New System.Drawing.Point(137, 118)
        Me.neIznos.MaxValue = 10000000.0R
        Me.neIznos.MinValue = -10000000.0R
        Me.neIznos.Name = "neIznos"
        Me.neIznos.NullText = "0"
        Me.neIznos.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.neIznos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neIznos.Size = New System.Drawing.Size(215, 23)
        Me.neIznos.TabIndex = 7
        Me.neIznos.TabNavigation = CType(0, Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation)
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(137, 173)
        Me.txtDescription.MaxLength = 200
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(215, 55)
        Me.txtDescription.TabIndex = 9
        '
        'lblKontaktOsoba
        '
        Me.lblKontaktOsoba.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblKontaktOsoba.Appearance = Appearance13
        Me.lblKontaktOsoba.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblKontaktOsoba.Location = New System.Drawing.Point(137, 39)
        Me.lblKontaktOsoba.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblKontaktOsoba.Name = "lblKontaktOsoba"
        Me.lblKontaktOsoba.Size = New System.Drawing.Size(189, 23)
        Me.lblKontaktOsoba.TabIndex = 368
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
        Me.pan2.Location = New System.Drawing.Point(5, 247)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(461, 45)
        Me.pan2.TabIndex = 0
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor2 = System.Drawing.Color.DarkGray
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance14
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance15
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(262, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance16
        Me.btnEdit.Size = New System.Drawing.Size(94, 30)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmjeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor2 = System.Drawing.Color.DarkGray
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance17
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance18
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(362, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance19
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor2 = System.Drawing.Color.DarkGray
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Me.btnClose.Appearance = Appearance20
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance21
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(362, 8)
        Me.btnClose.Name = "btnClose"
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance22
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor2 = System.Drawing.Color.DarkGray
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance23.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance23
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance24
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(262, 7)
        Me.btnSave.Name = "btnSave"
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance25
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'tt_INFO
        '
        Me.tt_INFO.IsBalloon = True
        Me.tt_INFO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frm_FIN_Zaduzenje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(470, 298)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(250, 289)
        Me.Name = "frm_FIN_Zaduzenje"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        Me.Pan4.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.pan3.PerformLayout()
        CType(Me.datDatumZaduzenja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOZIV_NA_BROJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neIznos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents statNapomena As System.Windows.Forms.Label
    Friend WithEvents statDateValue As System.Windows.Forms.Label
    Friend WithEvents datDatumValjanosti As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statKontaktOsoba As System.Windows.Forms.Label
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PonistiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblKontaktOsoba As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents statIznos As System.Windows.Forms.Label
    Friend WithEvents neIznos As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents statDatumZaduzenja As System.Windows.Forms.Label
    Friend WithEvents datDatumZaduzenja As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents txtPOZIV_NA_BROJ As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents statPOZIV_NA_BROJ As System.Windows.Forms.Label
    Friend WithEvents btnList_FIRMA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblFIRMA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents statFirma As System.Windows.Forms.Label
    Friend WithEvents btnPlacanja As Infragistics.Win.Misc.UltraButton
End Class
