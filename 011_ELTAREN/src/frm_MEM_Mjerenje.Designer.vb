<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MEM_Mjerenje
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MEM_Mjerenje))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.statClan = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statNapomena = New System.Windows.Forms.Label()
        Me.statVrstaMjerenja = New System.Windows.Forms.Label()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.lblGodineKontakta = New Infragistics.Win.Misc.UltraLabel()
        Me.statGodine = New System.Windows.Forms.Label()
        Me.statDatumMjerenja = New System.Windows.Forms.Label()
        Me.datDatumMjerenja = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.btnList_CLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraButton()
        Me.lblCLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraLabel()
        Me.statCardNumber = New System.Windows.Forms.Label()
        Me.statIznos = New System.Windows.Forms.Label()
        Me.neIznos = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblVrstaMjerenja = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListVrsteMjerenja = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.datDatumMjerenja, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance2
        Me.btnListContacts.Location = New System.Drawing.Point(348, 39)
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
        Me.statClan.Location = New System.Drawing.Point(10, 39)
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
        'statNapomena
        '
        Me.statNapomena.AutoEllipsis = True
        Me.statNapomena.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statNapomena.Location = New System.Drawing.Point(9, 179)
        Me.statNapomena.Name = "statNapomena"
        Me.statNapomena.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statNapomena.Size = New System.Drawing.Size(120, 20)
        Me.statNapomena.TabIndex = 18
        Me.statNapomena.Text = "Napomena"
        '
        'statVrstaMjerenja
        '
        Me.statVrstaMjerenja.AutoEllipsis = True
        Me.statVrstaMjerenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statVrstaMjerenja.Location = New System.Drawing.Point(7, 97)
        Me.statVrstaMjerenja.Name = "statVrstaMjerenja"
        Me.statVrstaMjerenja.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statVrstaMjerenja.Size = New System.Drawing.Size(120, 20)
        Me.statVrstaMjerenja.TabIndex = 13
        Me.statVrstaMjerenja.Text = "Vrsta mjerenja"
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.Controls.Add(Me.pan3)
        Me.panMain.Location = New System.Drawing.Point(5, 5)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(388, 177)
        Me.panMain.TabIndex = 0
        '
        'pan3
        '
        Me.pan3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.lblGodineKontakta)
        Me.pan3.Controls.Add(Me.statGodine)
        Me.pan3.Controls.Add(Me.statDatumMjerenja)
        Me.pan3.Controls.Add(Me.datDatumMjerenja)
        Me.pan3.Controls.Add(Me.btnList_CLANSKA_ISKAZNICA)
        Me.pan3.Controls.Add(Me.lblCLANSKA_ISKAZNICA)
        Me.pan3.Controls.Add(Me.statCardNumber)
        Me.pan3.Controls.Add(Me.statIznos)
        Me.pan3.Controls.Add(Me.neIznos)
        Me.pan3.Controls.Add(Me.txtDescription)
        Me.pan3.Controls.Add(Me.lblContact)
        Me.pan3.Controls.Add(Me.lblVrstaMjerenja)
        Me.pan3.Controls.Add(Me.btnListVrsteMjerenja)
        Me.pan3.Controls.Add(Me.btnListContacts)
        Me.pan3.Controls.Add(Me.statClan)
        Me.pan3.Controls.Add(Me.statNapomena)
        Me.pan3.Controls.Add(Me.statVrstaMjerenja)
        Me.pan3.Location = New System.Drawing.Point(0, -2)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(387, 179)
        Me.pan3.TabIndex = 0
        '
        'lblGodineKontakta
        '
        Me.lblGodineKontakta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblGodineKontakta.Appearance = Appearance3
        Me.lblGodineKontakta.Location = New System.Drawing.Point(131, 66)
        Me.lblGodineKontakta.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblGodineKontakta.Name = "lblGodineKontakta"
        Me.lblGodineKontakta.Size = New System.Drawing.Size(241, 23)
        Me.lblGodineKontakta.TabIndex = 412
        '
        'statGodine
        '
        Me.statGodine.AutoEllipsis = True
        Me.statGodine.ForeColor = System.Drawing.Color.Black
        Me.statGodine.Location = New System.Drawing.Point(9, 67)
        Me.statGodine.Name = "statGodine"
        Me.statGodine.Size = New System.Drawing.Size(115, 22)
        Me.statGodine.TabIndex = 411
        Me.statGodine.Text = "Godina:"
        Me.statGodine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statDatumMjerenja
        '
        Me.statDatumMjerenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDatumMjerenja.Location = New System.Drawing.Point(7, 125)
        Me.statDatumMjerenja.Name = "statDatumMjerenja"
        Me.statDatumMjerenja.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statDatumMjerenja.Size = New System.Drawing.Size(120, 20)
        Me.statDatumMjerenja.TabIndex = 402
        Me.statDatumMjerenja.Text = "Datum mjerenja"
        '
        'datDatumMjerenja
        '
        Me.datDatumMjerenja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.LemonChiffon
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.datDatumMjerenja.Appearance = Appearance9
        Me.datDatumMjerenja.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.datDatumMjerenja.DateButtons.Add(DateButton1)
        Me.datDatumMjerenja.Location = New System.Drawing.Point(131, 125)
        Me.datDatumMjerenja.Name = "datDatumMjerenja"
        Me.datDatumMjerenja.NonAutoSizeHeight = 21
        Me.datDatumMjerenja.Size = New System.Drawing.Size(242, 21)
        Me.datDatumMjerenja.TabIndex = 3
        Me.datDatumMjerenja.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumMjerenja.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnList_CLANSKA_ISKAZNICA
        '
        Me.btnList_CLANSKA_ISKAZNICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnList_CLANSKA_ISKAZNICA.Appearance = Appearance12
        Me.btnList_CLANSKA_ISKAZNICA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList_CLANSKA_ISKAZNICA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnList_CLANSKA_ISKAZNICA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList_CLANSKA_ISKAZNICA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnList_CLANSKA_ISKAZNICA.HotTrackAppearance = Appearance11
        Me.btnList_CLANSKA_ISKAZNICA.Location = New System.Drawing.Point(348, 9)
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
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCLANSKA_ISKAZNICA.Appearance = Appearance10
        Me.lblCLANSKA_ISKAZNICA.Location = New System.Drawing.Point(131, 9)
        Me.lblCLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCLANSKA_ISKAZNICA.Name = "lblCLANSKA_ISKAZNICA"
        Me.lblCLANSKA_ISKAZNICA.Size = New System.Drawing.Size(213, 23)
        Me.lblCLANSKA_ISKAZNICA.TabIndex = 398
        '
        'statCardNumber
        '
        Me.statCardNumber.AutoEllipsis = True
        Me.statCardNumber.ForeColor = System.Drawing.Color.Black
        Me.statCardNumber.Location = New System.Drawing.Point(10, 10)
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
        Me.statIznos.Location = New System.Drawing.Point(9, 149)
        Me.statIznos.Name = "statIznos"
        Me.statIznos.Size = New System.Drawing.Size(118, 21)
        Me.statIznos.TabIndex = 395
        Me.statIznos.Text = "Iznos"
        Me.statIznos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'neIznos
        '
        Me.neIznos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.LemonChiffon
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.neIznos.Appearance = Appearance6
        Me.neIznos.BackColor = System.Drawing.Color.LemonChiffon
        Me.neIznos.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neIznos.Location = New System.Drawing.Point(131, 149)
        Me.neIznos.MaxValue = 10000000.0R
        Me.neIznos.MinValue = 0
        Me.neIznos.Name = "neIznos"
        Me.neIznos.NullText = "0"
        Me.neIznos.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.neIznos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neIznos.Size = New System.Drawing.Size(238, 23)
        Me.neIznos.TabIndex = 4
        Me.neIznos.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(131, 179)
        Me.txtDescription.MaxLength = 200
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(243, 0)
        Me.txtDescription.TabIndex = 9
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance7
        Me.lblContact.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblContact.Location = New System.Drawing.Point(131, 38)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(212, 23)
        Me.lblContact.TabIndex = 368
        '
        'lblVrstaMjerenja
        '
        Me.lblVrstaMjerenja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblVrstaMjerenja.Appearance = Appearance8
        Me.lblVrstaMjerenja.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblVrstaMjerenja.Location = New System.Drawing.Point(131, 96)
        Me.lblVrstaMjerenja.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblVrstaMjerenja.Name = "lblVrstaMjerenja"
        Me.lblVrstaMjerenja.Size = New System.Drawing.Size(212, 23)
        Me.lblVrstaMjerenja.TabIndex = 367
        '
        'btnListVrsteMjerenja
        '
        Me.btnListVrsteMjerenja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance18.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListVrsteMjerenja.Appearance = Appearance18
        Me.btnListVrsteMjerenja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListVrsteMjerenja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListVrsteMjerenja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListVrsteMjerenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListVrsteMjerenja.HotTrackAppearance = Appearance19
        Me.btnListVrsteMjerenja.Location = New System.Drawing.Point(348, 96)
        Me.btnListVrsteMjerenja.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListVrsteMjerenja.Name = "btnListVrsteMjerenja"
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListVrsteMjerenja.PressedAppearance = Appearance20
        Me.btnListVrsteMjerenja.ShowOutline = False
        Me.btnListVrsteMjerenja.Size = New System.Drawing.Size(26, 24)
        Me.btnListVrsteMjerenja.TabIndex = 2
        Me.btnListVrsteMjerenja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListVrsteMjerenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.pan2.Location = New System.Drawing.Point(5, 188)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(387, 45)
        Me.pan2.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor2 = System.Drawing.Color.DarkGray
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Me.btnClose.Appearance = Appearance27
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance28
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(288, 8)
        Me.btnClose.Name = "btnClose"
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance29
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor2 = System.Drawing.Color.DarkGray
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        Appearance30.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSave.Appearance = Appearance30
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance31
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(188, 7)
        Me.btnSave.Name = "btnSave"
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance32
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor2 = System.Drawing.Color.DarkGray
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance21.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEdit.Appearance = Appearance21
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance22
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(188, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance23
        Me.btnEdit.Size = New System.Drawing.Size(94, 30)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmjeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor2 = System.Drawing.Color.DarkGray
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        Appearance24.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance24
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance25
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(288, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance26
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'tt_INFO
        '
        Me.tt_INFO.IsBalloon = True
        Me.tt_INFO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frm_MEM_Mjerenje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(396, 239)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(412, 278)
        Me.Name = "frm_MEM_Mjerenje"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.pan3.PerformLayout()
        CType(Me.datDatumMjerenja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neIznos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents statNapomena As System.Windows.Forms.Label
    Friend WithEvents statVrstaMjerenja As System.Windows.Forms.Label
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statClan As System.Windows.Forms.Label
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListVrsteMjerenja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PonistiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVrstaMjerenja As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents statIznos As System.Windows.Forms.Label
    Friend WithEvents neIznos As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents statDatumMjerenja As System.Windows.Forms.Label
    Friend WithEvents datDatumMjerenja As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnList_CLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents statCardNumber As System.Windows.Forms.Label
    Friend WithEvents lblGodineKontakta As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents statGodine As System.Windows.Forms.Label
End Class
