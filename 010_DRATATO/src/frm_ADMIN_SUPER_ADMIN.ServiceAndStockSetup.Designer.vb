Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_SUPER_ADMIN))
        Dim Appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'btnSER_NALAZ_ANAMNEZA_HEADER_TEXT
        '
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance222.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.HotTrackAppearance = Appearance222
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Location = New System.Drawing.Point(383, 8)
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Name = "btnSER_NALAZ_ANAMNEZA_HEADER_TEXT"
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Size = New System.Drawing.Size(79, 28)
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.TabIndex = 656
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.Text = "Promijeni"
        Me.btnSER_NALAZ_ANAMNEZA_HEADER_TEXT.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cbSER_PRINT_HEADER
        '
        Me.cbSER_PRINT_HEADER.AutoSize = True
        Me.cbSER_PRINT_HEADER.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_PRINT_HEADER.Location = New System.Drawing.Point(460, 263)
        Me.cbSER_PRINT_HEADER.Name = "cbSER_PRINT_HEADER"
        Me.cbSER_PRINT_HEADER.Size = New System.Drawing.Size(201, 17)
        Me.cbSER_PRINT_HEADER.TabIndex = 660
        Me.cbSER_PRINT_HEADER.Text = "Ispis header-a u predlošku za nalaze"
        Me.cbSER_PRINT_HEADER.UseVisualStyleBackColor = True
        '
        'btnSER_STATUS_CHECK_URL
        '
        Me.btnSER_STATUS_CHECK_URL.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSER_STATUS_CHECK_URL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSER_STATUS_CHECK_URL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnSER_STATUS_CHECK_URL.ForeColor = System.Drawing.Color.Black
        Me.btnSER_STATUS_CHECK_URL.Location = New System.Drawing.Point(375, 326)
        Me.btnSER_STATUS_CHECK_URL.Name = "btnSER_STATUS_CHECK_URL"
        Me.btnSER_STATUS_CHECK_URL.Size = New System.Drawing.Size(69, 23)
        Me.btnSER_STATUS_CHECK_URL.TabIndex = 659
        Me.btnSER_STATUS_CHECK_URL.Text = "Postavi"
        Me.btnSER_STATUS_CHECK_URL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSER_STATUS_CHECK_URL.UseVisualStyleBackColor = False
        '
        'lblSER_STATUS_CHECK_URL
        '
        Me.lblSER_STATUS_CHECK_URL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSER_STATUS_CHECK_URL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSER_STATUS_CHECK_URL.ForeColor = System.Drawing.Color.Black
        Me.lblSER_STATUS_CHECK_URL.Location = New System.Drawing.Point(8, 355)
        Me.lblSER_STATUS_CHECK_URL.MaxLength = 100
        Me.lblSER_STATUS_CHECK_URL.Name = "lblSER_STATUS_CHECK_URL"
        Me.lblSER_STATUS_CHECK_URL.Size = New System.Drawing.Size(432, 23)
        Me.lblSER_STATUS_CHECK_URL.TabIndex = 644
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label37.Location = New System.Drawing.Point(13, 318)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(392, 34)
        Me.Label37.TabIndex = 643
        Me.Label37.Text = "URL stranice za provjeru statusa naloga" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-ukoliko se unese isti se prikazuje" & _
    " u servisnoj primci u obliku qr koda"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.rbSER_OPIS_OPTION_1)
        Me.GroupBox13.Controls.Add(Me.rbSER_OPIS_OPTION_0)
        Me.GroupBox13.Location = New System.Drawing.Point(14, 186)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(389, 45)
        Me.GroupBox13.TabIndex = 642
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Lista kod unosa predefiniranih opisa za kvar"
        '
        'rbSER_OPIS_OPTION_1
        '
        Me.rbSER_OPIS_OPTION_1.AutoSize = True
        Me.rbSER_OPIS_OPTION_1.Location = New System.Drawing.Point(211, 19)
        Me.rbSER_OPIS_OPTION_1.Name = "rbSER_OPIS_OPTION_1"
        Me.rbSER_OPIS_OPTION_1.Size = New System.Drawing.Size(180, 20)
        Me.rbSER_OPIS_OPTION_1.TabIndex = 1
        Me.rbSER_OPIS_OPTION_1.Text = "Opis -> Provjera / Izmjena"
        Me.rbSER_OPIS_OPTION_1.UseVisualStyleBackColor = True
        '
        'rbSER_OPIS_OPTION_0
        '
        Me.rbSER_OPIS_OPTION_0.AutoSize = True
        Me.rbSER_OPIS_OPTION_0.Checked = True
        Me.rbSER_OPIS_OPTION_0.Location = New System.Drawing.Point(17, 19)
        Me.rbSER_OPIS_OPTION_0.Name = "rbSER_OPIS_OPTION_0"
        Me.rbSER_OPIS_OPTION_0.Size = New System.Drawing.Size(140, 20)
        Me.rbSER_OPIS_OPTION_0.TabIndex = 0
        Me.rbSER_OPIS_OPTION_0.TabStop = True
        Me.rbSER_OPIS_OPTION_0.Text = "Slobodni unos opisa"
        Me.rbSER_OPIS_OPTION_0.UseVisualStyleBackColor = True
        '
        'cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE
        '
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.AutoEllipsis = True
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.Location = New System.Drawing.Point(460, 205)
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.Name = "cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE"
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.Size = New System.Drawing.Size(323, 52)
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.TabIndex = 641
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.Text = "Radni nalozi -OPERACIJE - da li je postavljeno prolazno skladište proizvodnje  na " & _
    "koje se međuskladišnicom prebaccuje roba sa skladišta sirovina"
        Me.cbSER_HAVE_PROIZVODNJA_PROLAZNO_SKLADISTE.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.btnSER_NALOZI_PATH)
        Me.GroupBox9.Controls.Add(Me.lblSER_NALOZI_PATH)
        Me.GroupBox9.Location = New System.Drawing.Point(14, 246)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(430, 57)
        Me.GroupBox9.TabIndex = 638
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Lokalne postavke koje prebrisuju sistemske"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(119, 20)
        Me.Label19.TabIndex = 705
        Me.Label19.Text = "Staza nalozi:"
        '
        'btnSER_NALOZI_PATH
        '
        Me.btnSER_NALOZI_PATH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance85.Image = CType(resources.GetObject("Appearance85.Image"), Object)
        Appearance85.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSER_NALOZI_PATH.Appearance = Appearance85
        Me.btnSER_NALOZI_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSER_NALOZI_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSER_NALOZI_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance155.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSER_NALOZI_PATH.HotTrackAppearance = Appearance155
        Me.btnSER_NALOZI_PATH.Location = New System.Drawing.Point(396, 28)
        Me.btnSER_NALOZI_PATH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSER_NALOZI_PATH.Name = "btnSER_NALOZI_PATH"
        Me.btnSER_NALOZI_PATH.Size = New System.Drawing.Size(30, 23)
        Me.btnSER_NALOZI_PATH.TabIndex = 707
        Me.btnSER_NALOZI_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSER_NALOZI_PATH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSER_NALOZI_PATH
        '
        Me.lblSER_NALOZI_PATH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSER_NALOZI_PATH.Appearance = Appearance37
        Me.lblSER_NALOZI_PATH.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSER_NALOZI_PATH.Location = New System.Drawing.Point(131, 28)
        Me.lblSER_NALOZI_PATH.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSER_NALOZI_PATH.Name = "lblSER_NALOZI_PATH"
        Me.lblSER_NALOZI_PATH.Size = New System.Drawing.Size(258, 23)
        Me.lblSER_NALOZI_PATH.TabIndex = 706
        '
        'cbSER_ONLY_USLUGA_ADD_IN_NALOG
        '
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.AutoSize = True
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.Location = New System.Drawing.Point(461, 140)
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.Name = "cbSER_ONLY_USLUGA_ADD_IN_NALOG"
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.Size = New System.Drawing.Size(202, 17)
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.TabIndex = 640
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.Text = "Dozvola unosa samo usluga u naloge"
        Me.cbSER_ONLY_USLUGA_ADD_IN_NALOG.UseVisualStyleBackColor = True
        '
        'cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK
        '
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.AutoSize = True
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.Location = New System.Drawing.Point(11, 631)
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.Name = "cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK"
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.Size = New System.Drawing.Size(294, 17)
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.TabIndex = 639
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.Text = "Koristiti mapu projekta za zadatke(ne kreitati pod mape)"
        Me.cb_PRO_USE_PROJECT_DOC_PATH_FOR_TASK.UseVisualStyleBackColor = True
        '
        'cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME
        '
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.AutoSize = True
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.Location = New System.Drawing.Point(11, 608)
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.Name = "cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME"
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.Size = New System.Drawing.Size(478, 17)
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.TabIndex = 638
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.Text = "Kod naziva mape projekta dodati naziv partnera (ukoliko se promjeni ime firme gubi" & _
    " se link!!!!!)"
        Me.cb_PRO_ADD_PARTNER_TO_DOCUMENT_FOLDER_NAME.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbTipTranslate)
        Me.GroupBox5.Controls.Add(Me.rbTipOsnovni)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 547)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(538, 45)
        Me.GroupBox5.TabIndex = 637
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tip projekta"
        '
        'rbTipTranslate
        '
        Me.rbTipTranslate.AutoSize = True
        Me.rbTipTranslate.Location = New System.Drawing.Point(211, 19)
        Me.rbTipTranslate.Name = "rbTipTranslate"
        Me.rbTipTranslate.Size = New System.Drawing.Size(171, 20)
        Me.rbTipTranslate.TabIndex = 1
        Me.rbTipTranslate.Text = "PROJEKTI - PREVODITELJ"
        Me.rbTipTranslate.UseVisualStyleBackColor = True
        '
        'rbTipOsnovni
        '
        Me.rbTipOsnovni.AutoSize = True
        Me.rbTipOsnovni.Checked = True
        Me.rbTipOsnovni.Location = New System.Drawing.Point(17, 19)
        Me.rbTipOsnovni.Name = "rbTipOsnovni"
        Me.rbTipOsnovni.Size = New System.Drawing.Size(148, 20)
        Me.rbTipOsnovni.TabIndex = 0
        Me.rbTipOsnovni.TabStop = True
        Me.rbTipOsnovni.Text = "PROJEKTI - OSNOVNI"
        Me.rbTipOsnovni.UseVisualStyleBackColor = True
        '
        'lblTitle6
        '
        Me.lblTitle6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle6.AutoEllipsis = True
        Me.lblTitle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle6.ForeColor = System.Drawing.Color.White
        Me.lblTitle6.Location = New System.Drawing.Point(5, 514)
        Me.lblTitle6.Name = "lblTitle6"
        Me.lblTitle6.Size = New System.Drawing.Size(980, 20)
        Me.lblTitle6.TabIndex = 636
        Me.lblTitle6.Text = "PROJEKTI"
        Me.lblTitle6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR
        '
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.AutoSize = True
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.Location = New System.Drawing.Point(461, 183)
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.Name = "cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR"
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.Size = New System.Drawing.Size(323, 17)
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.TabIndex = 635
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.Text = "Upit za kreiranje grupe ratikala za kodnu oznaku motora vozila"
        Me.cbSER_CREATE_ARTIKAL_GRUPA_FOR_MOTOR.UseVisualStyleBackColor = True
        '
        'cbSER_HAVE_SN_ZATVARANJA
        '
        Me.cbSER_HAVE_SN_ZATVARANJA.AutoSize = True
        Me.cbSER_HAVE_SN_ZATVARANJA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_HAVE_SN_ZATVARANJA.Location = New System.Drawing.Point(461, 163)
        Me.cbSER_HAVE_SN_ZATVARANJA.Name = "cbSER_HAVE_SN_ZATVARANJA"
        Me.cbSER_HAVE_SN_ZATVARANJA.Size = New System.Drawing.Size(164, 17)
        Me.cbSER_HAVE_SN_ZATVARANJA.TabIndex = 634
        Me.cbSER_HAVE_SN_ZATVARANJA.Text = "Zatvaranja naloga - Plaćanja"
        Me.cbSER_HAVE_SN_ZATVARANJA.UseVisualStyleBackColor = True
        '
        'cbSER_HAVE_EVIDENCIJE
        '
        Me.cbSER_HAVE_EVIDENCIJE.AutoSize = True
        Me.cbSER_HAVE_EVIDENCIJE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_HAVE_EVIDENCIJE.Location = New System.Drawing.Point(14, 160)
        Me.cbSER_HAVE_EVIDENCIJE.Name = "cbSER_HAVE_EVIDENCIJE"
        Me.cbSER_HAVE_EVIDENCIJE.Size = New System.Drawing.Size(218, 17)
        Me.cbSER_HAVE_EVIDENCIJE.TabIndex = 633
        Me.cbSER_HAVE_EVIDENCIJE.Text = "Dostupnost evidencije predmeta servisa"
        Me.cbSER_HAVE_EVIDENCIJE.UseVisualStyleBackColor = True
        '
        'cbSER_STAR_FORM_OPERACIJE_ACTIVITY
        '
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.AutoSize = True
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.Location = New System.Drawing.Point(461, 117)
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.Name = "cbSER_STAR_FORM_OPERACIJE_ACTIVITY"
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.Size = New System.Drawing.Size(282, 17)
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.TabIndex = 632
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.Text = "STARTNA FORMA - PRIJAVA / ODJAVA - OPERACIJE "
        Me.cbSER_STAR_FORM_OPERACIJE_ACTIVITY.UseVisualStyleBackColor = True
        '
        'cb_SER_HAVE_OPERACIJE
        '
        Me.cb_SER_HAVE_OPERACIJE.AutoSize = True
        Me.cb_SER_HAVE_OPERACIJE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_HAVE_OPERACIJE.Location = New System.Drawing.Point(14, 138)
        Me.cb_SER_HAVE_OPERACIJE.Name = "cb_SER_HAVE_OPERACIJE"
        Me.cb_SER_HAVE_OPERACIJE.Size = New System.Drawing.Size(104, 17)
        Me.cb_SER_HAVE_OPERACIJE.TabIndex = 631
        Me.cb_SER_HAVE_OPERACIJE.Text = "IMA OPERACIJE"
        Me.cb_SER_HAVE_OPERACIJE.UseVisualStyleBackColor = True
        '
        'cb_SER_USE_YEAR_IN_LABEL
        '
        Me.cb_SER_USE_YEAR_IN_LABEL.AutoSize = True
        Me.cb_SER_USE_YEAR_IN_LABEL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_USE_YEAR_IN_LABEL.Location = New System.Drawing.Point(14, 115)
        Me.cb_SER_USE_YEAR_IN_LABEL.Name = "cb_SER_USE_YEAR_IN_LABEL"
        Me.cb_SER_USE_YEAR_IN_LABEL.Size = New System.Drawing.Size(206, 17)
        Me.cb_SER_USE_YEAR_IN_LABEL.TabIndex = 630
        Me.cb_SER_USE_YEAR_IN_LABEL.Text = "Broj godine sastavni dio labele naloga"
        Me.cb_SER_USE_YEAR_IN_LABEL.UseVisualStyleBackColor = True
        '
        'cb_SER_IS_REGISTRACIJA_UNIQUE
        '
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.AutoSize = True
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.Location = New System.Drawing.Point(14, 72)
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.Name = "cb_SER_IS_REGISTRACIJA_UNIQUE"
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.Size = New System.Drawing.Size(149, 17)
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.TabIndex = 619
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.Text = "Jedinstvenost registracije"
        Me.cb_SER_IS_REGISTRACIJA_UNIQUE.UseVisualStyleBackColor = True
        '
        'cb_SER_IS_SASIJA_UNIQUE
        '
        Me.cb_SER_IS_SASIJA_UNIQUE.AutoSize = True
        Me.cb_SER_IS_SASIJA_UNIQUE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SER_IS_SASIJA_UNIQUE.Location = New System.Drawing.Point(14, 92)
        Me.cb_SER_IS_SASIJA_UNIQUE.Name = "cb_SER_IS_SASIJA_UNIQUE"
        Me.cb_SER_IS_SASIJA_UNIQUE.Size = New System.Drawing.Size(151, 17)
        Me.cb_SER_IS_SASIJA_UNIQUE.TabIndex = 618
        Me.cb_SER_IS_SASIJA_UNIQUE.Text = "Jedinstvenost broja šasije"
        Me.cb_SER_IS_SASIJA_UNIQUE.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label13.Location = New System.Drawing.Point(8, 442)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(132, 21)
        Me.Label13.TabIndex = 617
        Me.Label13.Tag = ""
        Me.Label13.Text = "Tip članske iskaznice:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_MEMBERSHIP_CARD_TYPE
        '
        ValueListItem7.DataValue = "ValueListItem1"
        ValueListItem7.DisplayText = "OSNOVNA"
        ValueListItem8.DataValue = "ValueListItem0"
        ValueListItem8.DisplayText = "CRVENI KRIZ"
        Me.cmb_MEMBERSHIP_CARD_TYPE.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8})
        Me.cmb_MEMBERSHIP_CARD_TYPE.Location = New System.Drawing.Point(151, 438)
        Me.cmb_MEMBERSHIP_CARD_TYPE.Name = "cmb_MEMBERSHIP_CARD_TYPE"
        Me.cmb_MEMBERSHIP_CARD_TYPE.Size = New System.Drawing.Size(243, 25)
        Me.cmb_MEMBERSHIP_CARD_TYPE.TabIndex = 616
        '
        'lblTitle4
        '
        Me.lblTitle4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle4.AutoEllipsis = True
        Me.lblTitle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle4.ForeColor = System.Drawing.Color.White
        Me.lblTitle4.Location = New System.Drawing.Point(5, 10)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(885, 20)
        Me.lblTitle4.TabIndex = 615
        Me.lblTitle4.Text = "SERVIS"
        Me.lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle3
        '
        Me.lblTitle3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle3.AutoEllipsis = True
        Me.lblTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle3.ForeColor = System.Drawing.Color.White
        Me.lblTitle3.Location = New System.Drawing.Point(5, 405)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(980, 20)
        Me.lblTitle3.TabIndex = 614
        Me.lblTitle3.Text = "ČLANARINE"
        Me.lblTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbSER_CAN_BILLED_NALOG_CHANGE
        '
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.AutoSize = True
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.Location = New System.Drawing.Point(14, 49)
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.Name = "cbSER_CAN_BILLED_NALOG_CHANGE"
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.Size = New System.Drawing.Size(291, 17)
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.TabIndex = 613
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.Text = "Dozvola izmjene naloga ukoliko je iz njega kreiran račun"
        Me.cbSER_CAN_BILLED_NALOG_CHANGE.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label21.Location = New System.Drawing.Point(517, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 42)
        Me.Label21.TabIndex = 410
        Me.Label21.Tag = "Slika toolbar za predmet servisa:"
        Me.Label21.Text = "Slika toolbar za predmet servisa:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_MEM_HAVE_ZADUZENJA
        '
        Me.cb_MEM_HAVE_ZADUZENJA.AutoSize = True
        Me.cb_MEM_HAVE_ZADUZENJA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_MEM_HAVE_ZADUZENJA.Location = New System.Drawing.Point(11, 479)
        Me.cb_MEM_HAVE_ZADUZENJA.Name = "cb_MEM_HAVE_ZADUZENJA"
        Me.cb_MEM_HAVE_ZADUZENJA.Size = New System.Drawing.Size(132, 17)
        Me.cb_MEM_HAVE_ZADUZENJA.TabIndex = 629
        Me.cb_MEM_HAVE_ZADUZENJA.Text = "Članarine ZADUŽENJA"
        Me.cb_MEM_HAVE_ZADUZENJA.UseVisualStyleBackColor = True
        '
        'btnImageDelete
        '
        Me.btnImageDelete.AcceptsFocus = False
        Me.btnImageDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance102.BackColor = System.Drawing.Color.White
        Appearance102.BackColor2 = System.Drawing.Color.DarkGray
        Appearance102.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance102.Image = CType(resources.GetObject("Appearance102.Image"), Object)
        Appearance102.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance102.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnImageDelete.Appearance = Appearance102
        Me.btnImageDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnImageDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnImageDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance120.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance120.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnImageDelete.HotTrackAppearance = Appearance120
        Me.btnImageDelete.ImageSize = New System.Drawing.Size(12, 12)
        Me.btnImageDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImageDelete.Location = New System.Drawing.Point(856, 81)
        Me.btnImageDelete.Name = "btnImageDelete"
        Appearance119.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnImageDelete.PressedAppearance = Appearance119
        Me.btnImageDelete.Size = New System.Drawing.Size(26, 24)
        Me.btnImageDelete.TabIndex = 408
        Me.btnImageDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnImageDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnImageADD
        '
        Me.btnImageADD.AcceptsFocus = False
        Me.btnImageADD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance124.BackColor = System.Drawing.Color.White
        Appearance124.BackColor2 = System.Drawing.Color.DarkGray
        Appearance124.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance124.Image = My.Resources.Resources.BTN_ADD
        Appearance124.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance124.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnImageADD.Appearance = Appearance124
        Me.btnImageADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnImageADD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnImageADD.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance123.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance123.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnImageADD.HotTrackAppearance = Appearance123
        Me.btnImageADD.ImageSize = New System.Drawing.Size(12, 12)
        Me.btnImageADD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnImageADD.Location = New System.Drawing.Point(856, 53)
        Me.btnImageADD.Name = "btnImageADD"
        Appearance121.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnImageADD.PressedAppearance = Appearance121
        Me.btnImageADD.Size = New System.Drawing.Size(26, 24)
        Me.btnImageADD.TabIndex = 409
        Me.btnImageADD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnImageADD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBoxMAIN
        '
        Me.PictureBoxMAIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxMAIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxMAIN.Image = My.Resources.Resources.NO_IMAGE
        Me.PictureBoxMAIN.Location = New System.Drawing.Point(802, 53)
        Me.PictureBoxMAIN.Name = "PictureBoxMAIN"
        Me.PictureBoxMAIN.Size = New System.Drawing.Size(48, 48)
        Me.PictureBoxMAIN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxMAIN.TabIndex = 407
        Me.PictureBoxMAIN.TabStop = False
        '
        'pan8
        '
        Me.pan8.AutoScroll = True
        Me.pan8.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan8.Controls.Add(Me.GroupBox16)
        Me.pan8.Controls.Add(Me.cb_RM_HIDE_IZDATNICA_NC)
        Me.pan8.Controls.Add(Me.Panel1)
        Me.pan8.Controls.Add(Me.cb_RM_OBLIGATORY_FILD_INSERT)
        Me.pan8.Controls.Add(Me.cbRM_HIDE_IVENTURA_LABEL)
        Me.pan8.Controls.Add(Me.cbPRO_NORMATIV_OPERACIJA)
        Me.pan8.Controls.Add(Me.cbRM_CAN_DELIVER_USLUGA)
        Me.pan8.Controls.Add(Me.Label31)
        Me.pan8.Controls.Add(Me.lblRM_OB_IZJAVA_PRODAVATELJA)
        Me.pan8.Controls.Add(Me.btn_RM_OB_IZJAVA_PRODAVATELJA)
        Me.pan8.Controls.Add(Me.cbRM_USE_SHORT_PRIMKA)
        Me.pan8.Controls.Add(Me.lblTitle9)
        Me.pan8.Controls.Add(Me.lblTitle5)
        Me.pan8.Controls.Add(Me.lblTitle8)
        Me.pan8.Controls.Add(Me.cb_WO_AllowMultipleIzdatnice)
        Me.pan8.Controls.Add(Me.cb_HAVE_PURCHASE_ORDER)
        Me.pan8.Controls.Add(Me.cb_WO_ALLOW_CHANGE)
        Me.pan8.Controls.Add(Me.cbRM_ALLOW_NAB_PRICE_0)
        Me.pan8.Controls.Add(Me.cbRM_PRIMKA_VALUTNA)
        Me.pan8.Controls.Add(Me.cbRM_PRIMKA_OTKUPNI_BLOK)
        Me.pan8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan8.Location = New System.Drawing.Point(0, 0)
        Me.pan8.Name = "pan8"
        Me.pan8.Size = New System.Drawing.Size(995, 673)
        Me.pan8.TabIndex = 0
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.btnTest_FIN_LAST_YEAR_CON_STR)
        Me.GroupBox16.Controls.Add(Me.Label45)
        Me.GroupBox16.Controls.Add(Me.btnFIN_LAST_YEAR_CON_STR)
        Me.GroupBox16.Controls.Add(Me.txtFIN_LAST_YEAR_CON_STR)
        Me.GroupBox16.Location = New System.Drawing.Point(8, 186)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(876, 74)
        Me.GroupBox16.TabIndex = 661
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Prošla godina"
        '
        'btnTest_FIN_LAST_YEAR_CON_STR
        '
        Me.btnTest_FIN_LAST_YEAR_CON_STR.BackColor = System.Drawing.Color.Gainsboro
        Me.btnTest_FIN_LAST_YEAR_CON_STR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTest_FIN_LAST_YEAR_CON_STR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnTest_FIN_LAST_YEAR_CON_STR.ForeColor = System.Drawing.Color.Black
        Me.btnTest_FIN_LAST_YEAR_CON_STR.Location = New System.Drawing.Point(443, 26)
        Me.btnTest_FIN_LAST_YEAR_CON_STR.Name = "btnTest_FIN_LAST_YEAR_CON_STR"
        Me.btnTest_FIN_LAST_YEAR_CON_STR.Size = New System.Drawing.Size(75, 23)
        Me.btnTest_FIN_LAST_YEAR_CON_STR.TabIndex = 57
        Me.btnTest_FIN_LAST_YEAR_CON_STR.Text = "Test"
        Me.btnTest_FIN_LAST_YEAR_CON_STR.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label45.Location = New System.Drawing.Point(16, 25)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 31)
        Me.Label45.TabIndex = 53
        Me.Label45.Text = "Connection string:"
        '
        'btnFIN_LAST_YEAR_CON_STR
        '
        Appearance47.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFIN_LAST_YEAR_CON_STR.Appearance = Appearance47
        Me.btnFIN_LAST_YEAR_CON_STR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFIN_LAST_YEAR_CON_STR.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnFIN_LAST_YEAR_CON_STR.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance77.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFIN_LAST_YEAR_CON_STR.HotTrackAppearance = Appearance77
        Me.btnFIN_LAST_YEAR_CON_STR.Location = New System.Drawing.Point(361, 24)
        Me.btnFIN_LAST_YEAR_CON_STR.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFIN_LAST_YEAR_CON_STR.Name = "btnFIN_LAST_YEAR_CON_STR"
        Me.btnFIN_LAST_YEAR_CON_STR.Size = New System.Drawing.Size(79, 28)
        Me.btnFIN_LAST_YEAR_CON_STR.TabIndex = 54
        Me.btnFIN_LAST_YEAR_CON_STR.Text = "Promijeni"
        Me.btnFIN_LAST_YEAR_CON_STR.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtFIN_LAST_YEAR_CON_STR
        '
        Me.txtFIN_LAST_YEAR_CON_STR.AutoEllipsis = True
        Me.txtFIN_LAST_YEAR_CON_STR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFIN_LAST_YEAR_CON_STR.ContextMenuStrip = Me.cmsCoppyCancel
        Me.txtFIN_LAST_YEAR_CON_STR.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.txtFIN_LAST_YEAR_CON_STR.ForeColor = System.Drawing.Color.Black
        Me.txtFIN_LAST_YEAR_CON_STR.Location = New System.Drawing.Point(126, 19)
        Me.txtFIN_LAST_YEAR_CON_STR.Name = "txtFIN_LAST_YEAR_CON_STR"
        Me.txtFIN_LAST_YEAR_CON_STR.Size = New System.Drawing.Size(232, 44)
        Me.txtFIN_LAST_YEAR_CON_STR.TabIndex = 56
        Me.txtFIN_LAST_YEAR_CON_STR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_RM_HIDE_IZDATNICA_NC
        '
        Me.cb_RM_HIDE_IZDATNICA_NC.AutoSize = True
        Me.cb_RM_HIDE_IZDATNICA_NC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_RM_HIDE_IZDATNICA_NC.Location = New System.Drawing.Point(8, 163)
        Me.cb_RM_HIDE_IZDATNICA_NC.Name = "cb_RM_HIDE_IZDATNICA_NC"
        Me.cb_RM_HIDE_IZDATNICA_NC.Size = New System.Drawing.Size(280, 17)
        Me.cb_RM_HIDE_IZDATNICA_NC.TabIndex = 660
        Me.cb_RM_HIDE_IZDATNICA_NC.Text = "Isključenje ispisa nabavnih cijena kod ispisa Izdatnice"
        Me.cb_RM_HIDE_IZDATNICA_NC.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cb_RM_HIDE_IZDATNICA_NC.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.lbl_RM_OBLIGATORY_FILD_NAME)
        Me.Panel1.Controls.Add(Me.UltraButton9)
        Me.Panel1.Location = New System.Drawing.Point(430, 127)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(476, 48)
        Me.Panel1.TabIndex = 659
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label40.Location = New System.Drawing.Point(3, 11)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(139, 21)
        Me.Label40.TabIndex = 658
        Me.Label40.Text = "Naziv dodatnog polja"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_RM_OBLIGATORY_FILD_NAME
        '
        Me.lbl_RM_OBLIGATORY_FILD_NAME.AutoEllipsis = True
        Me.lbl_RM_OBLIGATORY_FILD_NAME.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_RM_OBLIGATORY_FILD_NAME.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lbl_RM_OBLIGATORY_FILD_NAME.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_RM_OBLIGATORY_FILD_NAME.ForeColor = System.Drawing.Color.Black
        Me.lbl_RM_OBLIGATORY_FILD_NAME.Location = New System.Drawing.Point(148, 6)
        Me.lbl_RM_OBLIGATORY_FILD_NAME.Name = "lbl_RM_OBLIGATORY_FILD_NAME"
        Me.lbl_RM_OBLIGATORY_FILD_NAME.Size = New System.Drawing.Size(232, 33)
        Me.lbl_RM_OBLIGATORY_FILD_NAME.TabIndex = 657
        Me.lbl_RM_OBLIGATORY_FILD_NAME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton9
        '
        Appearance7.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.UltraButton9.Appearance = Appearance7
        Me.UltraButton9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UltraButton9.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.UltraButton9.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.UltraButton9.HotTrackAppearance = Appearance8
        Me.UltraButton9.Location = New System.Drawing.Point(383, 8)
        Me.UltraButton9.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraButton9.Name = "UltraButton9"
        Me.UltraButton9.Size = New System.Drawing.Size(79, 28)
        Me.UltraButton9.TabIndex = 656
        Me.UltraButton9.Text = "Promijeni"
        Me.UltraButton9.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cb_RM_OBLIGATORY_FILD_INSERT
        '
        Me.cb_RM_OBLIGATORY_FILD_INSERT.AutoSize = True
        Me.cb_RM_OBLIGATORY_FILD_INSERT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_RM_OBLIGATORY_FILD_INSERT.Location = New System.Drawing.Point(8, 140)
        Me.cb_RM_OBLIGATORY_FILD_INSERT.Name = "cb_RM_OBLIGATORY_FILD_INSERT"
        Me.cb_RM_OBLIGATORY_FILD_INSERT.Size = New System.Drawing.Size(380, 17)
        Me.cb_RM_OBLIGATORY_FILD_INSERT.TabIndex = 655
        Me.cb_RM_OBLIGATORY_FILD_INSERT.Text = "Uključenje opcje obaveznog dodatnog polja za artikal kod kreiranja primke"
        Me.cb_RM_OBLIGATORY_FILD_INSERT.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cb_RM_OBLIGATORY_FILD_INSERT.UseVisualStyleBackColor = True
        '
        'cbRM_HIDE_IVENTURA_LABEL
        '
        Me.cbRM_HIDE_IVENTURA_LABEL.AutoSize = True
        Me.cbRM_HIDE_IVENTURA_LABEL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRM_HIDE_IVENTURA_LABEL.Location = New System.Drawing.Point(8, 117)
        Me.cbRM_HIDE_IVENTURA_LABEL.Name = "cbRM_HIDE_IVENTURA_LABEL"
        Me.cbRM_HIDE_IVENTURA_LABEL.Size = New System.Drawing.Size(147, 17)
        Me.cbRM_HIDE_IVENTURA_LABEL.TabIndex = 654
        Me.cbRM_HIDE_IVENTURA_LABEL.Text = "Skrivanje broja inventure"
        Me.cbRM_HIDE_IVENTURA_LABEL.UseVisualStyleBackColor = True
        '
        'cbPRO_NORMATIV_OPERACIJA
        '
        Me.cbPRO_NORMATIV_OPERACIJA.AutoSize = True
        Me.cbPRO_NORMATIV_OPERACIJA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbPRO_NORMATIV_OPERACIJA.Location = New System.Drawing.Point(711, 518)
        Me.cbPRO_NORMATIV_OPERACIJA.Name = "cbPRO_NORMATIV_OPERACIJA"
        Me.cbPRO_NORMATIV_OPERACIJA.Size = New System.Drawing.Size(164, 17)
        Me.cbPRO_NORMATIV_OPERACIJA.TabIndex = 620
        Me.cbPRO_NORMATIV_OPERACIJA.Text = "Normativ Operacija za artikle"
        Me.cbPRO_NORMATIV_OPERACIJA.UseVisualStyleBackColor = True
        '
        'cbRM_CAN_DELIVER_USLUGA
        '
        Me.cbRM_CAN_DELIVER_USLUGA.AutoSize = True
        Me.cbRM_CAN_DELIVER_USLUGA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRM_CAN_DELIVER_USLUGA.Location = New System.Drawing.Point(8, 92)
        Me.cbRM_CAN_DELIVER_USLUGA.Name = "cbRM_CAN_DELIVER_USLUGA"
        Me.cbRM_CAN_DELIVER_USLUGA.Size = New System.Drawing.Size(707, 17)
        Me.cbRM_CAN_DELIVER_USLUGA.TabIndex = 653
        Me.cbRM_CAN_DELIVER_USLUGA.Text = "Dozvola unosa usluge na otpremnice  (ovo je dodatna opcija kad su potrebne samo o" & _
    "tpremnice za usluge te nema robnoga npr. praone rublja)"
        Me.cbRM_CAN_DELIVER_USLUGA.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label31.Location = New System.Drawing.Point(31, 359)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(125, 18)
        Me.Label31.TabIndex = 652
        Me.Label31.Text = "Izjava prodavatelja:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRM_OB_IZJAVA_PRODAVATELJA
        '
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.AutoEllipsis = True
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.ForeColor = System.Drawing.Color.Black
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.Location = New System.Drawing.Point(29, 379)
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.Name = "lblRM_OB_IZJAVA_PRODAVATELJA"
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.Size = New System.Drawing.Size(689, 87)
        Me.lblRM_OB_IZJAVA_PRODAVATELJA.TabIndex = 651
        '
        'btn_RM_OB_IZJAVA_PRODAVATELJA
        '
        Appearance9.Image = My.Resources.Resources.BTN_EDIT
        Appearance9.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.Appearance = Appearance9
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.HotTrackAppearance = Appearance10
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.ImageSize = New System.Drawing.Size(16, 14)
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.Location = New System.Drawing.Point(721, 379)
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.Name = "btn_RM_OB_IZJAVA_PRODAVATELJA"
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.Size = New System.Drawing.Size(30, 22)
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.TabIndex = 650
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_RM_OB_IZJAVA_PRODAVATELJA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbRM_USE_SHORT_PRIMKA
        '
        Me.cbRM_USE_SHORT_PRIMKA.AutoSize = True
        Me.cbRM_USE_SHORT_PRIMKA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRM_USE_SHORT_PRIMKA.Location = New System.Drawing.Point(8, 69)
        Me.cbRM_USE_SHORT_PRIMKA.Name = "cbRM_USE_SHORT_PRIMKA"
        Me.cbRM_USE_SHORT_PRIMKA.Size = New System.Drawing.Size(484, 17)
        Me.cbRM_USE_SHORT_PRIMKA.TabIndex = 649
        Me.cbRM_USE_SHORT_PRIMKA.Text = "Ispis primke u portrait modu ukoliko nema zavisnih troškova, povratne naknade, PN" & _
    "P-a te  PP -a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbRM_USE_SHORT_PRIMKA.UseVisualStyleBackColor = True
        '
        'lblTitle9
        '
        Me.lblTitle9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle9.AutoEllipsis = True
        Me.lblTitle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle9.ForeColor = System.Drawing.Color.White
        Me.lblTitle9.Location = New System.Drawing.Point(2, 479)
        Me.lblTitle9.Name = "lblTitle9"
        Me.lblTitle9.Size = New System.Drawing.Size(980, 20)
        Me.lblTitle9.TabIndex = 648
        Me.lblTitle9.Text = "PROIZVODNJA"
        Me.lblTitle9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle5
        '
        Me.lblTitle5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle5.AutoEllipsis = True
        Me.lblTitle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle5.ForeColor = System.Drawing.Color.White
        Me.lblTitle5.Location = New System.Drawing.Point(4, 11)
        Me.lblTitle5.Name = "lblTitle5"
        Me.lblTitle5.Size = New System.Drawing.Size(980, 20)
        Me.lblTitle5.TabIndex = 624
        Me.lblTitle5.Text = "ROBNO"
        Me.lblTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle8
        '
        Me.lblTitle8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle8.AutoEllipsis = True
        Me.lblTitle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle8.ForeColor = System.Drawing.Color.White
        Me.lblTitle8.Location = New System.Drawing.Point(5, 261)
        Me.lblTitle8.Name = "lblTitle8"
        Me.lblTitle8.Size = New System.Drawing.Size(980, 20)
        Me.lblTitle8.TabIndex = 647
        Me.lblTitle8.Text = "ROBNO - DODATNE OPCIJE"
        Me.lblTitle8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_WO_AllowMultipleIzdatnice
        '
        Me.cb_WO_AllowMultipleIzdatnice.AutoSize = True
        Me.cb_WO_AllowMultipleIzdatnice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_WO_AllowMultipleIzdatnice.Location = New System.Drawing.Point(5, 547)
        Me.cb_WO_AllowMultipleIzdatnice.Name = "cb_WO_AllowMultipleIzdatnice"
        Me.cb_WO_AllowMultipleIzdatnice.Size = New System.Drawing.Size(90, 17)
        Me.cb_WO_AllowMultipleIzdatnice.TabIndex = 639
        Me.cb_WO_AllowMultipleIzdatnice.Text = "Više izdatnica"
        Me.cb_WO_AllowMultipleIzdatnice.UseVisualStyleBackColor = True
        '
        'cb_HAVE_PURCHASE_ORDER
        '
        Me.cb_HAVE_PURCHASE_ORDER.AutoEllipsis = True
        Me.cb_HAVE_PURCHASE_ORDER.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_HAVE_PURCHASE_ORDER.Location = New System.Drawing.Point(8, 287)
        Me.cb_HAVE_PURCHASE_ORDER.Name = "cb_HAVE_PURCHASE_ORDER"
        Me.cb_HAVE_PURCHASE_ORDER.Size = New System.Drawing.Size(517, 24)
        Me.cb_HAVE_PURCHASE_ORDER.TabIndex = 646
        Me.cb_HAVE_PURCHASE_ORDER.Text = "Dostupnost naloga dobavljačima - ROBNO --> DODATNA OPCIJA (cjenik)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cb_HAVE_PURCHASE_ORDER.UseVisualStyleBackColor = True
        '
        'cb_WO_ALLOW_CHANGE
        '
        Me.cb_WO_ALLOW_CHANGE.AutoSize = True
        Me.cb_WO_ALLOW_CHANGE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_WO_ALLOW_CHANGE.Location = New System.Drawing.Point(5, 511)
        Me.cb_WO_ALLOW_CHANGE.Name = "cb_WO_ALLOW_CHANGE"
        Me.cb_WO_ALLOW_CHANGE.Size = New System.Drawing.Size(319, 30)
        Me.cb_WO_ALLOW_CHANGE.TabIndex = 627
        Me.cb_WO_ALLOW_CHANGE.Text = "Dozvola izmjene naloga iz kojeg je kreirana izdatnica ili primka" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OPCIJA - Osvježavan" & _
    "je podataka primke/izdatnice"
        Me.cb_WO_ALLOW_CHANGE.UseVisualStyleBackColor = True
        '
        'cbRM_ALLOW_NAB_PRICE_0
        '
        Me.cbRM_ALLOW_NAB_PRICE_0.AutoSize = True
        Me.cbRM_ALLOW_NAB_PRICE_0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRM_ALLOW_NAB_PRICE_0.Location = New System.Drawing.Point(8, 42)
        Me.cbRM_ALLOW_NAB_PRICE_0.Name = "cbRM_ALLOW_NAB_PRICE_0"
        Me.cbRM_ALLOW_NAB_PRICE_0.Size = New System.Drawing.Size(281, 17)
        Me.cbRM_ALLOW_NAB_PRICE_0.TabIndex = 631
        Me.cbRM_ALLOW_NAB_PRICE_0.Text = "Dozvola unosa 0 za nabavnu cijenu kod unosa primke"
        Me.cbRM_ALLOW_NAB_PRICE_0.UseVisualStyleBackColor = True
        '
        'cbRM_PRIMKA_VALUTNA
        '
        Me.cbRM_PRIMKA_VALUTNA.AutoSize = True
        Me.cbRM_PRIMKA_VALUTNA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRM_PRIMKA_VALUTNA.Location = New System.Drawing.Point(8, 317)
        Me.cbRM_PRIMKA_VALUTNA.Name = "cbRM_PRIMKA_VALUTNA"
        Me.cbRM_PRIMKA_VALUTNA.Size = New System.Drawing.Size(148, 17)
        Me.cbRM_PRIMKA_VALUTNA.TabIndex = 640
        Me.cbRM_PRIMKA_VALUTNA.Text = "Valutna primka-kalkulacija"
        Me.cbRM_PRIMKA_VALUTNA.UseVisualStyleBackColor = True
        '
        'cbRM_PRIMKA_OTKUPNI_BLOK
        '
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.AutoSize = True
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.Location = New System.Drawing.Point(8, 342)
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.Name = "cbRM_PRIMKA_OTKUPNI_BLOK"
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.Size = New System.Drawing.Size(142, 17)
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.TabIndex = 642
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.Text = "Otkupni blok u primkama"
        Me.cbRM_PRIMKA_OTKUPNI_BLOK.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(995, 673)
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
    End Sub

End Class
