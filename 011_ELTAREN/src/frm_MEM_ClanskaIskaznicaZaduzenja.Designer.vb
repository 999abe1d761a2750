Partial Class frm_MEM_ClanskaIskaznicaZaduzenja
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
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
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MEM_ClanskaIskaznicaZaduzenja))
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton
        Me.statOrganisation = New System.Windows.Forms.Label
        Me.statClan = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.statDateValidity = New System.Windows.Forms.Label
        Me.statCardNumber = New System.Windows.Forms.Label
        Me.statNapomena = New System.Windows.Forms.Label
        Me.statVrsta = New System.Windows.Forms.Label
        Me.datDatumValjanosti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.cbActive = New System.Windows.Forms.CheckBox
        Me.panMain = New System.Windows.Forms.Panel
        Me.Pan4 = New System.Windows.Forms.Panel
        Me.btnMjerenja = New Infragistics.Win.Misc.UltraButton
        Me.btnAkcije = New Infragistics.Win.Misc.UltraButton
        Me.btnDokumentiIspis = New Infragistics.Win.Misc.UltraButton
        Me.btnPosjete = New Infragistics.Win.Misc.UltraButton
        Me.btnZaduzenja = New Infragistics.Win.Misc.UltraButton
        Me.btnHistory = New Infragistics.Win.Misc.UltraButton
        Me.pan1 = New System.Windows.Forms.Panel
        Me.lblVALIDITY_STATUS = New System.Windows.Forms.Label
        Me.statDatePrestankaClanstva = New System.Windows.Forms.Label
        Me.datPrestankaClanstva = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.panDateValidityLjecnicki = New System.Windows.Forms.Panel
        Me.statDateValidityLjecnicki = New System.Windows.Forms.Label
        Me.datDatumValjanostiLjecnicki = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.panOptionOne = New System.Windows.Forms.Panel
        Me.statOptionOne = New System.Windows.Forms.Label
        Me.cbOptionOne = New System.Windows.Forms.CheckBox
        Me.lblOptionOne = New Infragistics.Win.Misc.UltraLabel
        Me.statDateUpisa = New System.Windows.Forms.Label
        Me.datDatumUpisa = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.statIznos = New System.Windows.Forms.Label
        Me.neIznos = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel
        Me.lblClanarinaTip = New Infragistics.Win.Misc.UltraLabel
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel
        Me.statActivity = New System.Windows.Forms.Label
        Me.btnListClanarinaTip = New Infragistics.Win.Misc.UltraButton
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel
        Me.txtBrojClanskeIskaznice = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.pan2 = New System.Windows.Forms.Panel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.btnClose = New Infragistics.Win.Misc.UltraButton
        Me.btnSave = New Infragistics.Win.Misc.UltraButton
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSync = New Infragistics.Win.Misc.UltraButton
        Me.btnImageCapture_HICVISION = New Infragistics.Win.Misc.UltraButton
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        Me.Pan4.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.datPrestankaClanstva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDateValidityLjecnicki.SuspendLayout()
        CType(Me.datDatumValjanostiLjecnicki, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panOptionOne.SuspendLayout()
        CType(Me.datDatumUpisa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neIznos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBrojClanskeIskaznice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.find2
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance1
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance2
        Me.btnListContacts.Location = New System.Drawing.Point(330, 58)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 4
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Resources.find2
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance3
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance4
        Me.btnListComp.Location = New System.Drawing.Point(330, 33)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(26, 24)
        Me.btnListComp.TabIndex = 2
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statOrganisation
        '
        Me.statOrganisation.AutoEllipsis = True
        Me.statOrganisation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statOrganisation.Location = New System.Drawing.Point(15, 35)
        Me.statOrganisation.Name = "statOrganisation"
        Me.statOrganisation.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statOrganisation.Size = New System.Drawing.Size(120, 20)
        Me.statOrganisation.TabIndex = 217
        Me.statOrganisation.Text = "xOrganizacija"
        '
        'statClan
        '
        Me.statClan.AutoEllipsis = True
        Me.statClan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statClan.Location = New System.Drawing.Point(15, 60)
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
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.PonistiToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(112, 48)
        Me.ContextMenuStrip2.Text = "Kopiraj"
        '
        'statDateValidity
        '
        Me.statDateValidity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateValidity.Location = New System.Drawing.Point(15, 160)
        Me.statDateValidity.Name = "statDateValidity"
        Me.statDateValidity.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDateValidity.Size = New System.Drawing.Size(120, 20)
        Me.statDateValidity.TabIndex = 37
        Me.statDateValidity.Text = "xDatum valjanosti"
        '
        'statCardNumber
        '
        Me.statCardNumber.AutoEllipsis = True
        Me.statCardNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statCardNumber.Location = New System.Drawing.Point(15, 10)
        Me.statCardNumber.Name = "statCardNumber"
        Me.statCardNumber.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statCardNumber.Size = New System.Drawing.Size(120, 20)
        Me.statCardNumber.TabIndex = 11
        Me.statCardNumber.Text = "xBroj iskaznice"
        '
        'statNapomena
        '
        Me.statNapomena.AutoEllipsis = True
        Me.statNapomena.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statNapomena.Location = New System.Drawing.Point(15, 221)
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
        Me.statVrsta.Location = New System.Drawing.Point(15, 84)
        Me.statVrsta.Name = "statVrsta"
        Me.statVrsta.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statVrsta.Size = New System.Drawing.Size(120, 20)
        Me.statVrsta.TabIndex = 13
        Me.statVrsta.Text = "xVrsta"
        '
        'datDatumValjanosti
        '
        Appearance5.BackColor = System.Drawing.Color.LemonChiffon
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.datDatumValjanosti.Appearance = Appearance5
        Me.datDatumValjanosti.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.datDatumValjanosti.DateButtons.Add(DateButton1)
        Me.datDatumValjanosti.Location = New System.Drawing.Point(138, 160)
        Me.datDatumValjanosti.Name = "datDatumValjanosti"
        Me.datDatumValjanosti.NonAutoSizeHeight = 21
        Me.datDatumValjanosti.Size = New System.Drawing.Size(135, 21)
        Me.datDatumValjanosti.TabIndex = 10
        Me.datDatumValjanosti.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumValjanosti.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cbActive
        '
        Me.cbActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbActive.AutoSize = True
        Me.cbActive.Checked = True
        Me.cbActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbActive.Location = New System.Drawing.Point(138, 362)
        Me.cbActive.Name = "cbActive"
        Me.cbActive.Size = New System.Drawing.Size(15, 14)
        Me.cbActive.TabIndex = 14
        Me.cbActive.UseVisualStyleBackColor = True
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.Controls.Add(Me.Pan4)
        Me.panMain.Controls.Add(Me.pan1)
        Me.panMain.Location = New System.Drawing.Point(5, 5)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(626, 423)
        Me.panMain.TabIndex = 0
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnSync)
        Me.Pan4.Controls.Add(Me.btnMjerenja)
        Me.Pan4.Controls.Add(Me.btnAkcije)
        Me.Pan4.Controls.Add(Me.btnDokumentiIspis)
        Me.Pan4.Controls.Add(Me.btnPosjete)
        Me.Pan4.Controls.Add(Me.btnZaduzenja)
        Me.Pan4.Controls.Add(Me.btnHistory)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(531, 0)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 423)
        Me.Pan4.TabIndex = 1
        '
        'btnMjerenja
        '
        Me.btnMjerenja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnMjerenja.Appearance = Appearance6
        Me.btnMjerenja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMjerenja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnMjerenja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMjerenja.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnMjerenja.Location = New System.Drawing.Point(3, 108)
        Me.btnMjerenja.Name = "btnMjerenja"
        Me.btnMjerenja.Size = New System.Drawing.Size(86, 33)
        Me.btnMjerenja.TabIndex = 32
        Me.btnMjerenja.Text = "Mjerenja"
        Me.btnMjerenja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMjerenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAkcije
        '
        Me.btnAkcije.AcceptsFocus = False
        Me.btnAkcije.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnAkcije.Appearance = Appearance7
        Me.btnAkcije.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAkcije.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnAkcije.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAkcije.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnAkcije.Location = New System.Drawing.Point(3, 142)
        Me.btnAkcije.Name = "btnAkcije"
        Me.btnAkcije.Size = New System.Drawing.Size(86, 33)
        Me.btnAkcije.TabIndex = 31
        Me.btnAkcije.Text = "Akcije"
        Me.btnAkcije.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAkcije.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDokumentiIspis
        '
        Me.btnDokumentiIspis.AcceptsFocus = False
        Me.btnDokumentiIspis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = My.Resources.Resources.DOC_PREVIEW
        Appearance8.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnDokumentiIspis.Appearance = Appearance8
        Me.btnDokumentiIspis.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDokumentiIspis.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnDokumentiIspis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDokumentiIspis.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDokumentiIspis.Location = New System.Drawing.Point(3, 6)
        Me.btnDokumentiIspis.Name = "btnDokumentiIspis"
        Me.btnDokumentiIspis.Size = New System.Drawing.Size(86, 33)
        Me.btnDokumentiIspis.TabIndex = 23
        Me.btnDokumentiIspis.Text = "Dokumenti predlošci"
        Me.btnDokumentiIspis.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDokumentiIspis.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPosjete
        '
        Me.btnPosjete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnPosjete.Appearance = Appearance9
        Me.btnPosjete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPosjete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnPosjete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPosjete.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPosjete.Location = New System.Drawing.Point(3, 74)
        Me.btnPosjete.Name = "btnPosjete"
        Me.btnPosjete.Size = New System.Drawing.Size(86, 33)
        Me.btnPosjete.TabIndex = 3
        Me.btnPosjete.Text = "Posjete"
        Me.btnPosjete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPosjete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnZaduzenja
        '
        Me.btnZaduzenja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnZaduzenja.Appearance = Appearance10
        Me.btnZaduzenja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnZaduzenja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnZaduzenja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZaduzenja.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnZaduzenja.Location = New System.Drawing.Point(3, 40)
        Me.btnZaduzenja.Name = "btnZaduzenja"
        Me.btnZaduzenja.Size = New System.Drawing.Size(86, 33)
        Me.btnZaduzenja.TabIndex = 2
        Me.btnZaduzenja.Text = "Zaduženja"
        Me.btnZaduzenja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnZaduzenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor2 = System.Drawing.Color.DarkGray
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = My.Resources.Resources.History
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnHistory.Appearance = Appearance11
        Me.btnHistory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnHistory.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnHistory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHistory.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnHistory.HotTrackAppearance = Appearance12
        Me.btnHistory.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnHistory.Location = New System.Drawing.Point(3, 176)
        Me.btnHistory.Margin = New System.Windows.Forms.Padding(0)
        Me.btnHistory.Name = "btnHistory"
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnHistory.PressedAppearance = Appearance13
        Me.btnHistory.Size = New System.Drawing.Size(86, 33)
        Me.btnHistory.TabIndex = 0
        Me.btnHistory.Text = "&Povijest"
        Me.btnHistory.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnHistory.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnImageCapture_HICVISION)
        Me.pan1.Controls.Add(Me.lblVALIDITY_STATUS)
        Me.pan1.Controls.Add(Me.statDatePrestankaClanstva)
        Me.pan1.Controls.Add(Me.datPrestankaClanstva)
        Me.pan1.Controls.Add(Me.panDateValidityLjecnicki)
        Me.pan1.Controls.Add(Me.panOptionOne)
        Me.pan1.Controls.Add(Me.statDateUpisa)
        Me.pan1.Controls.Add(Me.datDatumUpisa)
        Me.pan1.Controls.Add(Me.statIznos)
        Me.pan1.Controls.Add(Me.neIznos)
        Me.pan1.Controls.Add(Me.txtDescription)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblClanarinaTip)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.PictureBoxMAIN)
        Me.pan1.Controls.Add(Me.statActivity)
        Me.pan1.Controls.Add(Me.btnListClanarinaTip)
        Me.pan1.Controls.Add(Me.statCardNumber)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.statOrganisation)
        Me.pan1.Controls.Add(Me.statClan)
        Me.pan1.Controls.Add(Me.statDateValidity)
        Me.pan1.Controls.Add(Me.statNapomena)
        Me.pan1.Controls.Add(Me.statVrsta)
        Me.pan1.Controls.Add(Me.cbActive)
        Me.pan1.Controls.Add(Me.datDatumValjanosti)
        Me.pan1.Controls.Add(Me.lblActive)
        Me.pan1.Controls.Add(Me.txtBrojClanskeIskaznice)
        Me.pan1.Location = New System.Drawing.Point(0, -2)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(528, 425)
        Me.pan1.TabIndex = 0
        '
        'lblVALIDITY_STATUS
        '
        Me.lblVALIDITY_STATUS.AutoEllipsis = True
        Me.lblVALIDITY_STATUS.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVALIDITY_STATUS.Location = New System.Drawing.Point(279, 194)
        Me.lblVALIDITY_STATUS.Name = "lblVALIDITY_STATUS"
        Me.lblVALIDITY_STATUS.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblVALIDITY_STATUS.Size = New System.Drawing.Size(239, 22)
        Me.lblVALIDITY_STATUS.TabIndex = 400
        Me.lblVALIDITY_STATUS.Text = " xSTATUS"
        Me.lblVALIDITY_STATUS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVALIDITY_STATUS.Visible = False
        '
        'statDatePrestankaClanstva
        '
        Me.statDatePrestankaClanstva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.statDatePrestankaClanstva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDatePrestankaClanstva.Location = New System.Drawing.Point(13, 385)
        Me.statDatePrestankaClanstva.Name = "statDatePrestankaClanstva"
        Me.statDatePrestankaClanstva.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDatePrestankaClanstva.Size = New System.Drawing.Size(120, 33)
        Me.statDatePrestankaClanstva.TabIndex = 399
        Me.statDatePrestankaClanstva.Text = "xDatum prestanka članstva"
        '
        'datPrestankaClanstva
        '
        Me.datPrestankaClanstva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.LemonChiffon
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.datPrestankaClanstva.Appearance = Appearance14
        Me.datPrestankaClanstva.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.datPrestankaClanstva.DateButtons.Add(DateButton2)
        Me.datPrestankaClanstva.Location = New System.Drawing.Point(138, 388)
        Me.datPrestankaClanstva.Name = "datPrestankaClanstva"
        Me.datPrestankaClanstva.NonAutoSizeHeight = 21
        Me.datPrestankaClanstva.Size = New System.Drawing.Size(135, 21)
        Me.datPrestankaClanstva.TabIndex = 398
        Me.datPrestankaClanstva.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datPrestankaClanstva.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'panDateValidityLjecnicki
        '
        Me.panDateValidityLjecnicki.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDateValidityLjecnicki.Controls.Add(Me.statDateValidityLjecnicki)
        Me.panDateValidityLjecnicki.Controls.Add(Me.datDatumValjanostiLjecnicki)
        Me.panDateValidityLjecnicki.Location = New System.Drawing.Point(279, 159)
        Me.panDateValidityLjecnicki.Name = "panDateValidityLjecnicki"
        Me.panDateValidityLjecnicki.Size = New System.Drawing.Size(242, 32)
        Me.panDateValidityLjecnicki.TabIndex = 16
        '
        'statDateValidityLjecnicki
        '
        Me.statDateValidityLjecnicki.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.statDateValidityLjecnicki.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateValidityLjecnicki.Location = New System.Drawing.Point(3, 2)
        Me.statDateValidityLjecnicki.Name = "statDateValidityLjecnicki"
        Me.statDateValidityLjecnicki.Size = New System.Drawing.Size(132, 28)
        Me.statDateValidityLjecnicki.TabIndex = 399
        Me.statDateValidityLjecnicki.Text = "xDatum valjanosti ljecnickog pregleda"
        '
        'datDatumValjanostiLjecnicki
        '
        Me.datDatumValjanostiLjecnicki.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.LemonChiffon
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.datDatumValjanostiLjecnicki.Appearance = Appearance15
        Me.datDatumValjanostiLjecnicki.BackColor = System.Drawing.Color.LemonChiffon
        DateButton3.Caption = "Danas"
        Me.datDatumValjanostiLjecnicki.DateButtons.Add(DateButton3)
        Me.datDatumValjanostiLjecnicki.Location = New System.Drawing.Point(136, 7)
        Me.datDatumValjanostiLjecnicki.Name = "datDatumValjanostiLjecnicki"
        Me.datDatumValjanostiLjecnicki.NonAutoSizeHeight = 21
        Me.datDatumValjanostiLjecnicki.Size = New System.Drawing.Size(106, 21)
        Me.datDatumValjanostiLjecnicki.TabIndex = 398
        Me.datDatumValjanostiLjecnicki.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumValjanostiLjecnicki.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'panOptionOne
        '
        Me.panOptionOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panOptionOne.Controls.Add(Me.statOptionOne)
        Me.panOptionOne.Controls.Add(Me.cbOptionOne)
        Me.panOptionOne.Controls.Add(Me.lblOptionOne)
        Me.panOptionOne.Location = New System.Drawing.Point(321, 374)
        Me.panOptionOne.Name = "panOptionOne"
        Me.panOptionOne.Size = New System.Drawing.Size(200, 44)
        Me.panOptionOne.TabIndex = 15
        '
        'statOptionOne
        '
        Me.statOptionOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.statOptionOne.AutoEllipsis = True
        Me.statOptionOne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statOptionOne.Location = New System.Drawing.Point(0, 2)
        Me.statOptionOne.Name = "statOptionOne"
        Me.statOptionOne.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statOptionOne.Size = New System.Drawing.Size(126, 42)
        Me.statOptionOne.TabIndex = 1
        Me.statOptionOne.Text = "xOptionOne"
        Me.statOptionOne.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbOptionOne
        '
        Me.cbOptionOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbOptionOne.AutoSize = True
        Me.cbOptionOne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOptionOne.Location = New System.Drawing.Point(129, 14)
        Me.cbOptionOne.Name = "cbOptionOne"
        Me.cbOptionOne.Size = New System.Drawing.Size(15, 14)
        Me.cbOptionOne.TabIndex = 2
        Me.cbOptionOne.UseVisualStyleBackColor = True
        '
        'lblOptionOne
        '
        Me.lblOptionOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblOptionOne.Appearance = Appearance16
        Me.lblOptionOne.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblOptionOne.Location = New System.Drawing.Point(129, 12)
        Me.lblOptionOne.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblOptionOne.Name = "lblOptionOne"
        Me.lblOptionOne.Size = New System.Drawing.Size(68, 23)
        Me.lblOptionOne.TabIndex = 2
        '
        'statDateUpisa
        '
        Me.statDateUpisa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateUpisa.Location = New System.Drawing.Point(15, 136)
        Me.statDateUpisa.Name = "statDateUpisa"
        Me.statDateUpisa.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDateUpisa.Size = New System.Drawing.Size(120, 20)
        Me.statDateUpisa.TabIndex = 397
        Me.statDateUpisa.Text = "xDatum upisa"
        '
        'datDatumUpisa
        '
        Appearance17.BackColor = System.Drawing.Color.LemonChiffon
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.datDatumUpisa.Appearance = Appearance17
        Me.datDatumUpisa.BackColor = System.Drawing.Color.LemonChiffon
        DateButton4.Caption = "Danas"
        Me.datDatumUpisa.DateButtons.Add(DateButton4)
        Me.datDatumUpisa.Location = New System.Drawing.Point(138, 136)
        Me.datDatumUpisa.Name = "datDatumUpisa"
        Me.datDatumUpisa.NonAutoSizeHeight = 21
        Me.datDatumUpisa.Size = New System.Drawing.Size(135, 21)
        Me.datDatumUpisa.TabIndex = 9
        Me.datDatumUpisa.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumUpisa.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'statIznos
        '
        Me.statIznos.AutoEllipsis = True
        Me.statIznos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statIznos.Location = New System.Drawing.Point(15, 112)
        Me.statIznos.Name = "statIznos"
        Me.statIznos.Size = New System.Drawing.Size(118, 21)
        Me.statIznos.TabIndex = 395
        Me.statIznos.Text = "xIznos"
        Me.statIznos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'neIznos
        '
        Appearance18.BackColor = System.Drawing.Color.LemonChiffon
        Appearance18.ForeColor = System.Drawing.Color.Black
        Me.neIznos.Appearance = Appearance18
        Me.neIznos.BackColor = System.Drawing.Color.LemonChiffon
        Me.neIznos.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neIznos.Location = New System.Drawing.Point(138, 110)
        Me.neIznos.MaxValue = 10000000.0R
        Me.neIznos.MinValue = 0
        Me.neIznos.Name = "neIznos"
        Me.neIznos.NullText = "0"
        Me.neIznos.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.neIznos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neIznos.Size = New System.Drawing.Size(135, 23)
        Me.neIznos.TabIndex = 8
        Me.neIznos.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(138, 221)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(382, 132)
        Me.txtDescription.TabIndex = 11
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance19
        Me.lblContact.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblContact.Location = New System.Drawing.Point(138, 57)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(187, 23)
        Me.lblContact.TabIndex = 3
        '
        'lblClanarinaTip
        '
        Me.lblClanarinaTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblClanarinaTip.Appearance = Appearance20
        Me.lblClanarinaTip.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblClanarinaTip.Location = New System.Drawing.Point(138, 83)
        Me.lblClanarinaTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Size = New System.Drawing.Size(187, 23)
        Me.lblClanarinaTip.TabIndex = 5
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCompany.Appearance = Appearance21
        Me.lblCompany.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblCompany.Location = New System.Drawing.Point(138, 32)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(187, 23)
        Me.lblCompany.TabIndex = 1
        '
        'statActivity
        '
        Me.statActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.statActivity.AutoEllipsis = True
        Me.statActivity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statActivity.Location = New System.Drawing.Point(15, 360)
        Me.statActivity.Name = "statActivity"
        Me.statActivity.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statActivity.Size = New System.Drawing.Size(120, 20)
        Me.statActivity.TabIndex = 12
        Me.statActivity.Text = "xAktivna"
        '
        'btnListClanarinaTip
        '
        Me.btnListClanarinaTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = My.Resources.Resources.find2
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListClanarinaTip.Appearance = Appearance22
        Me.btnListClanarinaTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListClanarinaTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnListClanarinaTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListClanarinaTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.HotTrackAppearance = Appearance23
        Me.btnListClanarinaTip.Location = New System.Drawing.Point(330, 83)
        Me.btnListClanarinaTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListClanarinaTip.Name = "btnListClanarinaTip"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.PressedAppearance = Appearance24
        Me.btnListClanarinaTip.ShowOutline = False
        Me.btnListClanarinaTip.Size = New System.Drawing.Size(26, 24)
        Me.btnListClanarinaTip.TabIndex = 6
        Me.btnListClanarinaTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListClanarinaTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblActive.Appearance = Appearance25
        Me.lblActive.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblActive.Location = New System.Drawing.Point(138, 360)
        Me.lblActive.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(135, 20)
        Me.lblActive.TabIndex = 7
        '
        'txtBrojClanskeIskaznice
        '
        Me.txtBrojClanskeIskaznice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtBrojClanskeIskaznice.Location = New System.Drawing.Point(138, 7)
        Me.txtBrojClanskeIskaznice.MaxLength = 70
        Me.txtBrojClanskeIskaznice.Name = "txtBrojClanskeIskaznice"
        Me.txtBrojClanskeIskaznice.Size = New System.Drawing.Size(187, 23)
        Me.txtBrojClanskeIskaznice.TabIndex = 0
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
        Me.pan2.Location = New System.Drawing.Point(5, 434)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(625, 45)
        Me.pan2.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor2 = System.Drawing.Color.DarkGray
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Appearance26.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance26
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance27
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(526, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance28
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor2 = System.Drawing.Color.DarkGray
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance29
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance30
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(526, 8)
        Me.btnClose.Name = "btnClose"
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance31
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor2 = System.Drawing.Color.DarkGray
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.Image = My.Resources.Resources.save
        Appearance32.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance32
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance33
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(426, 7)
        Me.btnSave.Name = "btnSave"
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance34
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor2 = System.Drawing.Color.DarkGray
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.Image = My.Resources.Resources.edit
        Appearance35.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance35
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance36
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(426, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance37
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
        'btnSync
        '
        Me.btnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor2 = System.Drawing.Color.DarkGray
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Appearance38.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance38.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSync.Appearance = Appearance38
        Me.btnSync.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSync.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnSync.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSync.HotTrackAppearance = Appearance39
        Me.btnSync.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnSync.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSync.Location = New System.Drawing.Point(3, 326)
        Me.btnSync.Name = "btnSync"
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSync.PressedAppearance = Appearance40
        Me.btnSync.Size = New System.Drawing.Size(86, 48)
        Me.btnSync.TabIndex = 41
        Me.btnSync.Text = "Osvježi terminale"
        Me.btnSync.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSync.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnImageCapture_HICVISION
        '
        Me.btnImageCapture_HICVISION.AcceptsFocus = False
        Me.btnImageCapture_HICVISION.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.BackColor = System.Drawing.Color.White
        Appearance41.BackColor2 = System.Drawing.Color.DarkGray
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.Image = My.Resources.Resources.photo1
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnImageCapture_HICVISION.Appearance = Appearance41
        Me.btnImageCapture_HICVISION.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnImageCapture_HICVISION.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ScrollerNextButton
        Me.btnImageCapture_HICVISION.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnImageCapture_HICVISION.HotTrackAppearance = Appearance42
        Me.btnImageCapture_HICVISION.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImageCapture_HICVISION.Location = New System.Drawing.Point(409, 131)
        Me.btnImageCapture_HICVISION.Name = "btnImageCapture_HICVISION"
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnImageCapture_HICVISION.PressedAppearance = Appearance43
        Me.btnImageCapture_HICVISION.Size = New System.Drawing.Size(109, 24)
        Me.btnImageCapture_HICVISION.TabIndex = 410
        Me.btnImageCapture_HICVISION.TabStop = False
        Me.btnImageCapture_HICVISION.Text = "Hikvision"
        Me.btnImageCapture_HICVISION.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnImageCapture_HICVISION.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.PonistiToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.PonistiToolStripMenuItem.Name = "PonistiToolStripMenuItem"
        Me.PonistiToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.PonistiToolStripMenuItem.Text = "Poništi"
        '
        'PictureBoxMAIN
        '
        Me.PictureBoxMAIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxMAIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxMAIN.Image = My.Resources.Resources.NO_IMAGE
        Me.PictureBoxMAIN.Location = New System.Drawing.Point(361, 5)
        Me.PictureBoxMAIN.Name = "PictureBoxMAIN"
        Me.PictureBoxMAIN.Size = New System.Drawing.Size(160, 120)
        Me.PictureBoxMAIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMAIN.TabIndex = 321
        Me.PictureBoxMAIN.TabStop = False
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'frm_MEM_ClanskaIskaznicaZaduzenja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(634, 485)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(650, 389)
        Me.Name = "frm_MEM_ClanskaIskaznicaZaduzenja"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "xČlanska iskaznica"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        Me.Pan4.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.datPrestankaClanstva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDateValidityLjecnicki.ResumeLayout(False)
        Me.panDateValidityLjecnicki.PerformLayout()
        CType(Me.datDatumValjanostiLjecnicki, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panOptionOne.ResumeLayout(False)
        Me.panOptionOne.PerformLayout()
        CType(Me.datDatumUpisa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neIznos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBrojClanskeIskaznice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
