Imports DRATATO.Entiteti
Imports Infragistics.Win
Partial Class frm_POS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_POS))
        Dim Appearance1 As Appearance = New Appearance()
        Dim Appearance2 As Appearance = New Appearance()
        Dim Appearance3 As Appearance = New Appearance()
        Dim Appearance4 As Appearance = New Appearance()
        Dim Appearance5 As Appearance = New Appearance()
        Dim Appearance6 As Appearance = New Appearance()
        Dim Appearance7 As Appearance = New Appearance()
        Dim Appearance8 As Appearance = New Appearance()
        Dim Appearance9 As Appearance = New Appearance()
        Dim Appearance10 As Appearance = New Appearance()
        Dim Appearance11 As Appearance = New Appearance()
        Dim Appearance12 As Appearance = New Appearance()
        Dim Appearance13 As Appearance = New Appearance()
        Dim Appearance14 As Appearance = New Appearance()
        Dim Appearance15 As Appearance = New Appearance()
        Dim Appearance16 As Appearance = New Appearance()
        Dim Appearance17 As Appearance = New Appearance()
        Dim Appearance18 As Appearance = New Appearance()
        Dim Appearance19 As Appearance = New Appearance()
        Dim Appearance20 As Appearance = New Appearance()
        Dim Appearance21 As Appearance = New Appearance()
        Dim Appearance22 As Appearance = New Appearance()
        Dim Appearance23 As Appearance = New Appearance()
        Dim Appearance24 As Appearance = New Appearance()
        Dim Appearance25 As Appearance = New Appearance()
        Dim Appearance26 As Appearance = New Appearance()
        Dim Appearance27 As Appearance = New Appearance()
        Dim Appearance28 As Appearance = New Appearance()
        Dim Appearance29 As Appearance = New Appearance()
        Dim Appearance30 As Appearance = New Appearance()
        Dim Appearance37 As Appearance = New Appearance()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnSO_List = New Infragistics.Win.Misc.UltraButton()
        Me.btnSaveStavke = New Infragistics.Win.Misc.UltraButton()
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton()
        Me.lblUnfiscal = New System.Windows.Forms.Label()
        Me.btnBlagajna = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnDiscount = New Infragistics.Win.Misc.UltraButton()
        Me.btnBillList = New Infragistics.Win.Misc.UltraButton()
        Me.btnKontakt = New Infragistics.Win.Misc.UltraButton()
        Me.btnMembership = New Infragistics.Win.Misc.UltraButton()
        Me.btnParagon = New Infragistics.Win.Misc.UltraButton()
        Me.btnNapomena = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_NivoCijena = New System.Windows.Forms.Label()
        Me.lblSkladiste = New System.Windows.Forms.Label()
        Me.lbl_nap_posl_prostor_settings = New System.Windows.Forms.Label()
        Me.lbl_nap_uredaj_settings = New System.Windows.Forms.Label()
        Me.lbl_certifikat_settings = New System.Windows.Forms.Label()
        Me.lbl_fiskalizacija_settings = New System.Windows.Forms.Label()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.btnArtikli = New Infragistics.Win.Misc.UltraButton()
        Me.btnNP = New Infragistics.Win.Misc.UltraButton()
        Me.btnR1 = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_Time = New System.Windows.Forms.Label()
        Me.lbl_date = New System.Windows.Forms.Label()
        Me.btnUsluge = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_Maloprodaja_Name = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnDeleteAll = New Infragistics.Win.Misc.UltraButton()
        Me.btnNapojnice = New Infragistics.Win.Misc.UltraButton()
        Me.btnKontrolniCentar = New Infragistics.Win.Misc.UltraButton()
        Me.btnLogin = New Infragistics.Win.Misc.UltraButton()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.btnPP = New Infragistics.Win.Misc.UltraButton()
        Me.btnLadica = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Zakljucak = New Infragistics.Win.Misc.UltraButton()
        Me.Panel_Iznos = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblMembershipCard = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPaymentType = New System.Windows.Forms.Label()
        Me.lbl_discount = New System.Windows.Forms.Label()
        Me.lbl_discount_stat = New System.Windows.Forms.Label()
        Me.lbl_iznos_bez_popusta_static = New System.Windows.Forms.Label()
        Me.lbl_Price_BezPopusta = New System.Windows.Forms.Label()
        Me.lbl_napomena = New System.Windows.Forms.Label()
        Me.lblPDV = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblPovratnaNaknada = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.bwUnsigned = New System.ComponentModel.BackgroundWorker()
        Me.TimerUnsigned = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTime = New System.Windows.Forms.Timer(Me.components)
        Me.cmsCoppy.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan3.SuspendLayout()
        Me.Panel_Iznos.SuspendLayout()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsCoppy
        '
        Me.cmsCoppy.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem})
        Me.cmsCoppy.Name = "ContextMenuStrip1"
        Me.cmsCoppy.Size = New System.Drawing.Size(116, 30)
        Me.cmsCoppy.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(116, 56)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(115, 26)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnSO_List)
        Me.pan1.Controls.Add(Me.btnSaveStavke)
        Me.pan1.Controls.Add(Me.btnRUC)
        Me.pan1.Controls.Add(Me.lblUnfiscal)
        Me.pan1.Controls.Add(Me.btnBlagajna)
        Me.pan1.Controls.Add(Me.btnPrint)
        Me.pan1.Controls.Add(Me.btnDiscount)
        Me.pan1.Controls.Add(Me.btnBillList)
        Me.pan1.Controls.Add(Me.btnKontakt)
        Me.pan1.Controls.Add(Me.btnMembership)
        Me.pan1.Controls.Add(Me.btnParagon)
        Me.pan1.Controls.Add(Me.btnNapomena)
        Me.pan1.Controls.Add(Me.lbl_NivoCijena)
        Me.pan1.Controls.Add(Me.lblSkladiste)
        Me.pan1.Controls.Add(Me.lbl_nap_posl_prostor_settings)
        Me.pan1.Controls.Add(Me.lbl_nap_uredaj_settings)
        Me.pan1.Controls.Add(Me.lbl_certifikat_settings)
        Me.pan1.Controls.Add(Me.lbl_fiskalizacija_settings)
        Me.pan1.Controls.Add(Me.btnGridSettings)
        Me.pan1.Controls.Add(Me.btnArtikli)
        Me.pan1.Controls.Add(Me.btnNP)
        Me.pan1.Controls.Add(Me.btnR1)
        Me.pan1.Controls.Add(Me.lbl_Time)
        Me.pan1.Controls.Add(Me.lbl_date)
        Me.pan1.Controls.Add(Me.btnUsluge)
        Me.pan1.Controls.Add(Me.lbl_Maloprodaja_Name)
        Me.pan1.Controls.Add(Me.PictureBox1)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(973, 251)
        Me.pan1.TabIndex = 1
        '
        'btnSO_List
        '
        Me.btnSO_List.AcceptsFocus = False
        Me.btnSO_List.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.Black
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.btnSO_List.Appearance = Appearance1
        Me.btnSO_List.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnSO_List.Location = New System.Drawing.Point(712, 197)
        Me.btnSO_List.Name = "btnSO_List"
        Me.btnSO_List.ShowOutline = False
        Me.btnSO_List.Size = New System.Drawing.Size(95, 43)
        Me.btnSO_List.TabIndex = 335
        Me.btnSO_List.Text = "PRODAJNI NALOZI"
        Me.btnSO_List.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSaveStavke
        '
        Me.btnSaveStavke.AcceptsFocus = False
        Me.btnSaveStavke.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = My.Resources.Resources.btn_SAVE_ITEMS
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.btnSaveStavke.Appearance = Appearance2
        Me.btnSaveStavke.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveStavke.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSaveStavke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveStavke.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSaveStavke.HotTrackAppearance = Appearance20
        Me.btnSaveStavke.Location = New System.Drawing.Point(908, 167)
        Me.btnSaveStavke.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSaveStavke.Name = "btnSaveStavke"
        Me.btnSaveStavke.ShowOutline = False
        Me.btnSaveStavke.Size = New System.Drawing.Size(26, 24)
        Me.btnSaveStavke.TabIndex = 334
        Me.btnSaveStavke.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSaveStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRUC
        '
        Me.btnRUC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRUC.Appearance = Appearance21
        Me.btnRUC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRUC.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnRUC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRUC.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRUC.HotTrackAppearance = Appearance22
        Me.btnRUC.Location = New System.Drawing.Point(936, 94)
        Me.btnRUC.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRUC.Name = "btnRUC"
        Me.btnRUC.ShowOutline = False
        Me.btnRUC.Size = New System.Drawing.Size(34, 24)
        Me.btnRUC.TabIndex = 333
        Me.btnRUC.Text = "RUC"
        Me.btnRUC.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnRUC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblUnfiscal
        '
        Me.lblUnfiscal.AutoEllipsis = True
        Me.lblUnfiscal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUnfiscal.ForeColor = System.Drawing.Color.White
        Me.lblUnfiscal.Location = New System.Drawing.Point(6, 61)
        Me.lblUnfiscal.Name = "lblUnfiscal"
        Me.lblUnfiscal.Size = New System.Drawing.Size(367, 16)
        Me.lblUnfiscal.TabIndex = 221
        Me.lblUnfiscal.Text = "X Broj nefiskaliziranih računa:  - "
        Me.lblUnfiscal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBlagajna
        '
        Me.btnBlagajna.AcceptsFocus = False
        Me.btnBlagajna.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = My.Resources.Resources.BLAGAJNA
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.btnBlagajna.Appearance = Appearance3
        Me.btnBlagajna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBlagajna.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnBlagajna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBlagajna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnBlagajna.HotTrackAppearance = Appearance4
        Me.btnBlagajna.Location = New System.Drawing.Point(944, 118)
        Me.btnBlagajna.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBlagajna.Name = "btnBlagajna"
        Me.btnBlagajna.ShowOutline = False
        Me.btnBlagajna.Size = New System.Drawing.Size(26, 24)
        Me.btnBlagajna.TabIndex = 220
        Me.btnBlagajna.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBlagajna.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrint
        '
        Me.btnPrint.AcceptsFocus = False
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnPrint.Appearance = Appearance5
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnPrint.HotTrackAppearance = Appearance16
        Me.btnPrint.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnPrint.Location = New System.Drawing.Point(944, 142)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.ShowOutline = False
        Me.btnPrint.Size = New System.Drawing.Size(26, 24)
        Me.btnPrint.TabIndex = 219
        Me.btnPrint.Text = "X"
        Me.btnPrint.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrint.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDiscount
        '
        Me.btnDiscount.AcceptsFocus = False
        Me.btnDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.Image = My.Resources.Resources.POPUST
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDiscount.Appearance = Appearance6
        Me.btnDiscount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDiscount.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnDiscount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDiscount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnDiscount.HotTrackAppearance = Appearance17
        Me.btnDiscount.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDiscount.Location = New System.Drawing.Point(944, 167)
        Me.btnDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.ShowOutline = False
        Me.btnDiscount.Size = New System.Drawing.Size(26, 24)
        Me.btnDiscount.TabIndex = 217
        Me.btnDiscount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDiscount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBillList
        '
        Me.btnBillList.AcceptsFocus = False
        Me.btnBillList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = My.Resources.Resources.BILL_LAST
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnBillList.Appearance = Appearance7
        Me.btnBillList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBillList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnBillList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBillList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnBillList.HotTrackAppearance = Appearance18
        Me.btnBillList.Location = New System.Drawing.Point(944, 192)
        Me.btnBillList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBillList.Name = "btnBillList"
        Me.btnBillList.ShowOutline = False
        Me.btnBillList.Size = New System.Drawing.Size(26, 24)
        Me.btnBillList.TabIndex = 216
        Me.btnBillList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBillList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKontakt
        '
        Me.btnKontakt.AcceptsFocus = False
        Me.btnKontakt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.Black
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.btnKontakt.Appearance = Appearance8
        Me.btnKontakt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnKontakt.Location = New System.Drawing.Point(203, 197)
        Me.btnKontakt.Name = "btnKontakt"
        Me.btnKontakt.ShowOutline = False
        Me.btnKontakt.Size = New System.Drawing.Size(95, 43)
        Me.btnKontakt.TabIndex = 215
        Me.btnKontakt.Text = "KONTAKT OSOBA (F7)"
        Me.btnKontakt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnMembership
        '
        Me.btnMembership.AcceptsFocus = False
        Me.btnMembership.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.Black
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.btnMembership.Appearance = Appearance9
        Me.btnMembership.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnMembership.Location = New System.Drawing.Point(812, 197)
        Me.btnMembership.Name = "btnMembership"
        Me.btnMembership.ShowOutline = False
        Me.btnMembership.Size = New System.Drawing.Size(95, 43)
        Me.btnMembership.TabIndex = 214
        Me.btnMembership.Text = "ČLANSKE ISKAZNICE"
        Me.btnMembership.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnParagon
        '
        Me.btnParagon.AcceptsFocus = False
        Me.btnParagon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.Black
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.btnParagon.Appearance = Appearance10
        Me.btnParagon.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnParagon.Location = New System.Drawing.Point(512, 197)
        Me.btnParagon.Name = "btnParagon"
        Me.btnParagon.ShowOutline = False
        Me.btnParagon.Size = New System.Drawing.Size(95, 43)
        Me.btnParagon.TabIndex = 212
        Me.btnParagon.Text = "PARAGON"
        Me.btnParagon.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnNapomena
        '
        Me.btnNapomena.AcceptsFocus = False
        Me.btnNapomena.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.Black
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.btnNapomena.Appearance = Appearance11
        Me.btnNapomena.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNapomena.Location = New System.Drawing.Point(412, 197)
        Me.btnNapomena.Name = "btnNapomena"
        Me.btnNapomena.ShowOutline = False
        Me.btnNapomena.Size = New System.Drawing.Size(95, 43)
        Me.btnNapomena.TabIndex = 211
        Me.btnNapomena.Text = "NAPOMENA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F9)"
        Me.btnNapomena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_NivoCijena
        '
        Me.lbl_NivoCijena.AutoEllipsis = True
        Me.lbl_NivoCijena.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_NivoCijena.ForeColor = System.Drawing.Color.White
        Me.lbl_NivoCijena.Location = New System.Drawing.Point(189, 44)
        Me.lbl_NivoCijena.Name = "lbl_NivoCijena"
        Me.lbl_NivoCijena.Size = New System.Drawing.Size(195, 16)
        Me.lbl_NivoCijena.TabIndex = 210
        Me.lbl_NivoCijena.Text = "X Nivo cijena: Nivo 1"
        Me.lbl_NivoCijena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkladiste
        '
        Me.lblSkladiste.AutoEllipsis = True
        Me.lblSkladiste.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSkladiste.ForeColor = System.Drawing.Color.White
        Me.lblSkladiste.Location = New System.Drawing.Point(6, 44)
        Me.lblSkladiste.Name = "lblSkladiste"
        Me.lblSkladiste.Size = New System.Drawing.Size(182, 16)
        Me.lblSkladiste.TabIndex = 209
        Me.lblSkladiste.Text = "X Skladiste:  - "
        Me.lblSkladiste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nap_posl_prostor_settings
        '
        Me.lbl_nap_posl_prostor_settings.AutoEllipsis = True
        Me.lbl_nap_posl_prostor_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nap_posl_prostor_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_nap_posl_prostor_settings.Location = New System.Drawing.Point(189, 26)
        Me.lbl_nap_posl_prostor_settings.Name = "lbl_nap_posl_prostor_settings"
        Me.lbl_nap_posl_prostor_settings.Size = New System.Drawing.Size(195, 16)
        Me.lbl_nap_posl_prostor_settings.TabIndex = 207
        Me.lbl_nap_posl_prostor_settings.Text = "X Posl.Prostor: Poslovnica 1"
        Me.lbl_nap_posl_prostor_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nap_uredaj_settings
        '
        Me.lbl_nap_uredaj_settings.AutoEllipsis = True
        Me.lbl_nap_uredaj_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nap_uredaj_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_nap_uredaj_settings.Location = New System.Drawing.Point(189, 9)
        Me.lbl_nap_uredaj_settings.Name = "lbl_nap_uredaj_settings"
        Me.lbl_nap_uredaj_settings.Size = New System.Drawing.Size(195, 16)
        Me.lbl_nap_uredaj_settings.TabIndex = 206
        Me.lbl_nap_uredaj_settings.Text = "X Nap.uređaj: 123     Slij: P"
        Me.lbl_nap_uredaj_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_certifikat_settings
        '
        Me.lbl_certifikat_settings.AutoEllipsis = True
        Me.lbl_certifikat_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_certifikat_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_certifikat_settings.Location = New System.Drawing.Point(6, 26)
        Me.lbl_certifikat_settings.Name = "lbl_certifikat_settings"
        Me.lbl_certifikat_settings.Size = New System.Drawing.Size(182, 16)
        Me.lbl_certifikat_settings.TabIndex = 205
        Me.lbl_certifikat_settings.Text = "X Certifikat: Greška DEMO"
        Me.lbl_certifikat_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_fiskalizacija_settings
        '
        Me.lbl_fiskalizacija_settings.AutoEllipsis = True
        Me.lbl_fiskalizacija_settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_fiskalizacija_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_fiskalizacija_settings.Location = New System.Drawing.Point(6, 9)
        Me.lbl_fiskalizacija_settings.Name = "lbl_fiskalizacija_settings"
        Me.lbl_fiskalizacija_settings.Size = New System.Drawing.Size(182, 16)
        Me.lbl_fiskalizacija_settings.TabIndex = 204
        Me.lbl_fiskalizacija_settings.Text = "X Fiskalizacija: DA  DEMO"
        Me.lbl_fiskalizacija_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGridSettings
        '
        Me.btnGridSettings.AcceptsFocus = False
        Me.btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.Image = My.Resources.Resources.Settings
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance12
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance23
        Me.btnGridSettings.Location = New System.Drawing.Point(944, 216)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(26, 24)
        Me.btnGridSettings.TabIndex = 7
        Me.btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArtikli
        '
        Me.btnArtikli.AcceptsFocus = False
        Me.btnArtikli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.Black
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.btnArtikli.Appearance = Appearance13
        Me.btnArtikli.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnArtikli.Location = New System.Drawing.Point(3, 197)
        Me.btnArtikli.Name = "btnArtikli"
        Me.btnArtikli.ShowOutline = False
        Me.btnArtikli.Size = New System.Drawing.Size(95, 43)
        Me.btnArtikli.TabIndex = 201
        Me.btnArtikli.Text = "ARTIKLI " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F3)"
        Me.btnArtikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnNP
        '
        Me.btnNP.AcceptsFocus = False
        Me.btnNP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.Black
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.btnNP.Appearance = Appearance14
        Me.btnNP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNP.Location = New System.Drawing.Point(303, 197)
        Me.btnNP.Name = "btnNP"
        Me.btnNP.ShowOutline = False
        Me.btnNP.Size = New System.Drawing.Size(104, 43)
        Me.btnNP.TabIndex = 198
        Me.btnNP.Text = "NAČIN PLAĆANJA (F8)"
        Me.btnNP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnR1
        '
        Me.btnR1.AcceptsFocus = False
        Me.btnR1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance15.BackColor2 = System.Drawing.Color.Black
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.White
        Me.btnR1.Appearance = Appearance15
        Me.btnR1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnR1.Location = New System.Drawing.Point(103, 197)
        Me.btnR1.Name = "btnR1"
        Me.btnR1.ShowOutline = False
        Me.btnR1.Size = New System.Drawing.Size(95, 43)
        Me.btnR1.TabIndex = 197
        Me.btnR1.Text = "FIRMA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F6)"
        Me.btnR1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Time
        '
        Me.lbl_Time.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Time.ForeColor = System.Drawing.Color.White
        Me.lbl_Time.Location = New System.Drawing.Point(738, 44)
        Me.lbl_Time.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(232, 38)
        Me.lbl_Time.TabIndex = 192
        Me.lbl_Time.Text = "14:45:56"
        Me.lbl_Time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_date
        '
        Me.lbl_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_date.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_date.ForeColor = System.Drawing.Color.White
        Me.lbl_date.Location = New System.Drawing.Point(738, 5)
        Me.lbl_date.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(232, 38)
        Me.lbl_date.TabIndex = 191
        Me.lbl_date.Text = "x 23.12.2010"
        Me.lbl_date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUsluge
        '
        Me.btnUsluge.AcceptsFocus = False
        Me.btnUsluge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance19.BackColor2 = System.Drawing.Color.Black
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.White
        Me.btnUsluge.Appearance = Appearance19
        Me.btnUsluge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUsluge.Location = New System.Drawing.Point(612, 197)
        Me.btnUsluge.Name = "btnUsluge"
        Me.btnUsluge.ShowOutline = False
        Me.btnUsluge.Size = New System.Drawing.Size(95, 43)
        Me.btnUsluge.TabIndex = 218
        Me.btnUsluge.Text = "USLUGE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F4)"
        Me.btnUsluge.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Maloprodaja_Name
        '
        Me.lbl_Maloprodaja_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Maloprodaja_Name.AutoEllipsis = True
        Me.lbl_Maloprodaja_Name.Font = New System.Drawing.Font("Tahoma", 33.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Maloprodaja_Name.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Maloprodaja_Name.Location = New System.Drawing.Point(205, 85)
        Me.lbl_Maloprodaja_Name.Name = "lbl_Maloprodaja_Name"
        Me.lbl_Maloprodaja_Name.Size = New System.Drawing.Size(729, 64)
        Me.lbl_Maloprodaja_Name.TabIndex = 193
        Me.lbl_Maloprodaja_Name.Text = "COMPANY D.O.O."
        Me.lbl_Maloprodaja_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.DranoRo_Logo_200x75
        Me.PictureBox1.Location = New System.Drawing.Point(0, 84)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(208, 70)
        Me.PictureBox1.TabIndex = 213
        Me.PictureBox1.TabStop = False
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.AcceptsFocus = False
        Me.btnDeleteAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance24.BackColor2 = System.Drawing.Color.Black
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.ForeColor = System.Drawing.Color.White
        Me.btnDeleteAll.Appearance = Appearance24
        Me.btnDeleteAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDeleteAll.Location = New System.Drawing.Point(866, 138)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.ShowOutline = False
        Me.btnDeleteAll.Size = New System.Drawing.Size(104, 43)
        Me.btnDeleteAll.TabIndex = 208
        Me.btnDeleteAll.Text = "BRISANJE SVIH STAVKI (DEL)"
        Me.btnDeleteAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnNapojnice
        '
        Me.btnNapojnice.AcceptsFocus = False
        Me.btnNapojnice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance25.BackColor2 = System.Drawing.Color.Black
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.Color.White
        Me.btnNapojnice.Appearance = Appearance25
        Me.btnNapojnice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNapojnice.Location = New System.Drawing.Point(866, 236)
        Me.btnNapojnice.Name = "btnNapojnice"
        Me.btnNapojnice.ShowOutline = False
        Me.btnNapojnice.Size = New System.Drawing.Size(104, 43)
        Me.btnNapojnice.TabIndex = 202
        Me.btnNapojnice.Text = "NAPOJNICE"
        Me.btnNapojnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKontrolniCentar
        '
        Me.btnKontrolniCentar.AcceptsFocus = False
        Me.btnKontrolniCentar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance26.BackColor2 = System.Drawing.Color.Black
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.ForeColor = System.Drawing.Color.White
        Me.btnKontrolniCentar.Appearance = Appearance26
        Me.btnKontrolniCentar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnKontrolniCentar.Location = New System.Drawing.Point(866, 3)
        Me.btnKontrolniCentar.Name = "btnKontrolniCentar"
        Me.btnKontrolniCentar.ShowOutline = False
        Me.btnKontrolniCentar.Size = New System.Drawing.Size(104, 43)
        Me.btnKontrolniCentar.TabIndex = 203
        Me.btnKontrolniCentar.Text = "KONTROLNI CENTAR (F10)"
        Me.btnKontrolniCentar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLogin
        '
        Me.btnLogin.AcceptsFocus = False
        Me.btnLogin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.Black
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.ForeColor = System.Drawing.Color.White
        Me.btnLogin.Appearance = Appearance27
        Me.btnLogin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(866, 93)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.ShowOutline = False
        Me.btnLogin.Size = New System.Drawing.Size(104, 43)
        Me.btnLogin.TabIndex = 199
        Me.btnLogin.Text = "LOGIN (F12)"
        Me.btnLogin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan3
        '
        Me.pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.btnPP)
        Me.pan3.Controls.Add(Me.btnLadica)
        Me.pan3.Controls.Add(Me.btn_Zakljucak)
        Me.pan3.Controls.Add(Me.btnLogin)
        Me.pan3.Controls.Add(Me.Panel_Iznos)
        Me.pan3.Controls.Add(Me.grdStavke)
        Me.pan3.Controls.Add(Me.btnKontrolniCentar)
        Me.pan3.Controls.Add(Me.btnNapojnice)
        Me.pan3.Controls.Add(Me.btnDeleteAll)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(973, 404)
        Me.pan3.TabIndex = 2
        '
        'btnPP
        '
        Me.btnPP.AcceptsFocus = False
        Me.btnPP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance28.BackColor2 = System.Drawing.Color.Black
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.White
        Me.btnPP.Appearance = Appearance28
        Me.btnPP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnPP.Location = New System.Drawing.Point(866, 187)
        Me.btnPP.Name = "btnPP"
        Me.btnPP.ShowOutline = False
        Me.btnPP.Size = New System.Drawing.Size(104, 43)
        Me.btnPP.TabIndex = 214
        Me.btnPP.Text = "POSEBNI POREZ ZA MOT. VOZILA"
        Me.btnPP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLadica
        '
        Me.btnLadica.AcceptsFocus = False
        Me.btnLadica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance29.BackColor2 = System.Drawing.Color.Black
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.ForeColor = System.Drawing.Color.White
        Me.btnLadica.Appearance = Appearance29
        Me.btnLadica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnLadica.Location = New System.Drawing.Point(866, 48)
        Me.btnLadica.Name = "btnLadica"
        Me.btnLadica.ShowOutline = False
        Me.btnLadica.Size = New System.Drawing.Size(104, 43)
        Me.btnLadica.TabIndex = 213
        Me.btnLadica.Text = "LADICA (F11)"
        Me.btnLadica.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Zakljucak
        '
        Me.btn_Zakljucak.AcceptsFocus = False
        Me.btn_Zakljucak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance30.BackColor2 = System.Drawing.Color.Black
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.ForeColor = System.Drawing.Color.White
        Me.btn_Zakljucak.Appearance = Appearance30
        Me.btn_Zakljucak.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Zakljucak.Location = New System.Drawing.Point(3, 320)
        Me.btn_Zakljucak.Name = "btn_Zakljucak"
        Me.btn_Zakljucak.ShowOutline = False
        Me.btn_Zakljucak.Size = New System.Drawing.Size(185, 74)
        Me.btn_Zakljucak.TabIndex = 10
        Me.btn_Zakljucak.Text = "ZAKLJUČAK  (F5 / End)"
        Me.btn_Zakljucak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel_Iznos
        '
        Me.Panel_Iznos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Iznos.Controls.Add(Me.Label6)
        Me.Panel_Iznos.Controls.Add(Me.Label4)
        Me.Panel_Iznos.Controls.Add(Me.lblContact)
        Me.Panel_Iznos.Controls.Add(Me.Label3)
        Me.Panel_Iznos.Controls.Add(Me.lblMembershipCard)
        Me.Panel_Iznos.Controls.Add(Me.Label2)
        Me.Panel_Iznos.Controls.Add(Me.Label1)
        Me.Panel_Iznos.Controls.Add(Me.lblPaymentType)
        Me.Panel_Iznos.Controls.Add(Me.lbl_discount)
        Me.Panel_Iznos.Controls.Add(Me.lbl_discount_stat)
        Me.Panel_Iznos.Controls.Add(Me.lbl_iznos_bez_popusta_static)
        Me.Panel_Iznos.Controls.Add(Me.lbl_Price_BezPopusta)
        Me.Panel_Iznos.Controls.Add(Me.lbl_napomena)
        Me.Panel_Iznos.Controls.Add(Me.lblPDV)
        Me.Panel_Iznos.Controls.Add(Me.lblCompany)
        Me.Panel_Iznos.Controls.Add(Me.lblPovratnaNaknada)
        Me.Panel_Iznos.Controls.Add(Me.lblTotal)
        Me.Panel_Iznos.Location = New System.Drawing.Point(194, 294)
        Me.Panel_Iznos.Name = "Panel_Iznos"
        Me.Panel_Iznos.Size = New System.Drawing.Size(773, 109)
        Me.Panel_Iznos.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(330, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(122, 22)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Povratna naknada:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(3, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(128, 22)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Kontakt osoba:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContact.AutoEllipsis = True
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.lblContact.Location = New System.Drawing.Point(130, 63)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblContact.Size = New System.Drawing.Size(398, 21)
        Me.lblContact.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(258, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(128, 22)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Članska iskaznica:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMembershipCard
        '
        Me.lblMembershipCard.AutoEllipsis = True
        Me.lblMembershipCard.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblMembershipCard.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMembershipCard.ForeColor = System.Drawing.Color.Black
        Me.lblMembershipCard.Location = New System.Drawing.Point(385, 23)
        Me.lblMembershipCard.Name = "lblMembershipCard"
        Me.lblMembershipCard.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblMembershipCard.Size = New System.Drawing.Size(127, 21)
        Me.lblMembershipCard.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(128, 22)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Firma (R1):"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(128, 22)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Način plaćanja:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPaymentType
        '
        Me.lblPaymentType.AutoEllipsis = True
        Me.lblPaymentType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPaymentType.ForeColor = System.Drawing.Color.Black
        Me.lblPaymentType.Location = New System.Drawing.Point(130, 22)
        Me.lblPaymentType.Name = "lblPaymentType"
        Me.lblPaymentType.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPaymentType.Size = New System.Drawing.Size(133, 22)
        Me.lblPaymentType.TabIndex = 14
        Me.lblPaymentType.Text = "GOTOVINA"
        '
        'lbl_discount
        '
        Me.lbl_discount.AutoEllipsis = True
        Me.lbl_discount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_discount.ForeColor = System.Drawing.Color.Black
        Me.lbl_discount.Location = New System.Drawing.Point(278, 1)
        Me.lbl_discount.Name = "lbl_discount"
        Me.lbl_discount.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_discount.Size = New System.Drawing.Size(71, 22)
        Me.lbl_discount.TabIndex = 2
        Me.lbl_discount.Text = "x 34%"
        '
        'lbl_discount_stat
        '
        Me.lbl_discount_stat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_discount_stat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbl_discount_stat.Location = New System.Drawing.Point(212, 1)
        Me.lbl_discount_stat.Name = "lbl_discount_stat"
        Me.lbl_discount_stat.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_discount_stat.Size = New System.Drawing.Size(60, 22)
        Me.lbl_discount_stat.TabIndex = 1
        Me.lbl_discount_stat.Text = "Popust:"
        Me.lbl_discount_stat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_iznos_bez_popusta_static
        '
        Me.lbl_iznos_bez_popusta_static.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_iznos_bez_popusta_static.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbl_iznos_bez_popusta_static.Location = New System.Drawing.Point(3, 1)
        Me.lbl_iznos_bez_popusta_static.Name = "lbl_iznos_bez_popusta_static"
        Me.lbl_iznos_bez_popusta_static.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_iznos_bez_popusta_static.Size = New System.Drawing.Size(128, 22)
        Me.lbl_iznos_bez_popusta_static.TabIndex = 3
        Me.lbl_iznos_bez_popusta_static.Text = "Iznos bez popusta:"
        Me.lbl_iznos_bez_popusta_static.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Price_BezPopusta
        '
        Me.lbl_Price_BezPopusta.AutoEllipsis = True
        Me.lbl_Price_BezPopusta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Price_BezPopusta.ForeColor = System.Drawing.Color.Black
        Me.lbl_Price_BezPopusta.Location = New System.Drawing.Point(130, 1)
        Me.lbl_Price_BezPopusta.Name = "lbl_Price_BezPopusta"
        Me.lbl_Price_BezPopusta.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_Price_BezPopusta.Size = New System.Drawing.Size(90, 22)
        Me.lbl_Price_BezPopusta.TabIndex = 4
        Me.lbl_Price_BezPopusta.Text = "4.134,45"
        '
        'lbl_napomena
        '
        Me.lbl_napomena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_napomena.AutoEllipsis = True
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_napomena.ForeColor = System.Drawing.Color.Black
        Me.lbl_napomena.Location = New System.Drawing.Point(6, 80)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_napomena.Size = New System.Drawing.Size(761, 29)
        Me.lbl_napomena.TabIndex = 6
        Me.lbl_napomena.Text = resources.GetString("lbl_napomena.Text")
        Me.lbl_napomena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPDV
        '
        Me.lblPDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPDV.AutoEllipsis = True
        Me.lblPDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPDV.ForeColor = System.Drawing.Color.Black
        Me.lblPDV.Location = New System.Drawing.Point(514, 54)
        Me.lblPDV.Name = "lblPDV"
        Me.lblPDV.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPDV.Size = New System.Drawing.Size(109, 26)
        Me.lblPDV.TabIndex = 12
        Me.lblPDV.Text = "435,56"
        Me.lblPDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPDV.Visible = False
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompany.AutoEllipsis = True
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.lblCompany.Location = New System.Drawing.Point(130, 42)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblCompany.Size = New System.Drawing.Size(387, 21)
        Me.lblCompany.TabIndex = 16
        Me.lblCompany.Text = "COMPANY D.O.O."
        '
        'lblPovratnaNaknada
        '
        Me.lblPovratnaNaknada.AutoEllipsis = True
        Me.lblPovratnaNaknada.AutoSize = True
        Me.lblPovratnaNaknada.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPovratnaNaknada.ForeColor = System.Drawing.Color.Black
        Me.lblPovratnaNaknada.Location = New System.Drawing.Point(458, 1)
        Me.lblPovratnaNaknada.Name = "lblPovratnaNaknada"
        Me.lblPovratnaNaknada.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPovratnaNaknada.Size = New System.Drawing.Size(47, 18)
        Me.lblPovratnaNaknada.TabIndex = 22
        Me.lblPovratnaNaknada.Text = "x 0,00"
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoEllipsis = True
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(460, 1)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(311, 53)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "562.435,56"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'grdStavke
        '
        Me.grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance37
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdStavke.Location = New System.Drawing.Point(3, 0)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(857, 292)
        Me.grdStavke.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pan3)
        Me.SplitContainer1.Size = New System.Drawing.Size(973, 659)
        Me.SplitContainer1.SplitterDistance = 251
        Me.SplitContainer1.TabIndex = 322
        '
        'panMain
        '
        Me.panMain.Controls.Add(Me.SplitContainer1)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 0)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(973, 662)
        Me.panMain.TabIndex = 324
        '
        'TimerUnsigned
        '
        Me.TimerUnsigned.Enabled = True
        Me.TimerUnsigned.Interval = 600000
        '
        'TimerTime
        '
        Me.TimerTime.Enabled = True
        Me.TimerTime.Interval = 1000
        '
        'frm_POS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(973, 662)
        Me.Controls.Add(Me.panMain)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_POS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.cmsCoppy.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan3.ResumeLayout(False)
        Me.Panel_Iznos.ResumeLayout(False)
        Me.Panel_Iznos.PerformLayout()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
