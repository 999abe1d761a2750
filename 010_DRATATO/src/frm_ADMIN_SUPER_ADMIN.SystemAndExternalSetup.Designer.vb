Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()

        cbRS_MODULE_SMJENE_ACTIVE.Name = "cbRS_MODULE_SMJENE_ACTIVE"
        cbRS_MODULE_SMJENE_ACTIVE.Size = New System.Drawing.Size(139, 17)
        cbRS_MODULE_SMJENE_ACTIVE.TabIndex = 669
        cbRS_MODULE_SMJENE_ACTIVE.Text = "Opcija 'SMJENE' (cjenik)"
        cbRS_MODULE_SMJENE_ACTIVE.UseVisualStyleBackColor = True
        '
        'cbRV_MODULE_ACTIVE
        '
        cbRV_MODULE_ACTIVE.AutoSize = True
        cbRV_MODULE_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbRV_MODULE_ACTIVE.Location = New System.Drawing.Point(5, 568)
        cbRV_MODULE_ACTIVE.Name = "cbRV_MODULE_ACTIVE"
        cbRV_MODULE_ACTIVE.Size = New System.Drawing.Size(362, 17)
        cbRV_MODULE_ACTIVE.TabIndex = 668
        cbRV_MODULE_ACTIVE.Text = "Opcija EVIDENCIJE RADNOG VREMENA --> DODATNA OPCIJA (cjenik)"
        cbRV_MODULE_ACTIVE.UseVisualStyleBackColor = True
        '
        'cbSER_HAVE_EQUIPMENT
        '
        cbSER_HAVE_EQUIPMENT.AutoSize = True
        cbSER_HAVE_EQUIPMENT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbSER_HAVE_EQUIPMENT.Location = New System.Drawing.Point(8, 488)
        cbSER_HAVE_EQUIPMENT.Name = "cbSER_HAVE_EQUIPMENT"
        cbSER_HAVE_EQUIPMENT.Size = New System.Drawing.Size(224, 17)
        cbSER_HAVE_EQUIPMENT.TabIndex = 663
        cbSER_HAVE_EQUIPMENT.Text = "Opcija 'Oprema' u objektu radnog naloga "
        cbSER_HAVE_EQUIPMENT.UseVisualStyleBackColor = True
        '
        'cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME
        '
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.AutoSize = True
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.Location = New System.Drawing.Point(8, 511)
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.Name = "cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME"
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.Size = New System.Drawing.Size(277, 30)
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.TabIndex = 662
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.Text = "Kod naziva mape firme uz ID firme dodati naziv firme" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ukoliko se promjeni ime firme gubi se link!!!!!)"
        cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label32.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Label32.ForeColor = System.Drawing.Color.Black
        Label32.Location = New System.Drawing.Point(813, 488)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(155, 21)
        Label32.TabIndex = 661
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE
        '
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.AutoSize = True
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.Location = New System.Drawing.Point(8, 339)
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.Name = "cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE"
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.Size = New System.Drawing.Size(378, 17)
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.TabIndex = 660
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.Text = "Uključivanje opcije 'Izmjena vrste kartice za račune'  u modulu održavanja"
        cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE.UseVisualStyleBackColor = True
        '
        'cbEvidencije
        '
        cbEvidencije.AutoSize = True
        cbEvidencije.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbEvidencije.Location = New System.Drawing.Point(8, 454)
        cbEvidencije.Name = "cbEvidencije"
        cbEvidencije.Size = New System.Drawing.Size(211, 17)
        cbEvidencije.TabIndex = 659
        cbEvidencije.Text = "Modul evidencija --> DODATNI MODUL"
        cbEvidencije.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Button5.BackColor = System.Drawing.Color.Gainsboro
        Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Button5.ForeColor = System.Drawing.Color.Black
        Button5.Location = New System.Drawing.Point(562, 389)
        Button5.Name = "Button5"
        Button5.Size = New System.Drawing.Size(127, 42)
        Button5.TabIndex = 658
        Button5.Text = "DLL IMPORT"
        Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Button5.UseVisualStyleBackColor = False
        '
        'cbLOG_POREZNA
        '
        cbLOG_POREZNA.AutoSize = True
        cbLOG_POREZNA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbLOG_POREZNA.Location = New System.Drawing.Point(8, 124)
        cbLOG_POREZNA.Name = "cbLOG_POREZNA"
        cbLOG_POREZNA.Size = New System.Drawing.Size(184, 17)
        cbLOG_POREZNA.TabIndex = 657
        cbLOG_POREZNA.Text = "Log zahtjeva za potpisom računa"
        cbLOG_POREZNA.UseVisualStyleBackColor = True
        '
        'lblLicenca
        '
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        lblLicenca.Appearance = Appearance39
        lblLicenca.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        lblLicenca.ContextMenuStrip = cmsCoppyCancel
        lblLicenca.Location = New System.Drawing.Point(135, 235)
        lblLicenca.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        lblLicenca.Name = "lblLicenca"
        lblLicenca.Size = New System.Drawing.Size(322, 23)
        lblLicenca.TabIndex = 656
        '
        'btnLicenca
        '
        btnLicenca.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        btnLicenca.Cursor = System.Windows.Forms.Cursors.Hand
        btnLicenca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnLicenca.ForeColor = System.Drawing.Color.Black
        btnLicenca.Location = New System.Drawing.Point(784, 149)
        btnLicenca.Name = "btnLicenca"
        btnLicenca.Size = New System.Drawing.Size(198, 42)
        btnLicenca.TabIndex = 635
        btnLicenca.Text = "Licenca"
        btnLicenca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnLicenca.UseVisualStyleBackColor = False
        '
        'cb_FIN_ART_AVAILABLE_NO_EDIT
        '
        cb_FIN_ART_AVAILABLE_NO_EDIT.AutoSize = True
        cb_FIN_ART_AVAILABLE_NO_EDIT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cb_FIN_ART_AVAILABLE_NO_EDIT.Location = New System.Drawing.Point(8, 422)
        cb_FIN_ART_AVAILABLE_NO_EDIT.Name = "cb_FIN_ART_AVAILABLE_NO_EDIT"
        cb_FIN_ART_AVAILABLE_NO_EDIT.Size = New System.Drawing.Size(369, 17)
        cb_FIN_ART_AVAILABLE_NO_EDIT.TabIndex = 634
        cb_FIN_ART_AVAILABLE_NO_EDIT.Text = "Zabrana odčekiranja opcije ""Prikaži samo dostupne artikle"" u listi artikala"
        cb_FIN_ART_AVAILABLE_NO_EDIT.UseVisualStyleBackColor = True
        '
        'cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI
        '
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.AutoSize = True
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.Location = New System.Drawing.Point(8, 364)
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.Name = "cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI"
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.Size = New System.Drawing.Size(326, 17)
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.TabIndex = 633
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.Text = "Kaklulacija primki po VP CIJENI BEZ OBZIRA NA TIP SKLADIŠTA"
        cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI.UseVisualStyleBackColor = True
        '
        'cbOdabirBezVrsteRacuna
        '
        cbOdabirBezVrsteRacuna.AutoSize = True
        cbOdabirBezVrsteRacuna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbOdabirBezVrsteRacuna.Location = New System.Drawing.Point(8, 389)
        cbOdabirBezVrsteRacuna.Name = "cbOdabirBezVrsteRacuna"
        cbOdabirBezVrsteRacuna.Size = New System.Drawing.Size(382, 17)
        cbOdabirBezVrsteRacuna.TabIndex = 632
        cbOdabirBezVrsteRacuna.Text = "Forma računa -otpremnice bez odabira vrste računa ( račun - otpremnica) "
        cbOdabirBezVrsteRacuna.UseVisualStyleBackColor = True
        '
        'btnCharCounter
        '
        btnCharCounter.BackColor = System.Drawing.Color.Gainsboro
        btnCharCounter.Cursor = System.Windows.Forms.Cursors.Hand
        btnCharCounter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnCharCounter.ForeColor = System.Drawing.Color.Black
        btnCharCounter.Location = New System.Drawing.Point(562, 440)
        btnCharCounter.Name = "btnCharCounter"
        btnCharCounter.Size = New System.Drawing.Size(202, 31)
        btnCharCounter.TabIndex = 630
        btnCharCounter.Text = "Brojač znamenki"
        btnCharCounter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnCharCounter.UseVisualStyleBackColor = False
        '
        'lblCODE
        '
        lblCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCODE.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lblCODE.ForeColor = System.Drawing.Color.Black
        lblCODE.Location = New System.Drawing.Point(813, 458)
        lblCODE.Name = "lblCODE"
        lblCODE.Size = New System.Drawing.Size(155, 21)
        lblCODE.TabIndex = 629
        lblCODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Button3.BackColor = System.Drawing.Color.Gainsboro
        Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Button3.ForeColor = System.Drawing.Color.Black
        Button3.Location = New System.Drawing.Point(4, 36)
        Button3.Name = "Button3"
        Button3.Size = New System.Drawing.Size(324, 31)
        Button3.TabIndex = 82
        Button3.Text = "Popravak šifri artikla (ww_)"
        Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Button2.BackColor = System.Drawing.Color.Gainsboro
        Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Button2.ForeColor = System.Drawing.Color.Black
        Button2.Location = New System.Drawing.Point(3, 4)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(325, 31)
        Button2.TabIndex = 9
        Button2.Text = "Dohvati račune kojima se totali ne slažu s totalima stavki"
        Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Button2.UseVisualStyleBackColor = False
        '
        'cbLOG_ERROR
        '
        cbLOG_ERROR.AutoSize = True
        cbLOG_ERROR.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbLOG_ERROR.Location = New System.Drawing.Point(8, 101)
        cbLOG_ERROR.Name = "cbLOG_ERROR"
        cbLOG_ERROR.Size = New System.Drawing.Size(74, 17)
        cbLOG_ERROR.TabIndex = 43
        cbLOG_ERROR.Text = "Log greški"
        cbLOG_ERROR.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label7.Location = New System.Drawing.Point(8, 237)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(110, 21)
        Label7.TabIndex = 68
        Label7.Text = "Licenca:"
        '
        'btn_LOG_DIRECTORY
        '
        Appearance40.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btn_LOG_DIRECTORY.Appearance = Appearance40
        btn_LOG_DIRECTORY.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btn_LOG_DIRECTORY.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btn_LOG_DIRECTORY.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btn_LOG_DIRECTORY.HotTrackAppearance = Appearance41
        btn_LOG_DIRECTORY.Location = New System.Drawing.Point(659, 118)
        btn_LOG_DIRECTORY.Margin = New System.Windows.Forms.Padding(0)
        btn_LOG_DIRECTORY.Name = "btn_LOG_DIRECTORY"
        btn_LOG_DIRECTORY.Size = New System.Drawing.Size(94, 28)
        btn_LOG_DIRECTORY.TabIndex = 23
        btn_LOG_DIRECTORY.Text = "Promijeni"
        btn_LOG_DIRECTORY.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lbl_G_ApplicationPath
        '
        lbl_G_ApplicationPath.AutoEllipsis = True
        lbl_G_ApplicationPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_G_ApplicationPath.ContextMenuStrip = ContextMenuStrip1
        lbl_G_ApplicationPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        lbl_G_ApplicationPath.ForeColor = System.Drawing.Color.Blue
        lbl_G_ApplicationPath.Location = New System.Drawing.Point(135, 269)
        lbl_G_ApplicationPath.Name = "lbl_G_ApplicationPath"
        lbl_G_ApplicationPath.Size = New System.Drawing.Size(322, 21)
        lbl_G_ApplicationPath.TabIndex = 77
        lbl_G_ApplicationPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbLong_ERROR_Desc
        '
        cbLong_ERROR_Desc.AutoSize = True
        cbLong_ERROR_Desc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbLong_ERROR_Desc.Location = New System.Drawing.Point(8, 155)
        cbLong_ERROR_Desc.Name = "cbLong_ERROR_Desc"
        cbLong_ERROR_Desc.Size = New System.Drawing.Size(168, 17)
        cbLong_ERROR_Desc.TabIndex = 66
        cbLong_ERROR_Desc.Text = "Dugački  prikaz poruke greške"
        cbLong_ERROR_Desc.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Label38.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Label38.Location = New System.Drawing.Point(8, 269)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(110, 32)
        Label38.TabIndex = 78
        Label38.Text = "G_ApplicationPath (log,lic,postavke):"
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLogDirectory
        '
        lblLogDirectory.AutoEllipsis = True
        lblLogDirectory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblLogDirectory.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lblLogDirectory.ForeColor = System.Drawing.Color.Black
        lblLogDirectory.Location = New System.Drawing.Point(424, 118)
        lblLogDirectory.Name = "lblLogDirectory"
        lblLogDirectory.Size = New System.Drawing.Size(232, 23)
        lblLogDirectory.TabIndex = 52
        lblLogDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_app_SYSTEM
        '
        lbl_app_SYSTEM.AutoEllipsis = True
        lbl_app_SYSTEM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_app_SYSTEM.ContextMenuStrip = ContextMenuStrip1
        lbl_app_SYSTEM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        lbl_app_SYSTEM.ForeColor = System.Drawing.Color.Blue
        lbl_app_SYSTEM.Location = New System.Drawing.Point(135, 307)
        lbl_app_SYSTEM.Name = "lbl_app_SYSTEM"
        lbl_app_SYSTEM.Size = New System.Drawing.Size(322, 21)
        lbl_app_SYSTEM.TabIndex = 80
        lbl_app_SYSTEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbShowReportPreview
        '
        cbShowReportPreview.AutoSize = True
        cbShowReportPreview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbShowReportPreview.Location = New System.Drawing.Point(8, 201)
        cbShowReportPreview.Name = "cbShowReportPreview"
        cbShowReportPreview.Size = New System.Drawing.Size(169, 17)
        cbShowReportPreview.TabIndex = 40
        cbShowReportPreview.Text = "Prikazati report prije printanja"
        cbShowReportPreview.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Label22.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Label22.Location = New System.Drawing.Point(8, 301)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(110, 32)
        Label22.TabIndex = 81
        Label22.Text = "SYS APP"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label14.Location = New System.Drawing.Point(303, 123)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(94, 18)
        Label14.TabIndex = 21
        Label14.Text = "Log direktorij:"
        '
        'Label15
        '
        Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label15.Location = New System.Drawing.Point(8, 180)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(95, 18)
        Label15.TabIndex = 38
        Label15.Text = "Printer:"
        '
        'cmbPrinter
        '
        cmbPrinter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        cmbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbPrinter.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        cmbPrinter.ForeColor = System.Drawing.Color.Black
        cmbPrinter.FormattingEnabled = True
        cmbPrinter.Location = New System.Drawing.Point(114, 178)
        cmbPrinter.Name = "cmbPrinter"
        cmbPrinter.Size = New System.Drawing.Size(232, 20)
        cmbPrinter.TabIndex = 39
        '
        'UltraTabPageControl2
        '
        UltraTabPageControl2.Controls.Add(pan4)
        UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        UltraTabPageControl2.Name = "UltraTabPageControl2"
        UltraTabPageControl2.Size = New System.Drawing.Size(995, 673)
        '
        'pan4
        '
        pan4.AutoScroll = True
        pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        pan4.Controls.Add(GroupBox15)
        pan4.Controls.Add(GroupBox14)
        pan4.Controls.Add(GroupBox12)
        pan4.Controls.Add(GroupBox11)
        pan4.Controls.Add(GroupBox8)
        pan4.Controls.Add(GroupBox6)
        pan4.Controls.Add(GroupBox4)
        pan4.Controls.Add(GroupBox2)
        pan4.Dock = System.Windows.Forms.DockStyle.Fill
        pan4.Location = New System.Drawing.Point(0, 0)
        pan4.Name = "pan4"
        pan4.Size = New System.Drawing.Size(995, 673)
        pan4.TabIndex = 0
        '
        'GroupBox15
        '
        GroupBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox15.Controls.Add(btnTest_NAVA_CONN)
        GroupBox15.Controls.Add(Label39)
        GroupBox15.Controls.Add(btnNAVA_CONN_SET)
        GroupBox15.Controls.Add(lbl_NAVA_CONN_STR)
        GroupBox15.Location = New System.Drawing.Point(14, 614)
        GroupBox15.Name = "GroupBox15"
        GroupBox15.Size = New System.Drawing.Size(876, 50)
        GroupBox15.TabIndex = 645
        GroupBox15.TabStop = False
        GroupBox15.Text = "NAVA"
        '
        'btnTest_NAVA_CONN
        '
        btnTest_NAVA_CONN.BackColor = System.Drawing.Color.Gainsboro
        btnTest_NAVA_CONN.Cursor = System.Windows.Forms.Cursors.Hand
        btnTest_NAVA_CONN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnTest_NAVA_CONN.ForeColor = System.Drawing.Color.Black
        btnTest_NAVA_CONN.Location = New System.Drawing.Point(756, 19)
        btnTest_NAVA_CONN.Name = "btnTest_NAVA_CONN"
        btnTest_NAVA_CONN.Size = New System.Drawing.Size(75, 23)
        btnTest_NAVA_CONN.TabIndex = 57
        btnTest_NAVA_CONN.Text = "Test"
        btnTest_NAVA_CONN.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label39.Location = New System.Drawing.Point(16, 25)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(110, 17)
        Label39.TabIndex = 53
        Label39.Text = "Connection string:"
        '
        'btnNAVA_CONN_SET
        '
        Appearance42.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnNAVA_CONN_SET.Appearance = Appearance42
        btnNAVA_CONN_SET.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnNAVA_CONN_SET.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnNAVA_CONN_SET.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnNAVA_CONN_SET.HotTrackAppearance = Appearance43
        btnNAVA_CONN_SET.Location = New System.Drawing.Point(674, 17)
        btnNAVA_CONN_SET.Margin = New System.Windows.Forms.Padding(0)
        btnNAVA_CONN_SET.Name = "btnNAVA_CONN_SET"
        btnNAVA_CONN_SET.Size = New System.Drawing.Size(79, 28)
        btnNAVA_CONN_SET.TabIndex = 54
        btnNAVA_CONN_SET.Text = "Promijeni"
        btnNAVA_CONN_SET.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lbl_NAVA_CONN_STR
        '
        lbl_NAVA_CONN_STR.AutoEllipsis = True
        lbl_NAVA_CONN_STR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_NAVA_CONN_STR.ContextMenuStrip = cmsCoppyCancel
        lbl_NAVA_CONN_STR.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lbl_NAVA_CONN_STR.ForeColor = System.Drawing.Color.Black
        lbl_NAVA_CONN_STR.Location = New System.Drawing.Point(126, 19)
        lbl_NAVA_CONN_STR.Name = "lbl_NAVA_CONN_STR"
        lbl_NAVA_CONN_STR.Size = New System.Drawing.Size(545, 26)
        lbl_NAVA_CONN_STR.TabIndex = 56
        lbl_NAVA_CONN_STR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox14
        '
        GroupBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox14.Controls.Add(btnTest_SWING_CONN)
        GroupBox14.Controls.Add(Label36)
        GroupBox14.Controls.Add(btnSWING_CONN_SET)
        GroupBox14.Controls.Add(lbl_SWING_CONN_STR)
        GroupBox14.Location = New System.Drawing.Point(11, 565)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New System.Drawing.Size(876, 50)
        GroupBox14.TabIndex = 644
        GroupBox14.TabStop = False
        GroupBox14.Text = "SWING - (dok_wms, dok_wms_stavka )"
        '
        'btnTest_SWING_CONN
        '
        btnTest_SWING_CONN.BackColor = System.Drawing.Color.Gainsboro
        btnTest_SWING_CONN.Cursor = System.Windows.Forms.Cursors.Hand
        btnTest_SWING_CONN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnTest_SWING_CONN.ForeColor = System.Drawing.Color.Black
        btnTest_SWING_CONN.Location = New System.Drawing.Point(756, 19)
        btnTest_SWING_CONN.Name = "btnTest_SWING_CONN"
        btnTest_SWING_CONN.Size = New System.Drawing.Size(75, 23)
        btnTest_SWING_CONN.TabIndex = 57
        btnTest_SWING_CONN.Text = "Test"
        btnTest_SWING_CONN.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label36.Location = New System.Drawing.Point(16, 25)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(110, 17)
        Label36.TabIndex = 53
        Label36.Text = "Connection string:"
        '
        'btnSWING_CONN_SET
        '
        Appearance44.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnSWING_CONN_SET.Appearance = Appearance44
        btnSWING_CONN_SET.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnSWING_CONN_SET.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnSWING_CONN_SET.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnSWING_CONN_SET.HotTrackAppearance = Appearance45
        btnSWING_CONN_SET.Location = New System.Drawing.Point(674, 17)
        btnSWING_CONN_SET.Margin = New System.Windows.Forms.Padding(0)
        btnSWING_CONN_SET.Name = "btnSWING_CONN_SET"
        btnSWING_CONN_SET.Size = New System.Drawing.Size(79, 28)
        btnSWING_CONN_SET.TabIndex = 54
        btnSWING_CONN_SET.Text = "Promijeni"
        btnSWING_CONN_SET.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lbl_SWING_CONN_STR
        '
        lbl_SWING_CONN_STR.AutoEllipsis = True
        lbl_SWING_CONN_STR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lbl_SWING_CONN_STR.ContextMenuStrip = cmsCoppyCancel
        lbl_SWING_CONN_STR.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lbl_SWING_CONN_STR.ForeColor = System.Drawing.Color.Black
        lbl_SWING_CONN_STR.Location = New System.Drawing.Point(126, 19)
        lbl_SWING_CONN_STR.Name = "lbl_SWING_CONN_STR"
        lbl_SWING_CONN_STR.Size = New System.Drawing.Size(545, 26)
        lbl_SWING_CONN_STR.TabIndex = 56
        lbl_SWING_CONN_STR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox12.Controls.Add(Label44)
        GroupBox12.Controls.Add(UltraButton10)
        GroupBox12.Controls.Add(lblEXTERNAL_CARD_APP_RENVORIA)
        GroupBox12.Controls.Add(btnTest_SN_SNACK_DB)
        GroupBox12.Controls.Add(Label11)
        GroupBox12.Controls.Add(btnSN_SNACK_DB_PATH)
        GroupBox12.Controls.Add(lblEXTERNAL_SN_SNACK_DB_PATH)
        GroupBox12.Controls.Add(btnTest_SN_SNACK_SERVICE)
        GroupBox12.Controls.Add(Label9)
        GroupBox12.Controls.Add(btnSN_SNACK_SERVICE_PATH)
        GroupBox12.Controls.Add(lblEXTERNAL_SN_SNACK_SERVICE_PATH)
        GroupBox12.Location = New System.Drawing.Point(11, 471)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.Size = New System.Drawing.Size(876, 94)
        GroupBox12.TabIndex = 643
        GroupBox12.TabStop = False
        GroupBox12.Text = "SMART NET - SNACK SERVICE-ČLANARINE"
        '
        'Label44
        '
        Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label44.Location = New System.Drawing.Point(15, 61)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(94, 31)
        Label44.TabIndex = 62
        Label44.Text = "Povezivanje renvoria"
        '
        'UltraButton10
        '
        Appearance46.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        UltraButton10.Appearance = Appearance46
        UltraButton10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        UltraButton10.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        UltraButton10.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        UltraButton10.HotTrackAppearance = Appearance47
        UltraButton10.Location = New System.Drawing.Point(359, 56)
        UltraButton10.Margin = New System.Windows.Forms.Padding(0)
        UltraButton10.Name = "UltraButton10"
        UltraButton10.Size = New System.Drawing.Size(79, 28)
        UltraButton10.TabIndex = 63
        UltraButton10.Text = "Promijeni"
        UltraButton10.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEXTERNAL_CARD_APP_RENVORIA
        '
        lblEXTERNAL_CARD_APP_RENVORIA.AutoEllipsis = True
        lblEXTERNAL_CARD_APP_RENVORIA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERNAL_CARD_APP_RENVORIA.ContextMenuStrip = cmsCoppyCancel
        lblEXTERNAL_CARD_APP_RENVORIA.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lblEXTERNAL_CARD_APP_RENVORIA.ForeColor = System.Drawing.Color.Black
        lblEXTERNAL_CARD_APP_RENVORIA.Location = New System.Drawing.Point(125, 55)
        lblEXTERNAL_CARD_APP_RENVORIA.Name = "lblEXTERNAL_CARD_APP_RENVORIA"
        lblEXTERNAL_CARD_APP_RENVORIA.Size = New System.Drawing.Size(232, 30)
        lblEXTERNAL_CARD_APP_RENVORIA.TabIndex = 64
        lblEXTERNAL_CARD_APP_RENVORIA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTest_SN_SNACK_DB
        '
        btnTest_SN_SNACK_DB.BackColor = System.Drawing.Color.Gainsboro
        btnTest_SN_SNACK_DB.Cursor = System.Windows.Forms.Cursors.Hand
        btnTest_SN_SNACK_DB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnTest_SN_SNACK_DB.ForeColor = System.Drawing.Color.Black
        btnTest_SN_SNACK_DB.Location = New System.Drawing.Point(441, 25)
        btnTest_SN_SNACK_DB.Name = "btnTest_SN_SNACK_DB"
        btnTest_SN_SNACK_DB.Size = New System.Drawing.Size(75, 23)
        btnTest_SN_SNACK_DB.TabIndex = 61
        btnTest_SN_SNACK_DB.Text = "Test"
        btnTest_SN_SNACK_DB.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label11.Location = New System.Drawing.Point(14, 26)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(94, 31)
        Label11.TabIndex = 58
        Label11.Text = "Connection string SNACK:"
        '
        'btnSN_SNACK_DB_PATH
        '
        Appearance48.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnSN_SNACK_DB_PATH.Appearance = Appearance48
        btnSN_SNACK_DB_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnSN_SNACK_DB_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnSN_SNACK_DB_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnSN_SNACK_DB_PATH.HotTrackAppearance = Appearance49
        btnSN_SNACK_DB_PATH.Location = New System.Drawing.Point(359, 23)
        btnSN_SNACK_DB_PATH.Margin = New System.Windows.Forms.Padding(0)
        btnSN_SNACK_DB_PATH.Name = "btnSN_SNACK_DB_PATH"
        btnSN_SNACK_DB_PATH.Size = New System.Drawing.Size(79, 28)
        btnSN_SNACK_DB_PATH.TabIndex = 59
        btnSN_SNACK_DB_PATH.Text = "Promijeni"
        btnSN_SNACK_DB_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEXTERNAL_SN_SNACK_DB_PATH
        '
        lblEXTERNAL_SN_SNACK_DB_PATH.AutoEllipsis = True
        lblEXTERNAL_SN_SNACK_DB_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERNAL_SN_SNACK_DB_PATH.ContextMenuStrip = cmsCoppyCancel
        lblEXTERNAL_SN_SNACK_DB_PATH.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lblEXTERNAL_SN_SNACK_DB_PATH.ForeColor = System.Drawing.Color.Black
        lblEXTERNAL_SN_SNACK_DB_PATH.Location = New System.Drawing.Point(124, 20)
        lblEXTERNAL_SN_SNACK_DB_PATH.Name = "lblEXTERNAL_SN_SNACK_DB_PATH"
        lblEXTERNAL_SN_SNACK_DB_PATH.Size = New System.Drawing.Size(232, 30)
        lblEXTERNAL_SN_SNACK_DB_PATH.TabIndex = 60
        lblEXTERNAL_SN_SNACK_DB_PATH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTest_SN_SNACK_SERVICE
        '
        btnTest_SN_SNACK_SERVICE.BackColor = System.Drawing.Color.Gainsboro
        btnTest_SN_SNACK_SERVICE.Cursor = System.Windows.Forms.Cursors.Hand
        btnTest_SN_SNACK_SERVICE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnTest_SN_SNACK_SERVICE.ForeColor = System.Drawing.Color.Black
        btnTest_SN_SNACK_SERVICE.Location = New System.Drawing.Point(725, 29)
        btnTest_SN_SNACK_SERVICE.Name = "btnTest_SN_SNACK_SERVICE"
        btnTest_SN_SNACK_SERVICE.Size = New System.Drawing.Size(75, 23)
        btnTest_SN_SNACK_SERVICE.TabIndex = 57
        btnTest_SN_SNACK_SERVICE.Text = "Test"
        btnTest_SN_SNACK_SERVICE.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label9.Location = New System.Drawing.Point(539, 32)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(94, 31)
        Label9.TabIndex = 53
        Label9.Text = "Staza servisa:"
        '
        'btnSN_SNACK_SERVICE_PATH
        '
        Appearance50.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnSN_SNACK_SERVICE_PATH.Appearance = Appearance50
        btnSN_SNACK_SERVICE_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnSN_SNACK_SERVICE_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnSN_SNACK_SERVICE_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnSN_SNACK_SERVICE_PATH.HotTrackAppearance = Appearance51
        btnSN_SNACK_SERVICE_PATH.Location = New System.Drawing.Point(725, 6)
        btnSN_SNACK_SERVICE_PATH.Margin = New System.Windows.Forms.Padding(0)
        btnSN_SNACK_SERVICE_PATH.Name = "btnSN_SNACK_SERVICE_PATH"
        btnSN_SNACK_SERVICE_PATH.Size = New System.Drawing.Size(79, 28)
        btnSN_SNACK_SERVICE_PATH.TabIndex = 54
        btnSN_SNACK_SERVICE_PATH.Text = "Promijeni"
        btnSN_SNACK_SERVICE_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblEXTERNAL_SN_SNACK_SERVICE_PATH
        '
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.AutoEllipsis = True
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.ContextMenuStrip = cmsCoppyCancel
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.ForeColor = System.Drawing.Color.Black
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.Location = New System.Drawing.Point(649, 26)
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.Name = "lblEXTERNAL_SN_SNACK_SERVICE_PATH"
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.Size = New System.Drawing.Size(73, 30)
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.TabIndex = 56
        lblEXTERNAL_SN_SNACK_SERVICE_PATH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox11.Controls.Add(cbSER_EQUIPMENT_MODE_IS_OFFLINE)
        GroupBox11.Controls.Add(cbSER_EQUIPMENT_MODE)
        GroupBox11.Controls.Add(btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING)
        GroupBox11.Controls.Add(Label34)
        GroupBox11.Controls.Add(btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING)
        GroupBox11.Controls.Add(lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING)
        GroupBox11.Location = New System.Drawing.Point(11, 409)
        GroupBox11.Name = "GroupBox11"
        GroupBox11.Size = New System.Drawing.Size(876, 61)
        GroupBox11.TabIndex = 642
        GroupBox11.TabStop = False
        GroupBox11.Text = "MELTATIA POSTAVKE"
        '
        'cbSER_EQUIPMENT_MODE_IS_OFFLINE
        '
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.AutoSize = True
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.Location = New System.Drawing.Point(571, 42)
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.Name = "cbSER_EQUIPMENT_MODE_IS_OFFLINE"
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.Size = New System.Drawing.Size(106, 17)
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.TabIndex = 619
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.Text = "Offline mod rada"
        cbSER_EQUIPMENT_MODE_IS_OFFLINE.UseVisualStyleBackColor = True
        '
        'cbSER_EQUIPMENT_MODE
        '
        cbSER_EQUIPMENT_MODE.AutoSize = True
        cbSER_EQUIPMENT_MODE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbSER_EQUIPMENT_MODE.Location = New System.Drawing.Point(571, 19)
        cbSER_EQUIPMENT_MODE.Name = "cbSER_EQUIPMENT_MODE"
        cbSER_EQUIPMENT_MODE.Size = New System.Drawing.Size(157, 17)
        cbSER_EQUIPMENT_MODE.TabIndex = 618
        cbSER_EQUIPMENT_MODE.Text = "Uključenje equipment moda"
        cbSER_EQUIPMENT_MODE.UseVisualStyleBackColor = True
        '
        'btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING
        '
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.BackColor = System.Drawing.Color.Gainsboro
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Cursor = System.Windows.Forms.Cursors.Hand
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.ForeColor = System.Drawing.Color.Black
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Location = New System.Drawing.Point(443, 26)
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Name = "btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING"
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Size = New System.Drawing.Size(75, 23)
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.TabIndex = 57
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Text = "Test"
        btnTest_SER_EQUIPMENT_MODE_ONLINE_CONN_STRING.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label34.Location = New System.Drawing.Point(16, 25)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(94, 31)
        Label34.TabIndex = 53
        Label34.Text = "Connection string primarne baze:"
        '
        'btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING
        '
        Appearance52.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Appearance = Appearance52
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.HotTrackAppearance = Appearance53
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Location = New System.Drawing.Point(361, 24)
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Margin = New System.Windows.Forms.Padding(0)
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Name = "btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING"
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Size = New System.Drawing.Size(79, 28)
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.TabIndex = 54
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Text = "Promijeni"
        btnSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING
        '
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.AutoEllipsis = True
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.ContextMenuStrip = cmsCoppyCancel
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.ForeColor = System.Drawing.Color.Black
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Location = New System.Drawing.Point(126, 25)
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Name = "lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING"
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.Size = New System.Drawing.Size(232, 30)
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.TabIndex = 56
        lblSER_EQUIPMENT_MODE_ONLINE_CONN_STRING.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox8.Controls.Add(cbWOOCOMERCE_CREATE_NEW)
        GroupBox8.Controls.Add(panWOOCOMERCE_REST_API)
        GroupBox8.Controls.Add(cbWOOCOMERCE_WARHOUSE_SINC)
        GroupBox8.Controls.Add(cmbWEW_SHOP_TYPE)
        GroupBox8.Controls.Add(btnSQL_SOURCE)
        GroupBox8.Controls.Add(Button7)
        GroupBox8.Controls.Add(Label4)
        GroupBox8.Controls.Add(UltraButton5)
        GroupBox8.Controls.Add(lblEXTERN_MYSQL_WEB_SHOP)
        GroupBox8.Location = New System.Drawing.Point(14, 280)
        GroupBox8.Name = "GroupBox8"
        GroupBox8.Size = New System.Drawing.Size(970, 123)
        GroupBox8.TabIndex = 641
        GroupBox8.TabStop = False
        GroupBox8.Text = "mySQL WEB SHOP"
        '
        'cbWOOCOMERCE_CREATE_NEW
        '
        cbWOOCOMERCE_CREATE_NEW.AutoSize = True
        cbWOOCOMERCE_CREATE_NEW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        cbWOOCOMERCE_CREATE_NEW.Location = New System.Drawing.Point(534, 52)
        cbWOOCOMERCE_CREATE_NEW.Name = "cbWOOCOMERCE_CREATE_NEW"
        cbWOOCOMERCE_CREATE_NEW.Size = New System.Drawing.Size(258, 17)
        cbWOOCOMERCE_CREATE_NEW.TabIndex = 693
        cbWOOCOMERCE_CREATE_NEW.Text = "Kreiranje novih artikala ako ne postoje na web-u"
        cbWOOCOMERCE_CREATE_NEW.UseVisualStyleBackColor = True
        '
        'panWOOCOMERCE_REST_API
        '
        panWOOCOMERCE_REST_API.Controls.Add(Label46)
        panWOOCOMERCE_REST_API.Controls.Add(btnWEB_URL)
        panWOOCOMERCE_REST_API.Controls.Add(txtWEB_URL)
        panWOOCOMERCE_REST_API.Controls.Add(btnWEB_SECRET)
        panWOOCOMERCE_REST_API.Controls.Add(Label47)
        panWOOCOMERCE_REST_API.Controls.Add(btnWEB_KEY)
        panWOOCOMERCE_REST_API.Controls.Add(txtWEB_KEY)
        panWOOCOMERCE_REST_API.Controls.Add(Label48)
        panWOOCOMERCE_REST_API.Controls.Add(txtWEB_SECRET)
        panWOOCOMERCE_REST_API.Location = New System.Drawing.Point(0, 71)
        panWOOCOMERCE_REST_API.Name = "panWOOCOMERCE_REST_API"
        panWOOCOMERCE_REST_API.Size = New System.Drawing.Size(973, 46)
        panWOOCOMERCE_REST_API.TabIndex = 692
        '
        'Label46
        '
        Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Label46.Location = New System.Drawing.Point(6, 8)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(41, 30)
        Label46.TabIndex = 678
        Label46.Text = "URL:"
        Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnWEB_URL
        '
        Appearance54.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnWEB_URL.Appearance = Appearance54
        btnWEB_URL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnWEB_URL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnWEB_URL.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnWEB_URL.HotTrackAppearance = Appearance55
        btnWEB_URL.Location = New System.Drawing.Point(237, 10)
        btnWEB_URL.Margin = New System.Windows.Forms.Padding(0)
        btnWEB_URL.Name = "btnWEB_URL"
        btnWEB_URL.Size = New System.Drawing.Size(85, 28)
        btnWEB_URL.TabIndex = 679
        btnWEB_URL.Text = "Promijeni"
        btnWEB_URL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtWEB_URL
        '
        txtWEB_URL.AutoSize = False
        txtWEB_URL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        txtWEB_URL.Location = New System.Drawing.Point(53, 7)
        txtWEB_URL.MaxLength = 50
        txtWEB_URL.Name = "txtWEB_URL"
        txtWEB_URL.Size = New System.Drawing.Size(176, 30)
        txtWEB_URL.TabIndex = 677
        '
        'btnWEB_SECRET
        '
        Appearance56.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Centered
        btnWEB_SECRET.Appearance = Appearance56
        btnWEB_SECRET.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        btnWEB_SECRET.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        btnWEB_SECRET.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance57.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        btnWEB_SECRET.HotTrackAppearance = Appearance57
        btnWEB_SECRET.Location = New System.Drawing.Point(888, 11)
        btnWEB_SECRET.Margin = New System.Windows.Forms.Padding(0)
    End Sub

End Class
