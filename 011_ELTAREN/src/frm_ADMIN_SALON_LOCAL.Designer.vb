<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADMIN_SALON_LOCAL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_SALON_LOCAL))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbSER_CHECK_CONTACT_DATA = New System.Windows.Forms.CheckBox()
        Me.cbSHOW_NEW_BILL = New System.Windows.Forms.CheckBox()
        Me.cb_SALON_SO_USE = New System.Windows.Forms.CheckBox()
        Me.cb_NALOZI_AUTO_OPEN = New System.Windows.Forms.CheckBox()
        Me.cb_NALOG_CLOSE_AFTER_FACTURE = New System.Windows.Forms.CheckBox()
        Me.cbShow_SM_ReportPreview = New System.Windows.Forms.CheckBox()
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnListFactureStatus = New Infragistics.Win.Misc.UltraButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblFactureStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserAssigned = New Infragistics.Win.Misc.UltraLabel()
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER = New System.Windows.Forms.CheckBox()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.pan1.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btnCANCEL.Appearance = Appearance1
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance2
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(435, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance3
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
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.cbSER_CHECK_CONTACT_DATA)
        Me.pan1.Controls.Add(Me.cbSHOW_NEW_BILL)
        Me.pan1.Controls.Add(Me.cb_SALON_SO_USE)
        Me.pan1.Controls.Add(Me.cb_NALOZI_AUTO_OPEN)
        Me.pan1.Controls.Add(Me.cb_NALOG_CLOSE_AFTER_FACTURE)
        Me.pan1.Controls.Add(Me.cbShow_SM_ReportPreview)
        Me.pan1.Controls.Add(Me.lblNalogStatus)
        Me.pan1.Controls.Add(Me.btnListNalogStatus)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.btnListUsers)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.btnListFactureStatus)
        Me.pan1.Controls.Add(Me.Label8)
        Me.pan1.Controls.Add(Me.lblFactureStatus)
        Me.pan1.Controls.Add(Me.lblUserAssigned)
        Me.pan1.Controls.Add(Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(534, 278)
        Me.pan1.TabIndex = 0
        '
        'cbSER_CHECK_CONTACT_DATA
        '
        Me.cbSER_CHECK_CONTACT_DATA.AutoEllipsis = True
        Me.cbSER_CHECK_CONTACT_DATA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_CHECK_CONTACT_DATA.Location = New System.Drawing.Point(7, 201)
        Me.cbSER_CHECK_CONTACT_DATA.Name = "cbSER_CHECK_CONTACT_DATA"
        Me.cbSER_CHECK_CONTACT_DATA.Size = New System.Drawing.Size(517, 31)
        Me.cbSER_CHECK_CONTACT_DATA.TabIndex = 400
        Me.cbSER_CHECK_CONTACT_DATA.Text = "Provjera da li su u detaljima kontakta upisani broj mobitela i e-mail " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(prilikom odabira k" &
    "ontakta u nalogu ili rezervaciji)"
        Me.cbSER_CHECK_CONTACT_DATA.UseVisualStyleBackColor = True
        '
        'cbSHOW_NEW_BILL
        '
        Me.cbSHOW_NEW_BILL.AutoEllipsis = True
        Me.cbSHOW_NEW_BILL.Checked = True
        Me.cbSHOW_NEW_BILL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSHOW_NEW_BILL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSHOW_NEW_BILL.Location = New System.Drawing.Point(6, 178)
        Me.cbSHOW_NEW_BILL.Name = "cbSHOW_NEW_BILL"
        Me.cbSHOW_NEW_BILL.Size = New System.Drawing.Size(517, 24)
        Me.cbSHOW_NEW_BILL.TabIndex = 399
        Me.cbSHOW_NEW_BILL.Text = "Prikaz ikone 'Novi račun'"
        Me.cbSHOW_NEW_BILL.UseVisualStyleBackColor = True
        '
        'cb_SALON_SO_USE
        '
        Me.cb_SALON_SO_USE.AutoEllipsis = True
        Me.cb_SALON_SO_USE.Checked = True
        Me.cb_SALON_SO_USE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_SALON_SO_USE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SALON_SO_USE.Location = New System.Drawing.Point(6, 155)
        Me.cb_SALON_SO_USE.Name = "cb_SALON_SO_USE"
        Me.cb_SALON_SO_USE.Size = New System.Drawing.Size(517, 24)
        Me.cb_SALON_SO_USE.TabIndex = 398
        Me.cb_SALON_SO_USE.Text = "Upotreba 'Prodajnih naloga'"
        Me.cb_SALON_SO_USE.UseVisualStyleBackColor = True
        '
        'cb_NALOZI_AUTO_OPEN
        '
        Me.cb_NALOZI_AUTO_OPEN.AutoEllipsis = True
        Me.cb_NALOZI_AUTO_OPEN.Checked = True
        Me.cb_NALOZI_AUTO_OPEN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_NALOZI_AUTO_OPEN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOZI_AUTO_OPEN.Location = New System.Drawing.Point(6, 127)
        Me.cb_NALOZI_AUTO_OPEN.Name = "cb_NALOZI_AUTO_OPEN"
        Me.cb_NALOZI_AUTO_OPEN.Size = New System.Drawing.Size(517, 31)
        Me.cb_NALOZI_AUTO_OPEN.TabIndex = 397
        Me.cb_NALOZI_AUTO_OPEN.Text = "Automatsko otvaranje liste naloga prilikom pokretanja modula 'Salon ljepote'"
        Me.cb_NALOZI_AUTO_OPEN.UseVisualStyleBackColor = True
        '
        'cb_NALOG_CLOSE_AFTER_FACTURE
        '
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.AutoEllipsis = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Checked = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Location = New System.Drawing.Point(6, 95)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Name = "cb_NALOG_CLOSE_AFTER_FACTURE"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Size = New System.Drawing.Size(517, 32)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.TabIndex = 396
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Text = "Automatsko printanje maloprodajnih računa na predefinirani printer nakon zaključi" &
    "vanja istih iz naloga, te zatvaranje računa i naloga"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.UseVisualStyleBackColor = True
        '
        'cbShow_SM_ReportPreview
        '
        Me.cbShow_SM_ReportPreview.AutoEllipsis = True
        Me.cbShow_SM_ReportPreview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbShow_SM_ReportPreview.Location = New System.Drawing.Point(3, 312)
        Me.cbShow_SM_ReportPreview.Name = "cbShow_SM_ReportPreview"
        Me.cbShow_SM_ReportPreview.Size = New System.Drawing.Size(262, 17)
        Me.cbShow_SM_ReportPreview.TabIndex = 394
        Me.cbShow_SM_ReportPreview.Text = "Prikaz servisne primke ili naloga prije ispisa"
        Me.cbShow_SM_ReportPreview.Visible = False
        '
        'lblNalogStatus
        '
        Me.lblNalogStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNalogStatus.Appearance = Appearance4
        Me.lblNalogStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblNalogStatus.Location = New System.Drawing.Point(156, 39)
        Me.lblNalogStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalogStatus.Name = "lblNalogStatus"
        Me.lblNalogStatus.Size = New System.Drawing.Size(342, 23)
        Me.lblNalogStatus.TabIndex = 379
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
        Me.CancelToolStripMenuItem.Image = CType(resources.GetObject("CancelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'btnListNalogStatus
        '
        Me.btnListNalogStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalogStatus.Appearance = Appearance5
        Me.btnListNalogStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalogStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListNalogStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalogStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalogStatus.HotTrackAppearance = Appearance6
        Me.btnListNalogStatus.Location = New System.Drawing.Point(501, 39)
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
        Me.Label1.Size = New System.Drawing.Size(150, 21)
        Me.Label1.TabIndex = 377
        Me.Label1.Text = "Prededinirani status naloga:"
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance7
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance8
        Me.btnListUsers.Location = New System.Drawing.Point(501, 13)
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
        Me.Label5.Location = New System.Drawing.Point(3, 9)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(150, 21)
        Me.Label5.TabIndex = 375
        Me.Label5.Text = "Predefinirani djelatnik:"
        '
        'btnListFactureStatus
        '
        Me.btnListFactureStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListFactureStatus.Appearance = Appearance9
        Me.btnListFactureStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListFactureStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnListFactureStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListFactureStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListFactureStatus.HotTrackAppearance = Appearance10
        Me.btnListFactureStatus.Location = New System.Drawing.Point(501, 65)
        Me.btnListFactureStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListFactureStatus.Name = "btnListFactureStatus"
        Me.btnListFactureStatus.ShowOutline = False
        Me.btnListFactureStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListFactureStatus.TabIndex = 372
        Me.btnListFactureStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListFactureStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 58)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(150, 34)
        Me.Label8.TabIndex = 376
        Me.Label8.Text = "Nakon izdavanja računa automatski prelazak u status:"
        '
        'lblFactureStatus
        '
        Me.lblFactureStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblFactureStatus.Appearance = Appearance11
        Me.lblFactureStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblFactureStatus.Location = New System.Drawing.Point(156, 65)
        Me.lblFactureStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblFactureStatus.Name = "lblFactureStatus"
        Me.lblFactureStatus.Size = New System.Drawing.Size(342, 23)
        Me.lblFactureStatus.TabIndex = 378
        '
        'lblUserAssigned
        '
        Me.lblUserAssigned.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblUserAssigned.Appearance = Appearance12
        Me.lblUserAssigned.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblUserAssigned.Location = New System.Drawing.Point(156, 13)
        Me.lblUserAssigned.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserAssigned.Name = "lblUserAssigned"
        Me.lblUserAssigned.Size = New System.Drawing.Size(342, 23)
        Me.lblUserAssigned.TabIndex = 380
        '
        'cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER
        '
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.AutoEllipsis = True
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.Location = New System.Drawing.Point(6, 234)
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.Name = "cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER"
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.Size = New System.Drawing.Size(516, 35)
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.TabIndex = 401
        Me.cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER.Text = "Obavijest o postojanju artikala s normativom za koje je potrebno kreirati izdatnic" &
    "u" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(nakon kreiranja računa za nalog)"
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 287)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(534, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Black
        Appearance13.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance13
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance14
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(335, 8)
        Me.btnOK.Name = "btnOK"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance15
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_ADMIN_SALON_LOCAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(544, 337)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ADMIN_SALON_LOCAL"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lokalne postavke - SALON LJEPOTE"
        Me.pan1.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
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
    Friend WithEvents btnListNalogStatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cbShow_SM_ReportPreview As System.Windows.Forms.CheckBox
    Friend WithEvents lblFactureStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListFactureStatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cb_NALOG_CLOSE_AFTER_FACTURE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_NALOZI_AUTO_OPEN As System.Windows.Forms.CheckBox
    Friend WithEvents cb_SALON_SO_USE As System.Windows.Forms.CheckBox
    Friend WithEvents cbSHOW_NEW_BILL As System.Windows.Forms.CheckBox
    Friend WithEvents cbSER_CHECK_CONTACT_DATA As System.Windows.Forms.CheckBox
    Private WithEvents cbSERVIS_IZDATNICA_BY_NORMATIV_REMINDER As System.Windows.Forms.CheckBox
End Class
