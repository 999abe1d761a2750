<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MEM_ClanskaIskaznica_TELRETRA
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MEM_ClanskaIskaznica_TELRETRA))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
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
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.statOrganisation = New System.Windows.Forms.Label()
        Me.statClan = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statCardNumber = New System.Windows.Forms.Label()
        Me.statNapomena = New System.Windows.Forms.Label()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.btnPosjete = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.datDatumValjanostiLjecnicki = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.neBrojDavanja = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbStatus = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbDDK_PRIZNANJE = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.statOptionOne = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIskaznica_DDK = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbKRV_RH = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmb_KRV_GRUPA = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox()
        Me.txtBrojClanskeIskaznice = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.Pan4.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.datDatumValjanostiLjecnicki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.neBrojDavanja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDDK_PRIZNANJE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIskaznica_DDK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKRV_RH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb_KRV_GRUPA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBrojClanskeIskaznice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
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
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance2
        Me.btnListContacts.Location = New System.Drawing.Point(330, 61)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = False
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 2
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
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance4
        Me.btnListComp.Location = New System.Drawing.Point(330, 34)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(26, 24)
        Me.btnListComp.TabIndex = 1
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListComp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'statOrganisation
        '
        Me.statOrganisation.AutoEllipsis = True
        Me.statOrganisation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statOrganisation.Location = New System.Drawing.Point(15, 36)
        Me.statOrganisation.Name = "statOrganisation"
        Me.statOrganisation.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statOrganisation.Size = New System.Drawing.Size(120, 20)
        Me.statOrganisation.TabIndex = 217
        Me.statOrganisation.Text = "Klub"
        '
        'statClan
        '
        Me.statClan.AutoEllipsis = True
        Me.statClan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statClan.Location = New System.Drawing.Point(15, 63)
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
        Me.PonistiToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.PonistiToolStripMenuItem.Name = "PonistiToolStripMenuItem"
        Me.PonistiToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.PonistiToolStripMenuItem.Text = "Poništi"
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
        Me.statNapomena.Location = New System.Drawing.Point(15, 222)
        Me.statNapomena.Name = "statNapomena"
        Me.statNapomena.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statNapomena.Size = New System.Drawing.Size(115, 20)
        Me.statNapomena.TabIndex = 18
        Me.statNapomena.Text = "xNapomena"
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
        Me.panMain.Size = New System.Drawing.Size(626, 377)
        Me.panMain.TabIndex = 0
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnPosjete)
        Me.Pan4.Controls.Add(Me.btnPrint)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(531, 0)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 377)
        Me.Pan4.TabIndex = 1
        '
        'btnPosjete
        '
        Me.btnPosjete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPosjete.Appearance = Appearance5
        Me.btnPosjete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPosjete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
        Me.btnPosjete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPosjete.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPosjete.Location = New System.Drawing.Point(3, 3)
        Me.btnPosjete.Name = "btnPosjete"
        Me.btnPosjete.Size = New System.Drawing.Size(86, 34)
        Me.btnPosjete.TabIndex = 3
        Me.btnPosjete.Text = "Davanja"
        Me.btnPosjete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPosjete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor2 = System.Drawing.Color.DarkGray
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrint.Appearance = Appearance6
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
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
        Me.btnPrint.Size = New System.Drawing.Size(86, 33)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "&Ispiši "
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.datDatumValjanostiLjecnicki)
        Me.pan1.Controls.Add(Me.neBrojDavanja)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.cmbStatus)
        Me.pan1.Controls.Add(Me.cmbDDK_PRIZNANJE)
        Me.pan1.Controls.Add(Me.statOptionOne)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.txtIskaznica_DDK)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.cmbKRV_RH)
        Me.pan1.Controls.Add(Me.cmb_KRV_GRUPA)
        Me.pan1.Controls.Add(Me.txtDescription)
        Me.pan1.Controls.Add(Me.lblContact)
        Me.pan1.Controls.Add(Me.lblCompany)
        Me.pan1.Controls.Add(Me.PictureBoxMAIN)
        Me.pan1.Controls.Add(Me.statCardNumber)
        Me.pan1.Controls.Add(Me.btnListContacts)
        Me.pan1.Controls.Add(Me.btnListComp)
        Me.pan1.Controls.Add(Me.statOrganisation)
        Me.pan1.Controls.Add(Me.statClan)
        Me.pan1.Controls.Add(Me.statNapomena)
        Me.pan1.Controls.Add(Me.txtBrojClanskeIskaznice)
        Me.pan1.Location = New System.Drawing.Point(0, -2)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(528, 379)
        Me.pan1.TabIndex = 0
        '
        'datDatumValjanostiLjecnicki
        '
        Me.datDatumValjanostiLjecnicki.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.LemonChiffon
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.datDatumValjanostiLjecnicki.Appearance = Appearance9
        Me.datDatumValjanostiLjecnicki.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.datDatumValjanostiLjecnicki.DateButtons.Add(DateButton1)
        Me.datDatumValjanostiLjecnicki.Location = New System.Drawing.Point(426, 171)
        Me.datDatumValjanostiLjecnicki.Name = "datDatumValjanostiLjecnicki"
        Me.datDatumValjanostiLjecnicki.NonAutoSizeHeight = 21
        Me.datDatumValjanostiLjecnicki.Size = New System.Drawing.Size(95, 21)
        Me.datDatumValjanostiLjecnicki.TabIndex = 414
        Me.datDatumValjanostiLjecnicki.Value = ""
        Me.datDatumValjanostiLjecnicki.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'neBrojDavanja
        '
        Me.neBrojDavanja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.LemonChiffon
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.neBrojDavanja.Appearance = Appearance10
        Me.neBrojDavanja.BackColor = System.Drawing.Color.LemonChiffon
        Me.neBrojDavanja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.neBrojDavanja.Location = New System.Drawing.Point(426, 140)
        Me.neBrojDavanja.MaxValue = 100000
        Me.neBrojDavanja.MinValue = 0
        Me.neBrojDavanja.Name = "neBrojDavanja"
        Me.neBrojDavanja.NullText = "0"
        Me.neBrojDavanja.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.neBrojDavanja.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.neBrojDavanja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.neBrojDavanja.Size = New System.Drawing.Size(94, 23)
        Me.neBrojDavanja.TabIndex = 413
        Me.neBrojDavanja.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 412
        Me.Label6.Text = "Status"
        '
        'cmbStatus
        '
        ValueListItem1.DataValue = "ValueListItem0"
        ValueListItem1.DisplayText = "AKTIVAN"
        ValueListItem2.DataValue = "ValueListItem1"
        ValueListItem2.DisplayText = "NEAKTIVAN"
        ValueListItem3.DataValue = "ValueListItem2"
        ValueListItem3.DisplayText = "UMRLI"
        Me.cmbStatus.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.cmbStatus.Location = New System.Drawing.Point(138, 88)
        Me.cmbStatus.MaxLength = 50
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(104, 21)
        Me.cmbStatus.TabIndex = 411
        '
        'cmbDDK_PRIZNANJE
        '
        ValueListItem4.DataValue = "ValueListItem0"
        ValueListItem4.DisplayText = "NE"
        ValueListItem5.DataValue = "ValueListItem1"
        ValueListItem5.DisplayText = "DA"
        Me.cmbDDK_PRIZNANJE.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem5})
        Me.cmbDDK_PRIZNANJE.Location = New System.Drawing.Point(138, 194)
        Me.cmbDDK_PRIZNANJE.MaxLength = 50
        Me.cmbDDK_PRIZNANJE.Name = "cmbDDK_PRIZNANJE"
        Me.cmbDDK_PRIZNANJE.Size = New System.Drawing.Size(104, 21)
        Me.cmbDDK_PRIZNANJE.TabIndex = 7
        '
        'statOptionOne
        '
        Me.statOptionOne.AutoEllipsis = True
        Me.statOptionOne.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statOptionOne.Location = New System.Drawing.Point(15, 191)
        Me.statOptionOne.Name = "statOptionOne"
        Me.statOptionOne.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statOptionOne.Size = New System.Drawing.Size(121, 26)
        Me.statOptionOne.TabIndex = 410
        Me.statOptionOne.Text = "Primio priznanje DDK"
        Me.statOptionOne.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(329, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.TabIndex = 408
        Me.Label4.Text = "Broj davanja"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(329, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(90, 35)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "Datum zadnjeg davanja"
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 405
        Me.Label3.Text = "Broj DDK iskaznice"
        '
        'txtIskaznica_DDK
        '
        Me.txtIskaznica_DDK.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtIskaznica_DDK.Location = New System.Drawing.Point(138, 165)
        Me.txtIskaznica_DDK.MaxLength = 70
        Me.txtIskaznica_DDK.Name = "txtIskaznica_DDK"
        Me.txtIskaznica_DDK.Size = New System.Drawing.Size(104, 23)
        Me.txtIskaznica_DDK.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 403
        Me.Label2.Text = "Krvna grupa"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 402
        Me.Label1.Text = "RH faktor"
        '
        'cmbKRV_RH
        '
        ValueListItem6.DataValue = "ValueListItem0"
        ValueListItem6.DisplayText = "POZ"
        ValueListItem7.DataValue = "ValueListItem1"
        ValueListItem7.DisplayText = "NEG"
        Me.cmbKRV_RH.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem7})
        Me.cmbKRV_RH.Location = New System.Drawing.Point(138, 140)
        Me.cmbKRV_RH.MaxLength = 50
        Me.cmbKRV_RH.Name = "cmbKRV_RH"
        Me.cmbKRV_RH.Size = New System.Drawing.Size(104, 21)
        Me.cmbKRV_RH.TabIndex = 5
        '
        'cmb_KRV_GRUPA
        '
        ValueListItem8.DataValue = "ValueListItem0"
        ValueListItem8.DisplayText = "A"
        ValueListItem9.DataValue = "ValueListItem1"
        ValueListItem9.DisplayText = "B"
        ValueListItem10.DataValue = "ValueListItem2"
        ValueListItem10.DisplayText = "AB"
        ValueListItem11.DataValue = "ValueListItem3"
        ValueListItem11.DisplayText = "0"
        Me.cmb_KRV_GRUPA.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11})
        Me.cmb_KRV_GRUPA.Location = New System.Drawing.Point(138, 113)
        Me.cmb_KRV_GRUPA.MaxLength = 50
        Me.cmb_KRV_GRUPA.Name = "cmb_KRV_GRUPA"
        Me.cmb_KRV_GRUPA.Size = New System.Drawing.Size(104, 21)
        Me.cmb_KRV_GRUPA.TabIndex = 4
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(138, 224)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(380, 147)
        Me.txtDescription.TabIndex = 8
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance11
        Me.lblContact.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblContact.Location = New System.Drawing.Point(138, 60)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(187, 23)
        Me.lblContact.TabIndex = 3
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCompany.Appearance = Appearance12
        Me.lblCompany.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblCompany.Location = New System.Drawing.Point(138, 33)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(187, 23)
        Me.lblCompany.TabIndex = 1
        '
        'PictureBoxMAIN
        '
        Me.PictureBoxMAIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxMAIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxMAIN.Image = My.Resources.Resources.NO_IMAGE
        Me.PictureBoxMAIN.Location = New System.Drawing.Point(361, 8)
        Me.PictureBoxMAIN.Name = "PictureBoxMAIN"
        Me.PictureBoxMAIN.Size = New System.Drawing.Size(160, 120)
        Me.PictureBoxMAIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMAIN.TabIndex = 321
        Me.PictureBoxMAIN.TabStop = False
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
        Me.pan2.Controls.Add(Me.btnEdit)
        Me.pan2.Controls.Add(Me.btnCancel)
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Location = New System.Drawing.Point(5, 388)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(625, 45)
        Me.pan2.TabIndex = 0
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.Image = My.Resources.Resources.edit
        Appearance13.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance13
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance14
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(426, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance15
        Me.btnEdit.Size = New System.Drawing.Size(94, 30)
        Me.btnEdit.TabIndex = 0
        Me.btnEdit.Text = "&Izmjeni"
        Me.btnEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEdit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Appearance16.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance16
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance17
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(526, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance18
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance19
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance20
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(526, 8)
        Me.btnClose.Name = "btnClose"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance21
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.Image = My.Resources.Resources.save
        Appearance22.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance22
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010QuickAccessToolbarButton
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance23
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(426, 7)
        Me.btnSave.Name = "btnSave"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance24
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
        'frm_MEM_ClanskaIskaznica_TELRETRA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(634, 439)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(650, 389)
        Me.Name = "frm_MEM_ClanskaIskaznica_TELRETRA"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "xČlanska iskaznica"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.Pan4.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.datDatumValjanostiLjecnicki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.neBrojDavanja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDDK_PRIZNANJE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIskaznica_DDK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKRV_RH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_KRV_GRUPA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBrojClanskeIskaznice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents statCardNumber As System.Windows.Forms.Label
    Friend WithEvents statNapomena As System.Windows.Forms.Label
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statOrganisation As System.Windows.Forms.Label
    Friend WithEvents statClan As System.Windows.Forms.Label
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnEdit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PonistiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBoxMAIN As System.Windows.Forms.PictureBox
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents btnPosjete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtBrojClanskeIskaznice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIskaznica_DDK As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKRV_RH As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmb_KRV_GRUPA As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents statOptionOne As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbDDK_PRIZNANJE As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents neBrojDavanja As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents datDatumValjanostiLjecnicki As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
End Class
