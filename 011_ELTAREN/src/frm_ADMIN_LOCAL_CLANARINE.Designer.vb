<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADMIN_LOCAL_CLANARINE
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_LOCAL_CLANARINE))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE = New System.Windows.Forms.CheckBox()
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI = New System.Windows.Forms.CheckBox()
        Me.cbMEM_VIRMAN_ISPIS_VALUTA = New System.Windows.Forms.CheckBox()
        Me.lblClanarinaTip = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnListClanarinaTip = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cb_MEM_POSJETE_ACTIVE = New System.Windows.Forms.CheckBox()
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblMEW_AUDIO_INVALID = New Infragistics.Win.Misc.UltraLabel()
        Me.btnMEW_AUDIO_INVALID = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMEW_AUDIO_ERROR = New Infragistics.Win.Misc.UltraLabel()
        Me.btnMEM_AUDIO_ERRROR = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMEW_AUDIO_BYE = New Infragistics.Win.Misc.UltraLabel()
        Me.btnMEM_AUDIO_BYE = New Infragistics.Win.Misc.UltraButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMEW_AUDIO_HELLO = New Infragistics.Win.Misc.UltraLabel()
        Me.btnMEM_AUDIO_HELLO = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.txt_port_nr_IZLAZ = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbPortSpeed_IZLAZ = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbPortSpeed_ULAZ = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.txt_port_nr_VRATA = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txt_port_nr_ULAZ = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cmbPortSpeed_VRATA = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lbl_stat_5 = New System.Windows.Forms.Label()
        Me.lbl_stat_2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListMjerenjaVrsta = New Infragistics.Win.Misc.UltraButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pan1.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.txt_port_nr_IZLAZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPortSpeed_IZLAZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPortSpeed_ULAZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_port_nr_VRATA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_port_nr_ULAZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPortSpeed_VRATA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.DarkGray
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Black
        Appearance5.Image = My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance5
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance7
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(368, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance3
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 1
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.lblMEM_DEFAULT_MEASUREMENT_TYPE)
        Me.pan1.Controls.Add(Me.btnListMjerenjaVrsta)
        Me.pan1.Controls.Add(Me.Label9)
        Me.pan1.Controls.Add(Me.cb_MEM_AUTO_PRINT_AND_CLOSE)
        Me.pan1.Controls.Add(Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI)
        Me.pan1.Controls.Add(Me.cbMEM_VIRMAN_ISPIS_VALUTA)
        Me.pan1.Controls.Add(Me.lblClanarinaTip)
        Me.pan1.Controls.Add(Me.btnListClanarinaTip)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.cb_MEM_POSJETE_ACTIVE)
        Me.pan1.Controls.Add(Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE)
        Me.pan1.Controls.Add(Me.GroupBox1)
        Me.pan1.Controls.Add(Me.GroupBox2)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(467, 373)
        Me.pan1.TabIndex = 0
        '
        'cb_MEM_AUTO_PRINT_AND_CLOSE
        '
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.AutoEllipsis = True
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.Checked = True
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.Location = New System.Drawing.Point(7, 108)
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.Name = "cb_MEM_AUTO_PRINT_AND_CLOSE"
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.Size = New System.Drawing.Size(446, 40)
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.TabIndex = 714
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.Text = "Automatsko printanje maloprodajnih računa/avansa  na predefinirani printer nakon " &
    "zaključivanja istih iz iskaznice, te zatvaranje računa"
        Me.cb_MEM_AUTO_PRINT_AND_CLOSE.UseVisualStyleBackColor = True
        '
        'cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI
        '
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.AutoEllipsis = True
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Location = New System.Drawing.Point(7, 85)
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Name = "cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI"
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Size = New System.Drawing.Size(446, 17)
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.TabIndex = 701
        Me.cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI.Text = "Opcija """"Datum valjanosti ljecnickog pregleda"""""
        '
        'cbMEM_VIRMAN_ISPIS_VALUTA
        '
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.AutoEllipsis = True
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.Location = New System.Drawing.Point(7, 61)
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.Name = "cbMEM_VIRMAN_ISPIS_VALUTA"
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.Size = New System.Drawing.Size(446, 17)
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.TabIndex = 2
        Me.cbMEM_VIRMAN_ISPIS_VALUTA.Text = "Unos datuma valute  u opis zaduženja koji se tiska na virman"
        '
        'lblClanarinaTip
        '
        Me.lblClanarinaTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblClanarinaTip.Appearance = Appearance23
        Me.lblClanarinaTip.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblClanarinaTip.Location = New System.Drawing.Point(178, 162)
        Me.lblClanarinaTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Size = New System.Drawing.Size(246, 23)
        Me.lblClanarinaTip.TabIndex = 3
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(112, 48)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'btnListClanarinaTip
        '
        Me.btnListClanarinaTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.find2
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListClanarinaTip.Appearance = Appearance1
        Me.btnListClanarinaTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListClanarinaTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListClanarinaTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListClanarinaTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.HotTrackAppearance = Appearance2
        Me.btnListClanarinaTip.Location = New System.Drawing.Point(427, 162)
        Me.btnListClanarinaTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListClanarinaTip.Name = "btnListClanarinaTip"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListClanarinaTip.PressedAppearance = Appearance15
        Me.btnListClanarinaTip.ShowOutline = False
        Me.btnListClanarinaTip.Size = New System.Drawing.Size(26, 24)
        Me.btnListClanarinaTip.TabIndex = 4
        Me.btnListClanarinaTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListClanarinaTip.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 21)
        Me.Label5.TabIndex = 699
        Me.Label5.Text = "Predefinirana članarina:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_MEM_POSJETE_ACTIVE
        '
        Me.cb_MEM_POSJETE_ACTIVE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_MEM_POSJETE_ACTIVE.AutoEllipsis = True
        Me.cb_MEM_POSJETE_ACTIVE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_MEM_POSJETE_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_MEM_POSJETE_ACTIVE.Location = New System.Drawing.Point(7, 38)
        Me.cb_MEM_POSJETE_ACTIVE.Name = "cb_MEM_POSJETE_ACTIVE"
        Me.cb_MEM_POSJETE_ACTIVE.Size = New System.Drawing.Size(446, 17)
        Me.cb_MEM_POSJETE_ACTIVE.TabIndex = 1
        Me.cb_MEM_POSJETE_ACTIVE.Text = "Aktivnost posjeta"
        '
        'cb_MEM_POSJETE_CONTACT_LIST_ACTIVE
        '
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.AutoEllipsis = True
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Location = New System.Drawing.Point(7, 11)
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Name = "cb_MEM_POSJETE_CONTACT_LIST_ACTIVE"
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Size = New System.Drawing.Size(446, 17)
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.TabIndex = 0
        Me.cb_MEM_POSJETE_CONTACT_LIST_ACTIVE.Text = "Aktivnost botuna liste kontakata pri unosu posjete"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblMEW_AUDIO_INVALID)
        Me.GroupBox1.Controls.Add(Me.btnMEW_AUDIO_INVALID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblMEW_AUDIO_ERROR)
        Me.GroupBox1.Controls.Add(Me.btnMEM_AUDIO_ERRROR)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblMEW_AUDIO_BYE)
        Me.GroupBox1.Controls.Add(Me.btnMEM_AUDIO_BYE)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lblMEW_AUDIO_HELLO)
        Me.GroupBox1.Controls.Add(Me.btnMEM_AUDIO_HELLO)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 230)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(457, 135)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auto posjete"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 30)
        Me.Label3.TabIndex = 688
        Me.Label3.Text = "Audio nevaljala članarina:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMEW_AUDIO_INVALID
        '
        Me.lblMEW_AUDIO_INVALID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ForeColor = System.Drawing.Color.Black
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblMEW_AUDIO_INVALID.Appearance = Appearance12
        Me.lblMEW_AUDIO_INVALID.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblMEW_AUDIO_INVALID.Location = New System.Drawing.Point(116, 75)
        Me.lblMEW_AUDIO_INVALID.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMEW_AUDIO_INVALID.Name = "lblMEW_AUDIO_INVALID"
        Me.lblMEW_AUDIO_INVALID.Size = New System.Drawing.Size(295, 21)
        Me.lblMEW_AUDIO_INVALID.TabIndex = 687
        '
        'btnMEW_AUDIO_INVALID
        '
        Me.btnMEW_AUDIO_INVALID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnMEW_AUDIO_INVALID.Appearance = Appearance9
        Me.btnMEW_AUDIO_INVALID.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMEW_AUDIO_INVALID.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnMEW_AUDIO_INVALID.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnMEW_AUDIO_INVALID.HotTrackAppearance = Appearance11
        Me.btnMEW_AUDIO_INVALID.Location = New System.Drawing.Point(419, 74)
        Me.btnMEW_AUDIO_INVALID.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMEW_AUDIO_INVALID.Name = "btnMEW_AUDIO_INVALID"
        Me.btnMEW_AUDIO_INVALID.Size = New System.Drawing.Size(30, 23)
        Me.btnMEW_AUDIO_INVALID.TabIndex = 686
        Me.btnMEW_AUDIO_INVALID.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMEW_AUDIO_INVALID.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 26)
        Me.Label2.TabIndex = 685
        Me.Label2.Text = "Audio greške:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMEW_AUDIO_ERROR
        '
        Me.lblMEW_AUDIO_ERROR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblMEW_AUDIO_ERROR.Appearance = Appearance22
        Me.lblMEW_AUDIO_ERROR.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblMEW_AUDIO_ERROR.Location = New System.Drawing.Point(116, 103)
        Me.lblMEW_AUDIO_ERROR.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMEW_AUDIO_ERROR.Name = "lblMEW_AUDIO_ERROR"
        Me.lblMEW_AUDIO_ERROR.Size = New System.Drawing.Size(295, 21)
        Me.lblMEW_AUDIO_ERROR.TabIndex = 4
        '
        'btnMEM_AUDIO_ERRROR
        '
        Me.btnMEM_AUDIO_ERRROR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance13.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnMEM_AUDIO_ERRROR.Appearance = Appearance13
        Me.btnMEM_AUDIO_ERRROR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMEM_AUDIO_ERRROR.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnMEM_AUDIO_ERRROR.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnMEM_AUDIO_ERRROR.HotTrackAppearance = Appearance10
        Me.btnMEM_AUDIO_ERRROR.Location = New System.Drawing.Point(419, 103)
        Me.btnMEM_AUDIO_ERRROR.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMEM_AUDIO_ERRROR.Name = "btnMEM_AUDIO_ERRROR"
        Me.btnMEM_AUDIO_ERRROR.Size = New System.Drawing.Size(30, 23)
        Me.btnMEM_AUDIO_ERRROR.TabIndex = 2
        Me.btnMEM_AUDIO_ERRROR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMEM_AUDIO_ERRROR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 26)
        Me.Label1.TabIndex = 682
        Me.Label1.Text = "Audio za 'IZLAZ':"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMEW_AUDIO_BYE
        '
        Me.lblMEW_AUDIO_BYE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.Black
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblMEW_AUDIO_BYE.Appearance = Appearance20
        Me.lblMEW_AUDIO_BYE.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblMEW_AUDIO_BYE.Location = New System.Drawing.Point(116, 48)
        Me.lblMEW_AUDIO_BYE.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMEW_AUDIO_BYE.Name = "lblMEW_AUDIO_BYE"
        Me.lblMEW_AUDIO_BYE.Size = New System.Drawing.Size(295, 21)
        Me.lblMEW_AUDIO_BYE.TabIndex = 2
        '
        'btnMEM_AUDIO_BYE
        '
        Me.btnMEM_AUDIO_BYE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance16.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnMEM_AUDIO_BYE.Appearance = Appearance16
        Me.btnMEM_AUDIO_BYE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMEM_AUDIO_BYE.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnMEM_AUDIO_BYE.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnMEM_AUDIO_BYE.HotTrackAppearance = Appearance17
        Me.btnMEM_AUDIO_BYE.Location = New System.Drawing.Point(419, 47)
        Me.btnMEM_AUDIO_BYE.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMEM_AUDIO_BYE.Name = "btnMEM_AUDIO_BYE"
        Me.btnMEM_AUDIO_BYE.Size = New System.Drawing.Size(30, 23)
        Me.btnMEM_AUDIO_BYE.TabIndex = 1
        Me.btnMEM_AUDIO_BYE.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMEM_AUDIO_BYE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 26)
        Me.Label12.TabIndex = 679
        Me.Label12.Text = "Audio za 'ULAZ':"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMEW_AUDIO_HELLO
        '
        Me.lblMEW_AUDIO_HELLO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance18.ForeColor = System.Drawing.Color.Black
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblMEW_AUDIO_HELLO.Appearance = Appearance18
        Me.lblMEW_AUDIO_HELLO.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblMEW_AUDIO_HELLO.Location = New System.Drawing.Point(116, 20)
        Me.lblMEW_AUDIO_HELLO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMEW_AUDIO_HELLO.Name = "lblMEW_AUDIO_HELLO"
        Me.lblMEW_AUDIO_HELLO.Size = New System.Drawing.Size(295, 21)
        Me.lblMEW_AUDIO_HELLO.TabIndex = 0
        '
        'btnMEM_AUDIO_HELLO
        '
        Me.btnMEM_AUDIO_HELLO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance19.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnMEM_AUDIO_HELLO.Appearance = Appearance19
        Me.btnMEM_AUDIO_HELLO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMEM_AUDIO_HELLO.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnMEM_AUDIO_HELLO.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnMEM_AUDIO_HELLO.HotTrackAppearance = Appearance21
        Me.btnMEM_AUDIO_HELLO.Location = New System.Drawing.Point(419, 19)
        Me.btnMEM_AUDIO_HELLO.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMEM_AUDIO_HELLO.Name = "btnMEM_AUDIO_HELLO"
        Me.btnMEM_AUDIO_HELLO.Size = New System.Drawing.Size(30, 23)
        Me.btnMEM_AUDIO_HELLO.TabIndex = 0
        Me.btnMEM_AUDIO_HELLO.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMEM_AUDIO_HELLO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 384)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(467, 45)
        Me.pan2.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.BackColor = System.Drawing.Color.White
        Appearance24.BackColor2 = System.Drawing.Color.DarkGray
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance24.ForeColor = System.Drawing.Color.Black
        Appearance24.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance24
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance25
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(268, 8)
        Me.btnOK.Name = "btnOK"
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance14
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_port_nr_IZLAZ
        '
        Me.txt_port_nr_IZLAZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_port_nr_IZLAZ.Location = New System.Drawing.Point(319, 12)
        Me.txt_port_nr_IZLAZ.MaxLength = 50
        Me.txt_port_nr_IZLAZ.Name = "txt_port_nr_IZLAZ"
        Me.txt_port_nr_IZLAZ.Size = New System.Drawing.Size(94, 21)
        Me.txt_port_nr_IZLAZ.TabIndex = 708
        '
        'cmbPortSpeed_IZLAZ
        '
        ValueListItem2.DataValue = "ValueListItem0"
        ValueListItem2.DisplayText = "(P) - na nivou poslovnog prostora"
        ValueListItem1.DataValue = "0"
        ValueListItem1.DisplayText = "(N) - na nivou naplatnog uređaja"
        Me.cmbPortSpeed_IZLAZ.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem2, ValueListItem1})
        Me.cmbPortSpeed_IZLAZ.Location = New System.Drawing.Point(319, 37)
        Me.cmbPortSpeed_IZLAZ.Name = "cmbPortSpeed_IZLAZ"
        Me.cmbPortSpeed_IZLAZ.Size = New System.Drawing.Size(94, 21)
        Me.cmbPortSpeed_IZLAZ.TabIndex = 709
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(221, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 19)
        Me.Label4.TabIndex = 706
        Me.Label4.Text = "Broj porta - izlaz:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(5, 94)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 19)
        Me.Label8.TabIndex = 711
        Me.Label8.Text = "Brzina porta - vrata:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(221, 40)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 19)
        Me.Label6.TabIndex = 707
        Me.Label6.Text = "Brzina porta - izlaz:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(5, 69)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 19)
        Me.Label7.TabIndex = 710
        Me.Label7.Text = "Broj porta - vrata:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPortSpeed_ULAZ
        '
        ValueListItem4.DataValue = "ValueListItem0"
        ValueListItem4.DisplayText = "(P) - na nivou poslovnog prostora"
        ValueListItem3.DataValue = "0"
        ValueListItem3.DisplayText = "(N) - na nivou naplatnog uređaja"
        Me.cmbPortSpeed_ULAZ.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem3})
        Me.cmbPortSpeed_ULAZ.Location = New System.Drawing.Point(103, 38)
        Me.cmbPortSpeed_ULAZ.Name = "cmbPortSpeed_ULAZ"
        Me.cmbPortSpeed_ULAZ.Size = New System.Drawing.Size(94, 21)
        Me.cmbPortSpeed_ULAZ.TabIndex = 705
        '
        'txt_port_nr_VRATA
        '
        Me.txt_port_nr_VRATA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_port_nr_VRATA.Location = New System.Drawing.Point(103, 66)
        Me.txt_port_nr_VRATA.MaxLength = 50
        Me.txt_port_nr_VRATA.Name = "txt_port_nr_VRATA"
        Me.txt_port_nr_VRATA.Size = New System.Drawing.Size(94, 21)
        Me.txt_port_nr_VRATA.TabIndex = 712
        '
        'txt_port_nr_ULAZ
        '
        Me.txt_port_nr_ULAZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_port_nr_ULAZ.Location = New System.Drawing.Point(103, 13)
        Me.txt_port_nr_ULAZ.MaxLength = 50
        Me.txt_port_nr_ULAZ.Name = "txt_port_nr_ULAZ"
        Me.txt_port_nr_ULAZ.Size = New System.Drawing.Size(94, 21)
        Me.txt_port_nr_ULAZ.TabIndex = 704
        '
        'cmbPortSpeed_VRATA
        '
        ValueListItem6.DataValue = "ValueListItem0"
        ValueListItem6.DisplayText = "(P) - na nivou poslovnog prostora"
        ValueListItem5.DataValue = "0"
        ValueListItem5.DisplayText = "(N) - na nivou naplatnog uređaja"
        Me.cmbPortSpeed_VRATA.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem5})
        Me.cmbPortSpeed_VRATA.Location = New System.Drawing.Point(103, 91)
        Me.cmbPortSpeed_VRATA.Name = "cmbPortSpeed_VRATA"
        Me.cmbPortSpeed_VRATA.Size = New System.Drawing.Size(94, 21)
        Me.cmbPortSpeed_VRATA.TabIndex = 713
        '
        'lbl_stat_5
        '
        Me.lbl_stat_5.ForeColor = System.Drawing.Color.Black
        Me.lbl_stat_5.Location = New System.Drawing.Point(5, 41)
        Me.lbl_stat_5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_stat_5.Name = "lbl_stat_5"
        Me.lbl_stat_5.Size = New System.Drawing.Size(96, 19)
        Me.lbl_stat_5.TabIndex = 703
        Me.lbl_stat_5.Text = "Brzina porta - ulaz:"
        Me.lbl_stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_2
        '
        Me.lbl_stat_2.ForeColor = System.Drawing.Color.Black
        Me.lbl_stat_2.Location = New System.Drawing.Point(5, 16)
        Me.lbl_stat_2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(96, 19)
        Me.lbl_stat_2.TabIndex = 702
        Me.lbl_stat_2.Text = "Broj porta - ulaz:"
        Me.lbl_stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl_stat_2)
        Me.GroupBox2.Controls.Add(Me.lbl_stat_5)
        Me.GroupBox2.Controls.Add(Me.cmbPortSpeed_VRATA)
        Me.GroupBox2.Controls.Add(Me.txt_port_nr_ULAZ)
        Me.GroupBox2.Controls.Add(Me.txt_port_nr_VRATA)
        Me.GroupBox2.Controls.Add(Me.cmbPortSpeed_ULAZ)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cmbPortSpeed_IZLAZ)
        Me.GroupBox2.Controls.Add(Me.txt_port_nr_IZLAZ)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 230)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(396, 130)
        Me.GroupBox2.TabIndex = 715
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        Me.GroupBox2.Visible = False
        '
        'lblMEM_DEFAULT_MEASUREMENT_TYPE
        '
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.Appearance = Appearance6
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.Location = New System.Drawing.Point(178, 191)
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.Name = "lblMEM_DEFAULT_MEASUREMENT_TYPE"
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.Size = New System.Drawing.Size(246, 23)
        Me.lblMEM_DEFAULT_MEASUREMENT_TYPE.TabIndex = 716
        '
        'btnListMjerenjaVrsta
        '
        Me.btnListMjerenjaVrsta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = My.Resources.Resources.find2
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListMjerenjaVrsta.Appearance = Appearance8
        Me.btnListMjerenjaVrsta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListMjerenjaVrsta.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnListMjerenjaVrsta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListMjerenjaVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListMjerenjaVrsta.HotTrackAppearance = Appearance4
        Me.btnListMjerenjaVrsta.Location = New System.Drawing.Point(427, 191)
        Me.btnListMjerenjaVrsta.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListMjerenjaVrsta.Name = "btnListMjerenjaVrsta"
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnListMjerenjaVrsta.PressedAppearance = Appearance26
        Me.btnListMjerenjaVrsta.ShowOutline = False
        Me.btnListMjerenjaVrsta.Size = New System.Drawing.Size(26, 24)
        Me.btnListMjerenjaVrsta.TabIndex = 717
        Me.btnListMjerenjaVrsta.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListMjerenjaVrsta.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 21)
        Me.Label9.TabIndex = 718
        Me.Label9.Text = "Predefinirana vrsta mjerenja:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_ADMIN_LOCAL_CLANARINE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(477, 434)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ADMIN_LOCAL_CLANARINE"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lokalne postavke - ČLANARINE"
        Me.pan1.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        CType(Me.txt_port_nr_IZLAZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPortSpeed_IZLAZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPortSpeed_ULAZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_port_nr_VRATA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_port_nr_ULAZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPortSpeed_VRATA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pan1 As Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cb_MEM_POSJETE_CONTACT_LIST_ACTIVE As CheckBox
    Private WithEvents cb_MEM_POSJETE_ACTIVE As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblMEW_AUDIO_ERROR As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnMEM_AUDIO_ERRROR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As Label
    Friend WithEvents lblMEW_AUDIO_BYE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnMEM_AUDIO_BYE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label12 As Label
    Friend WithEvents lblMEW_AUDIO_HELLO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnMEM_AUDIO_HELLO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As Label
    Friend WithEvents lblClanarinaTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListClanarinaTip As Infragistics.Win.Misc.UltraButton
    Private WithEvents cbMEM_VIRMAN_ISPIS_VALUTA As CheckBox
    Private WithEvents cb_MEM_SHOW_DATUM_VALIDITY_LJECNICKI As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblMEW_AUDIO_INVALID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnMEW_AUDIO_INVALID As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cb_MEM_AUTO_PRINT_AND_CLOSE As CheckBox
    Friend WithEvents lblMEM_DEFAULT_MEASUREMENT_TYPE As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListMjerenjaVrsta As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label9 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lbl_stat_2 As Label
    Friend WithEvents lbl_stat_5 As Label
    Friend WithEvents cmbPortSpeed_VRATA As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txt_port_nr_ULAZ As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txt_port_nr_VRATA As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cmbPortSpeed_ULAZ As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmbPortSpeed_IZLAZ As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txt_port_nr_IZLAZ As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
