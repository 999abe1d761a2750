<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MEM_ClanskaIskaznica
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MEM_ClanskaIskaznica))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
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
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.statOrganisation = New System.Windows.Forms.Label()
        Me.statClan = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PonistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.statDateValidity = New System.Windows.Forms.Label()
        Me.statCardNumber = New System.Windows.Forms.Label()
        Me.statNapomena = New System.Windows.Forms.Label()
        Me.statVrsta = New System.Windows.Forms.Label()
        Me.datDatumValjanosti = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.cbActive = New System.Windows.Forms.CheckBox()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.btnSync = New Infragistics.Win.Misc.UltraButton()
        Me.btnLoyalty = New Infragistics.Win.Misc.UltraButton()
        Me.btnHistory = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnPosjete = New Infragistics.Win.Misc.UltraButton()
        Me.btnBill = New Infragistics.Win.Misc.UltraButton()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMobitel = New Infragistics.Win.Misc.UltraLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.panISAPI = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UltraCalendarCombo2 = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.panRenvoria = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.datDatumValjanosti_SINC = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.datDatumValjanosti_Renvoria_app = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.lblClanarinaTip = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.PictureBoxMAIN = New System.Windows.Forms.PictureBox()
        Me.statActivity = New System.Windows.Forms.Label()
        Me.btnListClanarinaTip = New Infragistics.Win.Misc.UltraButton()
        Me.lblActive = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBrojClanskeIskaznice = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New Infragistics.Win.Misc.UltraButton()
        Me.tt_INFO = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        Me.Pan4.SuspendLayout()
        Me.pan3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panISAPI.SuspendLayout()
        CType(Me.UltraCalendarCombo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRenvoria.SuspendLayout()
        CType(Me.datDatumValjanosti_SINC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datDatumValjanosti_Renvoria_app, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBrojClanskeIskaznice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Resources.find2
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance3
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance8
        Me.btnListContacts.Location = New System.Drawing.Point(330, 58)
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
        Appearance1.Image = My.Resources.Resources.find2
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance1
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance2
        Me.btnListComp.Location = New System.Drawing.Point(330, 33)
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
        'statDateValidity
        '
        Me.statDateValidity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statDateValidity.Location = New System.Drawing.Point(15, 141)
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
        Me.statNapomena.Location = New System.Drawing.Point(15, 168)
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
        Me.statVrsta.Location = New System.Drawing.Point(15, 113)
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
        Appearance4.BackColor = System.Drawing.Color.LemonChiffon
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.datDatumValjanosti.Appearance = Appearance4
        Me.datDatumValjanosti.BackColor = System.Drawing.Color.LemonChiffon
        DateButton1.Caption = "Danas"
        Me.datDatumValjanosti.DateButtons.Add(DateButton1)
        Me.datDatumValjanosti.Location = New System.Drawing.Point(138, 141)
        Me.datDatumValjanosti.Name = "datDatumValjanosti"
        Me.datDatumValjanosti.NonAutoSizeHeight = 21
        Me.datDatumValjanosti.Size = New System.Drawing.Size(191, 21)
        Me.datDatumValjanosti.TabIndex = 4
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
        Me.cbActive.Location = New System.Drawing.Point(138, 289)
        Me.cbActive.Name = "cbActive"
        Me.cbActive.Size = New System.Drawing.Size(15, 14)
        Me.cbActive.TabIndex = 6
        Me.cbActive.UseVisualStyleBackColor = True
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
        Me.panMain.Size = New System.Drawing.Size(626, 445)
        Me.panMain.TabIndex = 0
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnSync)
        Me.Pan4.Controls.Add(Me.btnLoyalty)
        Me.Pan4.Controls.Add(Me.btnHistory)
        Me.Pan4.Controls.Add(Me.btnPrint)
        Me.Pan4.Controls.Add(Me.btnPosjete)
        Me.Pan4.Controls.Add(Me.btnBill)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(531, 0)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 445)
        Me.Pan4.TabIndex = 1
        '
        'btnSync
        '
        Me.btnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor2 = System.Drawing.Color.DarkGray
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSync.Appearance = Appearance6
        Me.btnSync.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSync.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSync.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSync.HotTrackAppearance = Appearance7
        Me.btnSync.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnSync.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSync.Location = New System.Drawing.Point(3, 408)
        Me.btnSync.Name = "btnSync"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSync.PressedAppearance = Appearance9
        Me.btnSync.Size = New System.Drawing.Size(86, 34)
        Me.btnSync.TabIndex = 40
        Me.btnSync.Text = "Osvježi"
        Me.btnSync.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSync.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLoyalty
        '
        Me.btnLoyalty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnLoyalty.Appearance = Appearance10
        Me.btnLoyalty.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLoyalty.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnLoyalty.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoyalty.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnLoyalty.Location = New System.Drawing.Point(3, 173)
        Me.btnLoyalty.Name = "btnLoyalty"
        Me.btnLoyalty.Size = New System.Drawing.Size(86, 34)
        Me.btnLoyalty.TabIndex = 4
        Me.btnLoyalty.Text = "Loyalty"
        Me.btnLoyalty.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnLoyalty.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnHistory
        '
        Me.btnHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor2 = System.Drawing.Color.DarkGray
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = My.Resources.Resources.History
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnHistory.Appearance = Appearance11
        Me.btnHistory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnHistory.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnHistory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHistory.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnHistory.HotTrackAppearance = Appearance12
        Me.btnHistory.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnHistory.Location = New System.Drawing.Point(3, 4)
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
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor2 = System.Drawing.Color.DarkGray
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.Image = resources.GetObject("Appearance10.Image")
        Appearance14.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPrint.Appearance = Appearance14
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance15
        Me.btnPrint.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrint.Location = New System.Drawing.Point(3, 39)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPrint.PressedAppearance = Appearance16
        Me.btnPrint.Size = New System.Drawing.Size(86, 33)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "&Ispiši "
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPosjete
        '
        Me.btnPosjete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnPosjete.Appearance = Appearance17
        Me.btnPosjete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPosjete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPosjete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPosjete.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPosjete.Location = New System.Drawing.Point(3, 110)
        Me.btnPosjete.Name = "btnPosjete"
        Me.btnPosjete.Size = New System.Drawing.Size(86, 34)
        Me.btnPosjete.TabIndex = 3
        Me.btnPosjete.Text = "Posjete"
        Me.btnPosjete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPosjete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBill
        '
        Me.btnBill.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnBill.Appearance = Appearance18
        Me.btnBill.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBill.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnBill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBill.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnBill.Location = New System.Drawing.Point(3, 74)
        Me.btnBill.Name = "btnBill"
        Me.btnBill.Size = New System.Drawing.Size(86, 34)
        Me.btnBill.TabIndex = 2
        Me.btnBill.Text = "Računi"
        Me.btnBill.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBill.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan3
        '
        Me.pan3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.Label2)
        Me.pan3.Controls.Add(Me.lblMobitel)
        Me.pan3.Controls.Add(Me.GroupBox1)
        Me.pan3.Controls.Add(Me.txtDescription)
        Me.pan3.Controls.Add(Me.lblContact)
        Me.pan3.Controls.Add(Me.lblClanarinaTip)
        Me.pan3.Controls.Add(Me.lblCompany)
        Me.pan3.Controls.Add(Me.PictureBoxMAIN)
        Me.pan3.Controls.Add(Me.statActivity)
        Me.pan3.Controls.Add(Me.btnListClanarinaTip)
        Me.pan3.Controls.Add(Me.statCardNumber)
        Me.pan3.Controls.Add(Me.btnListContacts)
        Me.pan3.Controls.Add(Me.btnListComp)
        Me.pan3.Controls.Add(Me.statOrganisation)
        Me.pan3.Controls.Add(Me.statClan)
        Me.pan3.Controls.Add(Me.statDateValidity)
        Me.pan3.Controls.Add(Me.statNapomena)
        Me.pan3.Controls.Add(Me.statVrsta)
        Me.pan3.Controls.Add(Me.cbActive)
        Me.pan3.Controls.Add(Me.datDatumValjanosti)
        Me.pan3.Controls.Add(Me.lblActive)
        Me.pan3.Controls.Add(Me.txtBrojClanskeIskaznice)
        Me.pan3.Location = New System.Drawing.Point(0, -2)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(528, 447)
        Me.pan3.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 371
        Me.Label2.Text = "Mobitel"
        '
        'lblMobitel
        '
        Me.lblMobitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblMobitel.Appearance = Appearance5
        Me.lblMobitel.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblMobitel.Location = New System.Drawing.Point(138, 84)
        Me.lblMobitel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMobitel.Name = "lblMobitel"
        Me.lblMobitel.Size = New System.Drawing.Size(187, 25)
        Me.lblMobitel.TabIndex = 370
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.panRenvoria)
        Me.GroupBox1.Controls.Add(Me.panISAPI)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 319)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(516, 125)
        Me.GroupBox1.TabIndex = 369
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sinkronizacija"
        '
        'panISAPI
        '
        Me.panISAPI.Controls.Add(Me.Label5)
        Me.panISAPI.Controls.Add(Me.UltraCalendarCombo2)
        Me.panISAPI.Location = New System.Drawing.Point(8, 13)
        Me.panISAPI.Name = "panISAPI"
        Me.panISAPI.Size = New System.Drawing.Size(502, 87)
        Me.panISAPI.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(195, 20)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Datum sinkronizacije:"
        '
        'UltraCalendarCombo2
        '
        Me.UltraCalendarCombo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.LemonChiffon
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.UltraCalendarCombo2.Appearance = Appearance19
        Me.UltraCalendarCombo2.BackColor = System.Drawing.Color.LemonChiffon
        DateButton2.Caption = "Danas"
        Me.UltraCalendarCombo2.DateButtons.Add(DateButton2)
        Me.UltraCalendarCombo2.Location = New System.Drawing.Point(230, 21)
        Me.UltraCalendarCombo2.Name = "UltraCalendarCombo2"
        Me.UltraCalendarCombo2.NonAutoSizeHeight = 21
        Me.UltraCalendarCombo2.Size = New System.Drawing.Size(258, 21)
        Me.UltraCalendarCombo2.TabIndex = 41
        Me.UltraCalendarCombo2.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.UltraCalendarCombo2.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'panRenvoria
        '
        Me.panRenvoria.Controls.Add(Me.Label1)
        Me.panRenvoria.Controls.Add(Me.Label3)
        Me.panRenvoria.Controls.Add(Me.datDatumValjanosti_SINC)
        Me.panRenvoria.Controls.Add(Me.datDatumValjanosti_Renvoria_app)
        Me.panRenvoria.Location = New System.Drawing.Point(6, 16)
        Me.panRenvoria.Name = "panRenvoria"
        Me.panRenvoria.Size = New System.Drawing.Size(502, 87)
        Me.panRenvoria.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(195, 20)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Datum valjanosti  SNACK"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(195, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Datum valjanosti  RENVORIA APP"
        '
        'datDatumValjanosti_SINC
        '
        Me.datDatumValjanosti_SINC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.LemonChiffon
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.ForeColor = System.Drawing.Color.Black
        Me.datDatumValjanosti_SINC.Appearance = Appearance20
        Me.datDatumValjanosti_SINC.BackColor = System.Drawing.Color.LemonChiffon
        DateButton3.Caption = "Danas"
        Me.datDatumValjanosti_SINC.DateButtons.Add(DateButton3)
        Me.datDatumValjanosti_SINC.Location = New System.Drawing.Point(230, 18)
        Me.datDatumValjanosti_SINC.Name = "datDatumValjanosti_SINC"
        Me.datDatumValjanosti_SINC.NonAutoSizeHeight = 21
        Me.datDatumValjanosti_SINC.Size = New System.Drawing.Size(258, 21)
        Me.datDatumValjanosti_SINC.TabIndex = 38
        Me.datDatumValjanosti_SINC.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumValjanosti_SINC.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'datDatumValjanosti_Renvoria_app
        '
        Me.datDatumValjanosti_Renvoria_app.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.LemonChiffon
        Appearance21.FontData.BoldAsString = "False"
        Appearance21.ForeColor = System.Drawing.Color.Black
        Me.datDatumValjanosti_Renvoria_app.Appearance = Appearance21
        Me.datDatumValjanosti_Renvoria_app.BackColor = System.Drawing.Color.LemonChiffon
        DateButton4.Caption = "Danas"
        Me.datDatumValjanosti_Renvoria_app.DateButtons.Add(DateButton4)
        Me.datDatumValjanosti_Renvoria_app.Location = New System.Drawing.Point(230, 45)
        Me.datDatumValjanosti_Renvoria_app.Name = "datDatumValjanosti_Renvoria_app"
        Me.datDatumValjanosti_Renvoria_app.NonAutoSizeHeight = 21
        Me.datDatumValjanosti_Renvoria_app.Size = New System.Drawing.Size(258, 21)
        Me.datDatumValjanosti_Renvoria_app.TabIndex = 41
        Me.datDatumValjanosti_Renvoria_app.Value = New Date(2009, 2, 11, 0, 0, 0, 0)
        Me.datDatumValjanosti_Renvoria_app.YearScrollButtonsVisible = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(141, 168)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(382, 107)
        Me.txtDescription.TabIndex = 5
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblContact.Appearance = Appearance22
        Me.lblContact.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblContact.Location = New System.Drawing.Point(138, 57)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(187, 25)
        Me.lblContact.TabIndex = 368
        '
        'lblClanarinaTip
        '
        Me.lblClanarinaTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblClanarinaTip.Appearance = Appearance23
        Me.lblClanarinaTip.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblClanarinaTip.Location = New System.Drawing.Point(138, 112)
        Me.lblClanarinaTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Size = New System.Drawing.Size(187, 23)
        Me.lblClanarinaTip.TabIndex = 367
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCompany.Appearance = Appearance24
        Me.lblCompany.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblCompany.Location = New System.Drawing.Point(138, 32)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(187, 23)
        Me.lblCompany.TabIndex = 365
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
        'statActivity
        '
        Me.statActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.statActivity.AutoEllipsis = True
        Me.statActivity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.statActivity.Location = New System.Drawing.Point(15, 287)
        Me.statActivity.Name = "statActivity"
        Me.statActivity.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.statActivity.Size = New System.Drawing.Size(120, 23)
        Me.statActivity.TabIndex = 229
        Me.statActivity.Text = "xAktivna"
        '
        'btnListClanarinaTip
        '
        Me.btnListClanarinaTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.Image = My.Resources.Resources.find2
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListClanarinaTip.Appearance = Appearance25
        Me.btnListClanarinaTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListClanarinaTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListClanarinaTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListClanarinaTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.HotTrackAppearance = Appearance26
        Me.btnListClanarinaTip.Location = New System.Drawing.Point(330, 112)
        Me.btnListClanarinaTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListClanarinaTip.Name = "btnListClanarinaTip"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.PressedAppearance = Appearance27
        Me.btnListClanarinaTip.ShowOutline = False
        Me.btnListClanarinaTip.Size = New System.Drawing.Size(26, 24)
        Me.btnListClanarinaTip.TabIndex = 3
        Me.btnListClanarinaTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListClanarinaTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblActive
        '
        Me.lblActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance28.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblActive.Appearance = Appearance28
        Me.lblActive.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lblActive.Location = New System.Drawing.Point(138, 287)
        Me.lblActive.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(72, 26)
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
        Me.pan2.Location = New System.Drawing.Point(5, 456)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(625, 45)
        Me.pan2.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor2 = System.Drawing.Color.DarkGray
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.Image = resources.GetObject("Appearance24.Image")
        Appearance29.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnCancel.Appearance = Appearance29
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance30
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(526, 7)
        Me.btnCancel.Name = "btnCancel"
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance31
        Me.btnCancel.Size = New System.Drawing.Size(94, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor2 = System.Drawing.Color.DarkGray
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance32
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance33
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(526, 8)
        Me.btnClose.Name = "btnClose"
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance34
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance35.BackColor2 = System.Drawing.Color.DarkGray
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.Image = My.Resources.Resources.save
        Appearance35.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnSave.Appearance = Appearance35
        Me.btnSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.HotTrackAppearance = Appearance36
        Me.btnSave.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnSave.Location = New System.Drawing.Point(426, 7)
        Me.btnSave.Name = "btnSave"
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.PressedAppearance = Appearance37
        Me.btnSave.Size = New System.Drawing.Size(94, 30)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Spremi"
        Me.btnSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSave.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.BackColor2 = System.Drawing.Color.DarkGray
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.Image = My.Resources.Resources.edit
        Appearance38.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        Me.btnEdit.Appearance = Appearance38
        Me.btnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnEdit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.HotTrackAppearance = Appearance39
        Me.btnEdit.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnEdit.Location = New System.Drawing.Point(426, 7)
        Me.btnEdit.Name = "btnEdit"
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEdit.PressedAppearance = Appearance40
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
        'frm_MEM_ClanskaIskaznica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(634, 507)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(650, 389)
        Me.Name = "frm_MEM_ClanskaIskaznica"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "xČlanska iskaznica"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.datDatumValjanosti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        Me.Pan4.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.pan3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.panISAPI.ResumeLayout(False)
        Me.panISAPI.PerformLayout()
        CType(Me.UltraCalendarCombo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRenvoria.ResumeLayout(False)
        Me.panRenvoria.PerformLayout()
        CType(Me.datDatumValjanosti_SINC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datDatumValjanosti_Renvoria_app, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBrojClanskeIskaznice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents statCardNumber As System.Windows.Forms.Label
    Friend WithEvents statNapomena As System.Windows.Forms.Label
    Friend WithEvents statVrsta As System.Windows.Forms.Label
    Friend WithEvents statDateValidity As System.Windows.Forms.Label
    Friend WithEvents datDatumValjanosti As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents statOrganisation As System.Windows.Forms.Label
    Friend WithEvents statClan As System.Windows.Forms.Label
    Friend WithEvents cbActive As System.Windows.Forms.CheckBox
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
    Friend WithEvents btnHistory As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PonistiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents statActivity As System.Windows.Forms.Label
    Friend WithEvents PictureBoxMAIN As System.Windows.Forms.PictureBox
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblClanarinaTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblActive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnBill As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tt_INFO As System.Windows.Forms.ToolTip
    Friend WithEvents btnPosjete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtBrojClanskeIskaznice As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents datDatumValjanosti_SINC As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnSync As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnLoyalty As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMobitel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents datDatumValjanosti_Renvoria_app As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents panISAPI As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarCombo2 As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents panRenvoria As System.Windows.Forms.Panel

End Class
