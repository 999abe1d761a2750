<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADMIN_LOCAL_SERVIS_ORIG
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
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_LOCAL_SERVIS_ORIG))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbSER_CHECK_CONTACT_DATA_MAIL = New System.Windows.Forms.CheckBox()
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA = New System.Windows.Forms.CheckBox()
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION = New System.Windows.Forms.CheckBox()
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK = New System.Windows.Forms.CheckBox()
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numSER_OFFSET_DATE_PLAN_END = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnSER_PREDLOZAK_PRIMKA = New Infragistics.Win.Misc.UltraButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSER_PREDLOZAK_PRIMKA = New Infragistics.Win.Misc.UltraLabel()
        Me.cbSER_CHECK_CONTACT_DATA_MOB = New System.Windows.Forms.CheckBox()
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG = New System.Windows.Forms.CheckBox()
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED = New System.Windows.Forms.CheckBox()
        Me.cb_SER_MAXIMIZE_NALOG = New System.Windows.Forms.CheckBox()
        Me.lblOperacijaStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListOperacijatatus = New Infragistics.Win.Misc.UltraButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_SER_ISPIS_SIFRA = New System.Windows.Forms.CheckBox()
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER = New System.Windows.Forms.CheckBox()
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC = New System.Windows.Forms.CheckBox()
        Me.btnSER_PREDLOZAK_NALOG = New Infragistics.Win.Misc.UltraButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSER_PREDLOZAK_NALOG = New Infragistics.Win.Misc.UltraLabel()
        Me.cb_NALOG_PRIMKA_A5 = New System.Windows.Forms.CheckBox()
        Me.cb_NALOG_NO_PRICE = New System.Windows.Forms.CheckBox()
        Me.cb_NALOZI_AUTO_OPEN = New System.Windows.Forms.CheckBox()
        Me.cb_NALOG_CLOSE_AFTER_FACTURE = New System.Windows.Forms.CheckBox()
        Me.btnListFactureStatus = New Infragistics.Win.Misc.UltraButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblFactureStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbIspisKorisnik = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbShow_SM_ReportPreview = New System.Windows.Forms.CheckBox()
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNalogType = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnListNalogType = New Infragistics.Win.Misc.UltraButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.pan1.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        CType(Me.numSER_OFFSET_DATE_PLAN_END, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIspisKorisnik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.DarkGray
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance45.ForeColor = System.Drawing.Color.Black
        Appearance45.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance45
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance97.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance97
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(662, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance96.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance96
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 7
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.AutoScroll = True
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE)
        Me.pan1.Controls.Add(Me.cbSER_CHECK_CONTACT_DATA_MAIL)
        Me.pan1.Controls.Add(Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA)
        Me.pan1.Controls.Add(Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION)
        Me.pan1.Controls.Add(Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK)
        Me.pan1.Controls.Add(Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC)
        Me.pan1.Controls.Add(Me.Label12)
        Me.pan1.Controls.Add(Me.numSER_OFFSET_DATE_PLAN_END)
        Me.pan1.Controls.Add(Me.Label10)
        Me.pan1.Controls.Add(Me.btnSER_PREDLOZAK_PRIMKA)
        Me.pan1.Controls.Add(Me.Label7)
        Me.pan1.Controls.Add(Me.lblSER_PREDLOZAK_PRIMKA)
        Me.pan1.Controls.Add(Me.cbSER_CHECK_CONTACT_DATA_MOB)
        Me.pan1.Controls.Add(Me.cb_SER_OPERACIJE_GROUP_BY_NALOG)
        Me.pan1.Controls.Add(Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED)
        Me.pan1.Controls.Add(Me.cb_SER_MAXIMIZE_NALOG)
        Me.pan1.Controls.Add(Me.lblOperacijaStatus)
        Me.pan1.Controls.Add(Me.btnListOperacijatatus)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.cb_SER_ISPIS_SIFRA)
        Me.pan1.Controls.Add(Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER)
        Me.pan1.Controls.Add(Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC)
        Me.pan1.Controls.Add(Me.btnSER_PREDLOZAK_NALOG)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.lblSER_PREDLOZAK_NALOG)
        Me.pan1.Controls.Add(Me.cb_NALOG_PRIMKA_A5)
        Me.pan1.Controls.Add(Me.cb_NALOG_NO_PRICE)
        Me.pan1.Controls.Add(Me.cb_NALOZI_AUTO_OPEN)
        Me.pan1.Controls.Add(Me.cb_NALOG_CLOSE_AFTER_FACTURE)
        Me.pan1.Controls.Add(Me.btnListFactureStatus)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.lblFactureStatus)
        Me.pan1.Controls.Add(Me.cmbIspisKorisnik)
        Me.pan1.Controls.Add(Me.Label11)
        Me.pan1.Controls.Add(Me.cbShow_SM_ReportPreview)
        Me.pan1.Controls.Add(Me.lblUserAssigned)
        Me.pan1.Controls.Add(Me.lblNalogStatus)
        Me.pan1.Controls.Add(Me.lblNalogType)
        Me.pan1.Controls.Add(Me.btnListNalogStatus)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.btnListNalogType)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.btnListUsers)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(761, 690)
        Me.pan1.TabIndex = 0
        '
        'btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE
        '
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Appearance = Appearance14
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.HotTrackAppearance = Appearance6
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Location = New System.Drawing.Point(728, 145)
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Name = "btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE"
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.ShowOutline = False
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Size = New System.Drawing.Size(26, 24)
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.TabIndex = 698
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 139)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(214, 34)
        Me.Label2.TabIndex = 699
        Me.Label2.Text = "Upit za izmnenu statusa prilikom spremajna prethodno kreiranog naloga"
        '
        'lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE
        '
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Appearance = Appearance15
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Location = New System.Drawing.Point(220, 146)
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Name = "lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE"
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.Size = New System.Drawing.Size(505, 23)
        Me.lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE.TabIndex = 700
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
        Me.CancelToolStripMenuItem.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'cbSER_CHECK_CONTACT_DATA_MAIL
        '
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.AutoEllipsis = True
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.Location = New System.Drawing.Point(6, 607)
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.Name = "cbSER_CHECK_CONTACT_DATA_MAIL"
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.Size = New System.Drawing.Size(748, 20)
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.TabIndex = 697
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.Text = "Provjera da li je u detaljima kontakta upisan e-mail  (prilikom odabira kontakta u" & _
            " nalogu ili rezervaciji)"
        Me.cbSER_CHECK_CONTACT_DATA_MAIL.UseVisualStyleBackColor = True
        '
        'cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA
        '
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.AutoEllipsis = True
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Location = New System.Drawing.Point(6, 670)
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Name = "cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA"
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Size = New System.Drawing.Size(745, 20)
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.TabIndex = 696
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.Text = "Prikaz polja za unos utrošenih sati i materijala na servisnoj primci"
        Me.cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA.UseVisualStyleBackColor = True
        '
        'cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION
        '
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.AutoEllipsis = True
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Location = New System.Drawing.Point(6, 649)
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Name = "cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION"
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Size = New System.Drawing.Size(745, 20)
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.TabIndex = 695
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.Text = "Dozvola spremanja naloga bez upisa kvara / radnog zadatka"
        Me.cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION.UseVisualStyleBackColor = True
        '
        'cbSER_ASK_ARTICAL_PRINT_ON_BACK
        '
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.AutoEllipsis = True
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.Location = New System.Drawing.Point(6, 626)
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.Name = "cbSER_ASK_ARTICAL_PRINT_ON_BACK"
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.Size = New System.Drawing.Size(745, 20)
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.TabIndex = 694
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.Text = "Upit za ispis liste artikala na poleđini servisne preimke"
        Me.cbSER_ASK_ARTICAL_PRINT_ON_BACK.UseVisualStyleBackColor = True
        '
        'cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC
        '
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.AutoEllipsis = True
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Location = New System.Drawing.Point(6, 516)
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Name = "cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC"
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Size = New System.Drawing.Size(748, 24)
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.TabIndex = 693
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.Text = "Prenos broja naloga te broja narudžbe kupca u napomenu računa prilikom kreiranja " & _
            "istog iz naloga"
        Me.cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(445, 275)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(213, 18)
        Me.Label12.TabIndex = 692
        Me.Label12.Text = "dana"
        '
        'numSER_OFFSET_DATE_PLAN_END
        '
        Appearance4.BackColor = System.Drawing.Color.LemonChiffon
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.numSER_OFFSET_DATE_PLAN_END.Appearance = Appearance4
        Me.numSER_OFFSET_DATE_PLAN_END.BackColor = System.Drawing.Color.LemonChiffon
        Me.numSER_OFFSET_DATE_PLAN_END.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numSER_OFFSET_DATE_PLAN_END.Location = New System.Drawing.Point(380, 270)
        Me.numSER_OFFSET_DATE_PLAN_END.MaxValue = 99.0R
        Me.numSER_OFFSET_DATE_PLAN_END.MinValue = 0
        Me.numSER_OFFSET_DATE_PLAN_END.Name = "numSER_OFFSET_DATE_PLAN_END"
        Me.numSER_OFFSET_DATE_PLAN_END.NullText = "0"
        Me.numSER_OFFSET_DATE_PLAN_END.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numSER_OFFSET_DATE_PLAN_END.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.numSER_OFFSET_DATE_PLAN_END.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numSER_OFFSET_DATE_PLAN_END.Size = New System.Drawing.Size(59, 23)
        Me.numSER_OFFSET_DATE_PLAN_END.TabIndex = 691
        Me.numSER_OFFSET_DATE_PLAN_END.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 270)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(465, 28)
        Me.Label10.TabIndex = 690
        Me.Label10.Text = "Predefinirani pomak datuma završetka u odnosu na datum unosa naloga"
        '
        'btnSER_PREDLOZAK_PRIMKA
        '
        Me.btnSER_PREDLOZAK_PRIMKA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSER_PREDLOZAK_PRIMKA.Appearance = Appearance5
        Me.btnSER_PREDLOZAK_PRIMKA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSER_PREDLOZAK_PRIMKA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnSER_PREDLOZAK_PRIMKA.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSER_PREDLOZAK_PRIMKA.HotTrackAppearance = Appearance8
        Me.btnSER_PREDLOZAK_PRIMKA.Location = New System.Drawing.Point(728, 205)
        Me.btnSER_PREDLOZAK_PRIMKA.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSER_PREDLOZAK_PRIMKA.Name = "btnSER_PREDLOZAK_PRIMKA"
        Me.btnSER_PREDLOZAK_PRIMKA.Size = New System.Drawing.Size(26, 24)
        Me.btnSER_PREDLOZAK_PRIMKA.TabIndex = 608
        Me.btnSER_PREDLOZAK_PRIMKA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSER_PREDLOZAK_PRIMKA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 205)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(214, 27)
        Me.Label7.TabIndex = 606
        Me.Label7.Text = "Predložak primke:"
        '
        'lblSER_PREDLOZAK_PRIMKA
        '
        Me.lblSER_PREDLOZAK_PRIMKA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSER_PREDLOZAK_PRIMKA.Appearance = Appearance13
        Me.lblSER_PREDLOZAK_PRIMKA.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSER_PREDLOZAK_PRIMKA.Location = New System.Drawing.Point(220, 205)
        Me.lblSER_PREDLOZAK_PRIMKA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSER_PREDLOZAK_PRIMKA.Name = "lblSER_PREDLOZAK_PRIMKA"
        Me.lblSER_PREDLOZAK_PRIMKA.Size = New System.Drawing.Size(505, 23)
        Me.lblSER_PREDLOZAK_PRIMKA.TabIndex = 607
        '
        'cbSER_CHECK_CONTACT_DATA_MOB
        '
        Me.cbSER_CHECK_CONTACT_DATA_MOB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSER_CHECK_CONTACT_DATA_MOB.AutoEllipsis = True
        Me.cbSER_CHECK_CONTACT_DATA_MOB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_CHECK_CONTACT_DATA_MOB.Location = New System.Drawing.Point(6, 588)
        Me.cbSER_CHECK_CONTACT_DATA_MOB.Name = "cbSER_CHECK_CONTACT_DATA_MOB"
        Me.cbSER_CHECK_CONTACT_DATA_MOB.Size = New System.Drawing.Size(748, 20)
        Me.cbSER_CHECK_CONTACT_DATA_MOB.TabIndex = 605
        Me.cbSER_CHECK_CONTACT_DATA_MOB.Text = "Provjera da li je u detaljima kontakta upisan broj mobitela (prilikom odabira kont" & _
            "akta u nalogu ili rezervaciji)"
        Me.cbSER_CHECK_CONTACT_DATA_MOB.UseVisualStyleBackColor = True
        '
        'cb_SER_OPERACIJE_GROUP_BY_NALOG
        '
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.AutoEllipsis = True
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.Location = New System.Drawing.Point(6, 564)
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.Name = "cb_SER_OPERACIJE_GROUP_BY_NALOG"
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.Size = New System.Drawing.Size(748, 24)
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.TabIndex = 604
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.Text = "Lista operacija grupirana po nalogu"
        Me.cb_SER_OPERACIJE_GROUP_BY_NALOG.UseVisualStyleBackColor = True
        '
        'cb_SER_SET_LOGED_USER_AS_ASSIGNED
        '
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.AutoEllipsis = True
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.Location = New System.Drawing.Point(6, 324)
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.Name = "cb_SER_SET_LOGED_USER_AS_ASSIGNED"
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.Size = New System.Drawing.Size(748, 24)
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.TabIndex = 603
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.Text = "Ukoliko nije postavljen predefinirani korisnik za istoga postaviti trenutno logira" & _
            "nog korisnika"
        Me.cb_SER_SET_LOGED_USER_AS_ASSIGNED.UseVisualStyleBackColor = True
        '
        'cb_SER_MAXIMIZE_NALOG
        '
        Me.cb_SER_MAXIMIZE_NALOG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SER_MAXIMIZE_NALOG.AutoEllipsis = True
        Me.cb_SER_MAXIMIZE_NALOG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_MAXIMIZE_NALOG.Location = New System.Drawing.Point(6, 300)
        Me.cb_SER_MAXIMIZE_NALOG.Name = "cb_SER_MAXIMIZE_NALOG"
        Me.cb_SER_MAXIMIZE_NALOG.Size = New System.Drawing.Size(748, 24)
        Me.cb_SER_MAXIMIZE_NALOG.TabIndex = 602
        Me.cb_SER_MAXIMIZE_NALOG.Text = "Maksimiziranje radnog naloga"
        Me.cb_SER_MAXIMIZE_NALOG.UseVisualStyleBackColor = True
        '
        'lblOperacijaStatus
        '
        Me.lblOperacijaStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblOperacijaStatus.Appearance = Appearance3
        Me.lblOperacijaStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblOperacijaStatus.Location = New System.Drawing.Point(220, 66)
        Me.lblOperacijaStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblOperacijaStatus.Name = "lblOperacijaStatus"
        Me.lblOperacijaStatus.Size = New System.Drawing.Size(505, 23)
        Me.lblOperacijaStatus.TabIndex = 601
        '
        'btnListOperacijatatus
        '
        Me.btnListOperacijatatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListOperacijatatus.Appearance = Appearance9
        Me.btnListOperacijatatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListOperacijatatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnListOperacijatatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListOperacijatatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListOperacijatatus.HotTrackAppearance = Appearance7
        Me.btnListOperacijatatus.Location = New System.Drawing.Point(728, 66)
        Me.btnListOperacijatatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListOperacijatatus.Name = "btnListOperacijatatus"
        Me.btnListOperacijatatus.ShowOutline = False
        Me.btnListOperacijatatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListOperacijatatus.TabIndex = 599
        Me.btnListOperacijatatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListOperacijatatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 64)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(214, 21)
        Me.Label3.TabIndex = 600
        Me.Label3.Text = "Prededinirani status operacije:"
        '
        'cb_SER_ISPIS_SIFRA
        '
        Me.cb_SER_ISPIS_SIFRA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SER_ISPIS_SIFRA.AutoEllipsis = True
        Me.cb_SER_ISPIS_SIFRA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_ISPIS_SIFRA.Location = New System.Drawing.Point(6, 540)
        Me.cb_SER_ISPIS_SIFRA.Name = "cb_SER_ISPIS_SIFRA"
        Me.cb_SER_ISPIS_SIFRA.Size = New System.Drawing.Size(748, 24)
        Me.cb_SER_ISPIS_SIFRA.TabIndex = 598
        Me.cb_SER_ISPIS_SIFRA.Text = "Ispis šifre artikla u servisnom nalogu"
        Me.cb_SER_ISPIS_SIFRA.UseVisualStyleBackColor = True
        '
        'cb_SER_TRANSFER_DESC_TO_FROM_OFFER
        '
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.AutoEllipsis = True
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Location = New System.Drawing.Point(6, 492)
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Name = "cb_SER_TRANSFER_DESC_TO_FROM_OFFER"
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Size = New System.Drawing.Size(748, 24)
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.TabIndex = 597
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.Text = "Kopiranje napomene iz 'Ponude' u 'Nalog' i obratno"
        Me.cb_SER_TRANSFER_DESC_TO_FROM_OFFER.UseVisualStyleBackColor = True
        '
        'cb_SER_TRANSFER_DATA_TO_BILL_DESC
        '
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.AutoEllipsis = True
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.Location = New System.Drawing.Point(6, 468)
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.Name = "cb_SER_TRANSFER_DATA_TO_BILL_DESC"
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.Size = New System.Drawing.Size(748, 24)
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.TabIndex = 596
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.Text = "Prenos podataka predmeta servisa u napomenu računa"
        Me.cb_SER_TRANSFER_DATA_TO_BILL_DESC.UseVisualStyleBackColor = True
        '
        'btnSER_PREDLOZAK_NALOG
        '
        Me.btnSER_PREDLOZAK_NALOG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSER_PREDLOZAK_NALOG.Appearance = Appearance11
        Me.btnSER_PREDLOZAK_NALOG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSER_PREDLOZAK_NALOG.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnSER_PREDLOZAK_NALOG.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSER_PREDLOZAK_NALOG.HotTrackAppearance = Appearance19
        Me.btnSER_PREDLOZAK_NALOG.Location = New System.Drawing.Point(728, 178)
        Me.btnSER_PREDLOZAK_NALOG.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSER_PREDLOZAK_NALOG.Name = "btnSER_PREDLOZAK_NALOG"
        Me.btnSER_PREDLOZAK_NALOG.Size = New System.Drawing.Size(26, 24)
        Me.btnSER_PREDLOZAK_NALOG.TabIndex = 595
        Me.btnSER_PREDLOZAK_NALOG.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSER_PREDLOZAK_NALOG.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label6
        '
        Me.Label6.AutoEllipsis = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 178)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(214, 27)
        Me.Label6.TabIndex = 593
        Me.Label6.Text = "Predložak naloga:"
        '
        'lblSER_PREDLOZAK_NALOG
        '
        Me.lblSER_PREDLOZAK_NALOG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSER_PREDLOZAK_NALOG.Appearance = Appearance16
        Me.lblSER_PREDLOZAK_NALOG.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSER_PREDLOZAK_NALOG.Location = New System.Drawing.Point(220, 178)
        Me.lblSER_PREDLOZAK_NALOG.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSER_PREDLOZAK_NALOG.Name = "lblSER_PREDLOZAK_NALOG"
        Me.lblSER_PREDLOZAK_NALOG.Size = New System.Drawing.Size(505, 23)
        Me.lblSER_PREDLOZAK_NALOG.TabIndex = 594
        '
        'cb_NALOG_PRIMKA_A5
        '
        Me.cb_NALOG_PRIMKA_A5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_NALOG_PRIMKA_A5.AutoEllipsis = True
        Me.cb_NALOG_PRIMKA_A5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOG_PRIMKA_A5.Location = New System.Drawing.Point(6, 444)
        Me.cb_NALOG_PRIMKA_A5.Name = "cb_NALOG_PRIMKA_A5"
        Me.cb_NALOG_PRIMKA_A5.Size = New System.Drawing.Size(748, 24)
        Me.cb_NALOG_PRIMKA_A5.TabIndex = 591
        Me.cb_NALOG_PRIMKA_A5.Text = "Radni nalog / servisna primka - Ispis -A5 Format"
        Me.cb_NALOG_PRIMKA_A5.UseVisualStyleBackColor = True
        '
        'cb_NALOG_NO_PRICE
        '
        Me.cb_NALOG_NO_PRICE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_NALOG_NO_PRICE.AutoEllipsis = True
        Me.cb_NALOG_NO_PRICE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOG_NO_PRICE.Location = New System.Drawing.Point(6, 420)
        Me.cb_NALOG_NO_PRICE.Name = "cb_NALOG_NO_PRICE"
        Me.cb_NALOG_NO_PRICE.Size = New System.Drawing.Size(748, 24)
        Me.cb_NALOG_NO_PRICE.TabIndex = 590
        Me.cb_NALOG_NO_PRICE.Text = "Radni nalog - Ispis samo količina, BEZ CIJENA -A4"
        Me.cb_NALOG_NO_PRICE.UseVisualStyleBackColor = True
        '
        'cb_NALOZI_AUTO_OPEN
        '
        Me.cb_NALOZI_AUTO_OPEN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_NALOZI_AUTO_OPEN.AutoEllipsis = True
        Me.cb_NALOZI_AUTO_OPEN.Checked = True
        Me.cb_NALOZI_AUTO_OPEN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_NALOZI_AUTO_OPEN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOZI_AUTO_OPEN.Location = New System.Drawing.Point(6, 396)
        Me.cb_NALOZI_AUTO_OPEN.Name = "cb_NALOZI_AUTO_OPEN"
        Me.cb_NALOZI_AUTO_OPEN.Size = New System.Drawing.Size(748, 24)
        Me.cb_NALOZI_AUTO_OPEN.TabIndex = 589
        Me.cb_NALOZI_AUTO_OPEN.Text = "Automatsko otvaranje liste naloga prilikom pokretanja modula 'SERVIS'"
        Me.cb_NALOZI_AUTO_OPEN.UseVisualStyleBackColor = True
        '
        'cb_NALOG_CLOSE_AFTER_FACTURE
        '
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.AutoEllipsis = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Checked = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Location = New System.Drawing.Point(6, 372)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Name = "cb_NALOG_CLOSE_AFTER_FACTURE"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Size = New System.Drawing.Size(748, 24)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.TabIndex = 588
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Text = "Automatsko printanje maloprodajnih računa na predefinirani printer nakon zaključi" & _
            "vanja istih iz naloga, te zatvaranje računa i naloga"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.UseVisualStyleBackColor = True
        '
        'btnListFactureStatus
        '
        Me.btnListFactureStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListFactureStatus.Appearance = Appearance29
        Me.btnListFactureStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListFactureStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnListFactureStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListFactureStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListFactureStatus.HotTrackAppearance = Appearance23
        Me.btnListFactureStatus.Location = New System.Drawing.Point(728, 117)
        Me.btnListFactureStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListFactureStatus.Name = "btnListFactureStatus"
        Me.btnListFactureStatus.ShowOutline = False
        Me.btnListFactureStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListFactureStatus.TabIndex = 585
        Me.btnListFactureStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListFactureStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 111)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(214, 34)
        Me.Label4.TabIndex = 586
        Me.Label4.Text = "Nakon izdavanja računa/plaćanja iz naloga automatski prelazak u status:"
        '
        'lblFactureStatus
        '
        Me.lblFactureStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblFactureStatus.Appearance = Appearance25
        Me.lblFactureStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblFactureStatus.Location = New System.Drawing.Point(220, 118)
        Me.lblFactureStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblFactureStatus.Name = "lblFactureStatus"
        Me.lblFactureStatus.Size = New System.Drawing.Size(505, 23)
        Me.lblFactureStatus.TabIndex = 587
        '
        'cmbIspisKorisnik
        '
        ValueListItem3.DataValue = "ValueListItem0"
        ValueListItem3.DisplayText = "Ime i prezime korisnika"
        ValueListItem4.DataValue = "0"
        ValueListItem4.DisplayText = "Oznaka korisnika"
        Me.cmbIspisKorisnik.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4})
        Me.cmbIspisKorisnik.Location = New System.Drawing.Point(220, 243)
        Me.cmbIspisKorisnik.Name = "cmbIspisKorisnik"
        Me.cmbIspisKorisnik.Size = New System.Drawing.Size(189, 21)
        Me.cmbIspisKorisnik.TabIndex = 583
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 242)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(211, 25)
        Me.Label11.TabIndex = 584
        Me.Label11.Text = "Ispis korisnika na primku / nalog:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbShow_SM_ReportPreview
        '
        Me.cbShow_SM_ReportPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbShow_SM_ReportPreview.AutoEllipsis = True
        Me.cbShow_SM_ReportPreview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbShow_SM_ReportPreview.Location = New System.Drawing.Point(6, 348)
        Me.cbShow_SM_ReportPreview.Name = "cbShow_SM_ReportPreview"
        Me.cbShow_SM_ReportPreview.Size = New System.Drawing.Size(748, 24)
        Me.cbShow_SM_ReportPreview.TabIndex = 394
        Me.cbShow_SM_ReportPreview.Text = "Prikazati servisnu primku ili nalog prije ispisa:"
        '
        'lblUserAssigned
        '
        Me.lblUserAssigned.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblUserAssigned.Appearance = Appearance2
        Me.lblUserAssigned.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblUserAssigned.Location = New System.Drawing.Point(220, 92)
        Me.lblUserAssigned.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserAssigned.Name = "lblUserAssigned"
        Me.lblUserAssigned.Size = New System.Drawing.Size(505, 23)
        Me.lblUserAssigned.TabIndex = 380
        '
        'lblNalogStatus
        '
        Me.lblNalogStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNalogStatus.Appearance = Appearance17
        Me.lblNalogStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblNalogStatus.Location = New System.Drawing.Point(220, 39)
        Me.lblNalogStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalogStatus.Name = "lblNalogStatus"
        Me.lblNalogStatus.Size = New System.Drawing.Size(505, 23)
        Me.lblNalogStatus.TabIndex = 379
        '
        'lblNalogType
        '
        Me.lblNalogType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNalogType.Appearance = Appearance10
        Me.lblNalogType.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblNalogType.Location = New System.Drawing.Point(220, 13)
        Me.lblNalogType.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalogType.Name = "lblNalogType"
        Me.lblNalogType.Size = New System.Drawing.Size(505, 23)
        Me.lblNalogType.TabIndex = 378
        '
        'btnListNalogStatus
        '
        Me.btnListNalogStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalogStatus.Appearance = Appearance20
        Me.btnListNalogStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalogStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnListNalogStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalogStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalogStatus.HotTrackAppearance = Appearance1
        Me.btnListNalogStatus.Location = New System.Drawing.Point(728, 39)
        Me.btnListNalogStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNalogStatus.Name = "btnListNalogStatus"
        Me.btnListNalogStatus.ShowOutline = False
        Me.btnListNalogStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListNalogStatus.TabIndex = 373
        Me.btnListNalogStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalogStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 37)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(214, 21)
        Me.Label1.TabIndex = 377
        Me.Label1.Text = "Prededinirani status naloga:"
        '
        'btnListNalogType
        '
        Me.btnListNalogType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalogType.Appearance = Appearance22
        Me.btnListNalogType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalogType.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnListNalogType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalogType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalogType.HotTrackAppearance = Appearance12
        Me.btnListNalogType.Location = New System.Drawing.Point(728, 12)
        Me.btnListNalogType.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNalogType.Name = "btnListNalogType"
        Me.btnListNalogType.ShowOutline = False
        Me.btnListNalogType.Size = New System.Drawing.Size(26, 24)
        Me.btnListNalogType.TabIndex = 372
        Me.btnListNalogType.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalogType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 13)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(214, 21)
        Me.Label8.TabIndex = 376
        Me.Label8.Text = "Predefinirana vrsta naloga:"
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance24
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance21
        Me.btnListUsers.Location = New System.Drawing.Point(728, 92)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(26, 24)
        Me.btnListUsers.TabIndex = 374
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 88)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(214, 21)
        Me.Label5.TabIndex = 375
        Me.Label5.Text = "Predefinirani korisnik:"
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 699)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(761, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance95.BackColor = System.Drawing.Color.White
        Appearance95.BackColor2 = System.Drawing.Color.DarkGray
        Appearance95.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance95.ForeColor = System.Drawing.Color.Black
        Appearance95.Image = Global.ELTAREN.My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance95
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPToolbarCommand
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance18
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(562, 8)
        Me.btnOK.Name = "btnOK"
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance26
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_ADMIN_LOCAL_SERVIS_ORIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(771, 749)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_ADMIN_LOCAL_SERVIS_ORIG"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "xLokalne postavke"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.cmsCoppyCancel.ResumeLayout(False)
        CType(Me.numSER_OFFSET_DATE_PLAN_END, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIspisKorisnik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lblUserAssigned As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNalogStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNalogType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNalogStatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnListNalogType As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cbShow_SM_ReportPreview As System.Windows.Forms.CheckBox
    Friend WithEvents cmbIspisKorisnik As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnListFactureStatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblFactureStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cb_NALOG_CLOSE_AFTER_FACTURE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_NALOZI_AUTO_OPEN As System.Windows.Forms.CheckBox
    Friend WithEvents cb_NALOG_NO_PRICE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_NALOG_PRIMKA_A5 As System.Windows.Forms.CheckBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSER_PREDLOZAK_NALOG As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSER_PREDLOZAK_NALOG As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cb_SER_TRANSFER_DATA_TO_BILL_DESC As System.Windows.Forms.CheckBox
    Friend WithEvents cb_SER_TRANSFER_DESC_TO_FROM_OFFER As System.Windows.Forms.CheckBox
    Friend WithEvents cb_SER_ISPIS_SIFRA As System.Windows.Forms.CheckBox
    Friend WithEvents lblOperacijaStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListOperacijatatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_SER_SET_LOGED_USER_AS_ASSIGNED As System.Windows.Forms.CheckBox
    Friend WithEvents cb_SER_MAXIMIZE_NALOG As System.Windows.Forms.CheckBox
    Friend WithEvents cb_SER_OPERACIJE_GROUP_BY_NALOG As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_CHECK_CONTACT_DATA_MOB As System.Windows.Forms.CheckBox
    Friend WithEvents btnSER_PREDLOZAK_PRIMKA As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSER_PREDLOZAK_PRIMKA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents numSER_OFFSET_DATE_PLAN_END As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cb_SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_ASK_ARTICAL_PRINT_ON_BACK As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_ALLOW_SAVE_WITHOUT_DESCRIPTION As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_PRINT_SATI_MATER_ON_SER_PRIMKA As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_CHECK_CONTACT_DATA_MAIL As System.Windows.Forms.CheckBox
    Friend WithEvents btnSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSER_DEFAULT_STATUS_ID_QUERY_ON_SAVE As Infragistics.Win.Misc.UltraLabel
End Class
