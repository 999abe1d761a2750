Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_SUPER_ADMIN))
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(995, 673)
        Me.UltraTabPageControl5.Controls.Add(Me.pan2)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(995, 673)
        '
        'pan2
        '
        Me.pan2.AutoScroll = True
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btn_DATE_LOCKED_FROM)
        Me.pan2.Controls.Add(Me.lbl_DATE_LOCKED_FROM)
        Me.pan2.Controls.Add(Me.Label42)
        Me.pan2.Controls.Add(Me.cb_BASE_CONVERSION_SHOW_INFO)
        Me.pan2.Controls.Add(Me.lblSYS_NEW_SETUP_PATH)
        Me.pan2.Controls.Add(Me.cmbARTICAL_SIFRA_SEARCH_INDEX)
        Me.pan2.Controls.Add(Me.Label27)
        Me.pan2.Controls.Add(Me.btnSYS_NEW_SETUP_PATH)
        Me.pan2.Controls.Add(Me.Label3)
        Me.pan2.Controls.Add(Me.btnExcelLanguage)
        Me.pan2.Controls.Add(Me.btnUvozFirmiExcel)
        Me.pan2.Controls.Add(Me.btnBackup_DB)
        Me.pan2.Controls.Add(Me.btnMERLIN)
        Me.pan2.Controls.Add(Me.lblDROPBOX_FOLDER)
        Me.pan2.Controls.Add(Me.btnDROPBOX_FOLDER)
        Me.pan2.Controls.Add(Me.Label18)
        Me.pan2.Controls.Add(Me.lblAUTO_BACKUP_PATH)
        Me.pan2.Controls.Add(Me.btnAUTO_BACKUP_PATH)
        Me.pan2.Controls.Add(Me.Label16)
        Me.pan2.Controls.Add(Me.cbAUTO_BACKUP)
        Me.pan2.Controls.Add(Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT)
        Me.pan2.Controls.Add(Me.cb_SYS_YEAR_CLOSED)
        Me.pan2.Controls.Add(Me.UltraButton1)
        Me.pan2.Controls.Add(Me.btnEditConnectionString)
        Me.pan2.Controls.Add(Me.GroupBox3)
        Me.pan2.Controls.Add(Me.Label20)
        Me.pan2.Controls.Add(Me.lblConnectionString)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan2.Location = New System.Drawing.Point(0, 0)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(995, 673)
        Me.pan2.TabIndex = 18
        '
        'btn_DATE_LOCKED_FROM
        '
        Appearance18.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btn_DATE_LOCKED_FROM.Appearance = Appearance18
        Me.btn_DATE_LOCKED_FROM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_DATE_LOCKED_FROM.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.btn_DATE_LOCKED_FROM.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btn_DATE_LOCKED_FROM.HotTrackAppearance = Appearance10
        Me.btn_DATE_LOCKED_FROM.Location = New System.Drawing.Point(798, 105)
        Me.btn_DATE_LOCKED_FROM.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_DATE_LOCKED_FROM.Name = "btn_DATE_LOCKED_FROM"
        Me.btn_DATE_LOCKED_FROM.Size = New System.Drawing.Size(94, 28)
        Me.btn_DATE_LOCKED_FROM.TabIndex = 669
        Me.btn_DATE_LOCKED_FROM.Text = "Promijeni"
        Me.btn_DATE_LOCKED_FROM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lbl_DATE_LOCKED_FROM
        '
        Me.lbl_DATE_LOCKED_FROM.AutoEllipsis = True
        Me.lbl_DATE_LOCKED_FROM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_DATE_LOCKED_FROM.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_DATE_LOCKED_FROM.ForeColor = System.Drawing.Color.Black
        Me.lbl_DATE_LOCKED_FROM.Location = New System.Drawing.Point(647, 104)
        Me.lbl_DATE_LOCKED_FROM.Name = "lbl_DATE_LOCKED_FROM"
        Me.lbl_DATE_LOCKED_FROM.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lbl_DATE_LOCKED_FROM.Size = New System.Drawing.Size(148, 30)
        Me.lbl_DATE_LOCKED_FROM.TabIndex = 668
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label42.Location = New System.Drawing.Point(479, 103)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(162, 39)
        Me.Label42.TabIndex = 667
        Me.Label42.Text = "Datum nakon kojeg nije dozvoljen unos novih dokumenata:"
        '
        'cb_BASE_CONVERSION_SHOW_INFO
        '
        Me.cb_BASE_CONVERSION_SHOW_INFO.AutoSize = True
        Me.cb_BASE_CONVERSION_SHOW_INFO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_BASE_CONVERSION_SHOW_INFO.Location = New System.Drawing.Point(481, 162)
        Me.cb_BASE_CONVERSION_SHOW_INFO.Name = "cb_BASE_CONVERSION_SHOW_INFO"
        Me.cb_BASE_CONVERSION_SHOW_INFO.Size = New System.Drawing.Size(270, 17)
        Me.cb_BASE_CONVERSION_SHOW_INFO.TabIndex = 666
        Me.cb_BASE_CONVERSION_SHOW_INFO.Text = "Prikaz konverzijske valute na računima / ponudama"
        Me.cb_BASE_CONVERSION_SHOW_INFO.UseVisualStyleBackColor = True
        '
        'lblSYS_NEW_SETUP_PATH
        '
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSYS_NEW_SETUP_PATH.Appearance = Appearance12
        Me.lblSYS_NEW_SETUP_PATH.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblSYS_NEW_SETUP_PATH.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSYS_NEW_SETUP_PATH.Location = New System.Drawing.Point(137, 297)
        Me.lblSYS_NEW_SETUP_PATH.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSYS_NEW_SETUP_PATH.Name = "lblSYS_NEW_SETUP_PATH"
        Me.lblSYS_NEW_SETUP_PATH.Size = New System.Drawing.Size(335, 23)
        Me.lblSYS_NEW_SETUP_PATH.TabIndex = 665
        '
        'cmbARTICAL_SIFRA_SEARCH_INDEX
        '
        ValueListItem1.DataValue = "Pretraga liste artikala"
        ValueListItem2.DataValue = "Nakon entera odabir artikla upisane šifre"
        Me.cmbARTICAL_SIFRA_SEARCH_INDEX.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.cmbARTICAL_SIFRA_SEARCH_INDEX.Location = New System.Drawing.Point(633, 288)
        Me.cmbARTICAL_SIFRA_SEARCH_INDEX.Name = "cmbARTICAL_SIFRA_SEARCH_INDEX"
        Me.cmbARTICAL_SIFRA_SEARCH_INDEX.Size = New System.Drawing.Size(290, 25)
        Me.cmbARTICAL_SIFRA_SEARCH_INDEX.TabIndex = 637
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label27.Location = New System.Drawing.Point(630, 223)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(279, 62)
        Me.Label27.TabIndex = 638
        Me.Label27.Text = "Upis šifre artikla u račune,ponude,skladišne dokumente:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NAPOMENA:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Uz uključenu opciju" & " ""NE KORIŠTENJE 'Liste artikala' u celijama prilikom kreiranja računa,ponuda, skladišnih dokumenata""" & ""
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSYS_NEW_SETUP_PATH
        '
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnSYS_NEW_SETUP_PATH.Appearance = Appearance19
        Me.btnSYS_NEW_SETUP_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSYS_NEW_SETUP_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSYS_NEW_SETUP_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSYS_NEW_SETUP_PATH.HotTrackAppearance = Appearance8
        Me.btnSYS_NEW_SETUP_PATH.Location = New System.Drawing.Point(478, 297)
        Me.btnSYS_NEW_SETUP_PATH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSYS_NEW_SETUP_PATH.Name = "btnSYS_NEW_SETUP_PATH"
        Me.btnSYS_NEW_SETUP_PATH.Size = New System.Drawing.Size(30, 23)
        Me.btnSYS_NEW_SETUP_PATH.TabIndex = 663
        Me.btnSYS_NEW_SETUP_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSYS_NEW_SETUP_PATH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 284)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 39)
        Me.Label3.TabIndex = 664
        Me.Label3.Text = "Staza do setup-a za automatsko ažuriranje:"
        '
        'btnExcelLanguage
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnExcelLanguage.Appearance = Appearance37
        Me.btnExcelLanguage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcelLanguage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnExcelLanguage.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance39.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExcelLanguage.HotTrackAppearance = Appearance39
        Me.btnExcelLanguage.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcelLanguage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExcelLanguage.Location = New System.Drawing.Point(326, 472)
        Me.btnExcelLanguage.Name = "btnExcelLanguage"
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExcelLanguage.PressedAppearance = Appearance40
        Me.btnExcelLanguage.Size = New System.Drawing.Size(186, 28)
        Me.btnExcelLanguage.TabIndex = 662
        Me.btnExcelLanguage.Text = "UVOZ LISTE JEZIKA"
        Me.btnExcelLanguage.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcelLanguage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnUvozFirmiExcel
        '
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.DarkGray
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnUvozFirmiExcel.Appearance = Appearance43
        Me.btnUvozFirmiExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnUvozFirmiExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnUvozFirmiExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUvozFirmiExcel.HotTrackAppearance = Appearance4
        Me.btnUvozFirmiExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnUvozFirmiExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUvozFirmiExcel.Location = New System.Drawing.Point(326, 438)
        Me.btnUvozFirmiExcel.Name = "btnUvozFirmiExcel"
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUvozFirmiExcel.PressedAppearance = Appearance2
        Me.btnUvozFirmiExcel.Size = New System.Drawing.Size(186, 28)
        Me.btnUvozFirmiExcel.TabIndex = 661
        Me.btnUvozFirmiExcel.Text = "UVOZ FIRMI / KONTAKATA"
        Me.btnUvozFirmiExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnUvozFirmiExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBackup_DB
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnBackup_DB.Appearance = Appearance34
        Me.btnBackup_DB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBackup_DB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnBackup_DB.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBackup_DB.HotTrackAppearance = Appearance36
        Me.btnBackup_DB.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnBackup_DB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBackup_DB.Location = New System.Drawing.Point(12, 438)
        Me.btnBackup_DB.Name = "btnBackup_DB"
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBackup_DB.PressedAppearance = Appearance38
        Me.btnBackup_DB.Size = New System.Drawing.Size(153, 28)
        Me.btnBackup_DB.TabIndex = 660
        Me.btnBackup_DB.Text = "BACKUP BAZE PODATAKA"
        Me.btnBackup_DB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBackup_DB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnMERLIN
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.DarkGray
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnMERLIN.Appearance = Appearance42
        Me.btnMERLIN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMERLIN.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnMERLIN.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMERLIN.HotTrackAppearance = Appearance6
        Me.btnMERLIN.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnMERLIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMERLIN.Location = New System.Drawing.Point(12, 506)
        Me.btnMERLIN.Name = "btnMERLIN"
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMERLIN.PressedAppearance = Appearance14
        Me.btnMERLIN.Size = New System.Drawing.Size(153, 28)
        Me.btnMERLIN.TabIndex = 659
        Me.btnMERLIN.Text = "M E R L I N"
        Me.btnMERLIN.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMERLIN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblDROPBOX_FOLDER
        '
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblDROPBOX_FOLDER.Appearance = Appearance16
        Me.lblDROPBOX_FOLDER.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblDROPBOX_FOLDER.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblDROPBOX_FOLDER.Location = New System.Drawing.Point(135, 401)
        Me.lblDROPBOX_FOLDER.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblDROPBOX_FOLDER.Name = "lblDROPBOX_FOLDER"
        Me.lblDROPBOX_FOLDER.Size = New System.Drawing.Size(341, 23)
        Me.lblDROPBOX_FOLDER.TabIndex = 658
        '
        'btnDROPBOX_FOLDER
        '
        Appearance15.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Appearance15.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnDROPBOX_FOLDER.Appearance = Appearance15
        Me.btnDROPBOX_FOLDER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDROPBOX_FOLDER.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnDROPBOX_FOLDER.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnDROPBOX_FOLDER.HotTrackAppearance = Appearance17
        Me.btnDROPBOX_FOLDER.Location = New System.Drawing.Point(482, 401)
        Me.btnDROPBOX_FOLDER.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDROPBOX_FOLDER.Name = "btnDROPBOX_FOLDER"
        Me.btnDROPBOX_FOLDER.Size = New System.Drawing.Size(30, 23)
        Me.btnDROPBOX_FOLDER.TabIndex = 656
        Me.btnDROPBOX_FOLDER.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDROPBOX_FOLDER.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 396)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 26)
        Me.Label18.TabIndex = 657
        Me.Label18.Text = "Copy backup (dropbox folder ili mrežni folder):"
        '
        'lblAUTO_BACKUP_PATH
        '
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblAUTO_BACKUP_PATH.Appearance = Appearance1
        Me.lblAUTO_BACKUP_PATH.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblAUTO_BACKUP_PATH.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblAUTO_BACKUP_PATH.Location = New System.Drawing.Point(135, 373)
        Me.lblAUTO_BACKUP_PATH.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblAUTO_BACKUP_PATH.Name = "lblAUTO_BACKUP_PATH"
        Me.lblAUTO_BACKUP_PATH.Size = New System.Drawing.Size(341, 23)
        Me.lblAUTO_BACKUP_PATH.TabIndex = 655
        '
        'btnAUTO_BACKUP_PATH
        '
        Appearance3.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance3.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnAUTO_BACKUP_PATH.Appearance = Appearance3
        Me.btnAUTO_BACKUP_PATH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAUTO_BACKUP_PATH.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnAUTO_BACKUP_PATH.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAUTO_BACKUP_PATH.HotTrackAppearance = Appearance7
        Me.btnAUTO_BACKUP_PATH.Location = New System.Drawing.Point(482, 373)
        Me.btnAUTO_BACKUP_PATH.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAUTO_BACKUP_PATH.Name = "btnAUTO_BACKUP_PATH"
        Me.btnAUTO_BACKUP_PATH.Size = New System.Drawing.Size(30, 23)
        Me.btnAUTO_BACKUP_PATH.TabIndex = 653
        Me.btnAUTO_BACKUP_PATH.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAUTO_BACKUP_PATH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 376)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 20)
        Me.Label16.TabIndex = 654
        Me.Label16.Text = "Staza backupa:"
        '
        'cbAUTO_BACKUP
        '
        Me.cbAUTO_BACKUP.AutoSize = True
        Me.cbAUTO_BACKUP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbAUTO_BACKUP.Location = New System.Drawing.Point(14, 348)
        Me.cbAUTO_BACKUP.Name = "cbAUTO_BACKUP"
        Me.cbAUTO_BACKUP.Size = New System.Drawing.Size(116, 17)
        Me.cbAUTO_BACKUP.TabIndex = 619
        Me.cbAUTO_BACKUP.Text = "Automatski backup"
        Me.cbAUTO_BACKUP.UseVisualStyleBackColor = True
        '
        'cb_SYS_YEAR_CLOSED_ALLOW_EDIT
        '
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.AutoSize = True
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.Location = New System.Drawing.Point(482, 78)
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.Name = "cb_SYS_YEAR_CLOSED_ALLOW_EDIT"
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.Size = New System.Drawing.Size(248, 17)
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.TabIndex = 618
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.Text = "Zabrana mijenjanja dokumenata na staroj bazi"
        Me.cb_SYS_YEAR_CLOSED_ALLOW_EDIT.UseVisualStyleBackColor = True
        '
        'cb_SYS_YEAR_CLOSED
        '
        Me.cb_SYS_YEAR_CLOSED.AutoSize = True
        Me.cb_SYS_YEAR_CLOSED.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SYS_YEAR_CLOSED.Location = New System.Drawing.Point(482, 55)
        Me.cb_SYS_YEAR_CLOSED.Name = "cb_SYS_YEAR_CLOSED"
        Me.cb_SYS_YEAR_CLOSED.Size = New System.Drawing.Size(159, 17)
        Me.cb_SYS_YEAR_CLOSED.TabIndex = 617
        Me.cb_SYS_YEAR_CLOSED.Text = "Postavljanje baze kao stare"
        Me.cb_SYS_YEAR_CLOSED.UseVisualStyleBackColor = True
        '
        'UltraButton1
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.DarkGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.UltraButton1.Appearance = Appearance9
        Me.UltraButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.UltraButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton1.HotTrackAppearance = Appearance11
        Me.UltraButton1.ImageSize = New System.Drawing.Size(18, 18)
        Me.UltraButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraButton1.Location = New System.Drawing.Point(12, 472)
        Me.UltraButton1.Name = "UltraButton1"
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton1.PressedAppearance = Appearance13
        Me.UltraButton1.Size = New System.Drawing.Size(153, 28)
        Me.UltraButton1.TabIndex = 608
        Me.UltraButton1.Text = "Ažuriranje baze"
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnEditConnectionString
        '
        Appearance20.Image = My.Resources.Resources.BTN_EDIT
        Appearance20.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEditConnectionString.Appearance = Appearance20
        Me.btnEditConnectionString.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEditConnectionString.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnEditConnectionString.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnEditConnectionString.HotTrackAppearance = Appearance21
        Me.btnEditConnectionString.ImageSize = New System.Drawing.Size(16, 14)
        Me.btnEditConnectionString.Location = New System.Drawing.Point(436, 219)
        Me.btnEditConnectionString.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEditConnectionString.Name = "btnEditConnectionString"
        Me.btnEditConnectionString.Size = New System.Drawing.Size(30, 22)
        Me.btnEditConnectionString.TabIndex = 74
        Me.btnEditConnectionString.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnEditConnectionString.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnList_DB)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.lblConnectionStringTest)
        Me.GroupBox3.Controls.Add(Me.txt_pswd)
        Me.GroupBox3.Controls.Add(Me.btn_test)
        Me.GroupBox3.Controls.Add(Me.txt_user)
        Me.GroupBox3.Controls.Add(Me.txt_dbase)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.txt_server)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(453, 192)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Podaci o bazi podataka"
        '
        'btnList_DB
        '
        Appearance22.Image = My.Resources.Resources.find2
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnList_DB.Appearance = Appearance22
        Me.btnList_DB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList_DB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnList_DB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList_DB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnList_DB.HotTrackAppearance = Appearance23
        Me.btnList_DB.Location = New System.Drawing.Point(409, 57)
        Me.btnList_DB.Margin = New System.Windows.Forms.Padding(0)
        Me.btnList_DB.Name = "btnList_DB"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnList_DB.PressedAppearance = Appearance24
        Me.btnList_DB.ShowOutline = False
        Me.btnList_DB.Size = New System.Drawing.Size(26, 24)
        Me.btnList_DB.TabIndex = 54
        Me.btnList_DB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnList_DB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(94, 163)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "Postavi"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblConnectionStringTest
        '
        Me.lblConnectionStringTest.AutoEllipsis = True
        Me.lblConnectionStringTest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConnectionStringTest.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblConnectionStringTest.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblConnectionStringTest.ForeColor = System.Drawing.Color.Black
        Me.lblConnectionStringTest.Location = New System.Drawing.Point(10, 132)
        Me.lblConnectionStringTest.Name = "lblConnectionStringTest"
        Me.lblConnectionStringTest.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblConnectionStringTest.Size = New System.Drawing.Size(425, 24)
        Me.lblConnectionStringTest.TabIndex = 52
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
        'txt_pswd
        '
        Me.txt_pswd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_pswd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pswd.ForeColor = System.Drawing.Color.Black
        Me.txt_pswd.Location = New System.Drawing.Point(148, 107)
        Me.txt_pswd.Name = "txt_pswd"
        Me.txt_pswd.Size = New System.Drawing.Size(287, 21)
        Me.txt_pswd.TabIndex = 7
        Me.txt_pswd.Text = "YOUR_PASSWORD"
        '
        'btn_test
        '
        Me.btn_test.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_test.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_test.ForeColor = System.Drawing.Color.Black
        Me.btn_test.Location = New System.Drawing.Point(13, 163)
        Me.btn_test.Name = "btn_test"
        Me.btn_test.Size = New System.Drawing.Size(75, 23)
        Me.btn_test.TabIndex = 8
        Me.btn_test.Text = "Test"
        Me.btn_test.UseVisualStyleBackColor = False
        '
        'txt_user
        '
        Me.txt_user.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_user.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_user.ForeColor = System.Drawing.Color.Black
        Me.txt_user.Location = New System.Drawing.Point(148, 83)
        Me.txt_user.Name = "txt_user"
        Me.txt_user.Size = New System.Drawing.Size(287, 21)
        Me.txt_user.TabIndex = 6
        Me.txt_user.Text = "sa"
        '
        'txt_dbase
        '
        Me.txt_dbase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_dbase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_dbase.ForeColor = System.Drawing.Color.Black
        Me.txt_dbase.Location = New System.Drawing.Point(148, 59)
        Me.txt_dbase.Name = "txt_dbase"
        Me.txt_dbase.Size = New System.Drawing.Size(258, 21)
        Me.txt_dbase.TabIndex = 5
        Me.txt_dbase.Text = "TELRAVO_"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(10, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(132, 21)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Lozinka:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(10, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(132, 21)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Korisničko ime:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label28.Location = New System.Drawing.Point(10, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(132, 21)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Naziv baze podataka:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label30.Location = New System.Drawing.Point(10, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(132, 20)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Poslužitelj:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_server
        '
        Me.txt_server.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_server.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_server.ForeColor = System.Drawing.Color.Black
        Me.txt_server.Location = New System.Drawing.Point(148, 35)
        Me.txt_server.Name = "txt_server"
        Me.txt_server.Size = New System.Drawing.Size(287, 21)
        Me.txt_server.TabIndex = 4
        Me.txt_server.Text = "LOCALHOST\SQLEXPRESS"
        '
        'Label20
        '
        Me.Label20.AutoEllipsis = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label20.Location = New System.Drawing.Point(10, 219)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 24)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "Connection string:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionString
        '
        Me.lblConnectionString.AutoEllipsis = True
        Me.lblConnectionString.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConnectionString.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblConnectionString.ForeColor = System.Drawing.Color.Black
        Me.lblConnectionString.Location = New System.Drawing.Point(116, 219)
        Me.lblConnectionString.Name = "lblConnectionString"
        Me.lblConnectionString.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblConnectionString.Size = New System.Drawing.Size(317, 58)
        Me.lblConnectionString.TabIndex = 72
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.pan5)
        Me.UltraTabPageControl1.Controls.Add(Me.pan8)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 26)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(995, 673)
        '
        'pan5
        '
        Me.pan5.AutoScroll = True
        Me.pan5.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan5.Controls.Add(Me.Button9)
        Me.pan5.Controls.Add(Me.btnSidrene)
        Me.pan5.Controls.Add(Me.btnNetAcces)
        Me.pan5.Controls.Add(Me.btnSR_API)
        Me.pan5.Controls.Add(Me.UltraButton8)
        Me.pan5.Controls.Add(Me.UltraButton7)
        Me.pan5.Controls.Add(Me.btnAutoZPC)
        Me.pan5.Controls.Add(Me.cb_SYS_BACKUP_SKIP_INFO)
        Me.pan5.Controls.Add(Me.cbFIN_MONRY_PAYMENT_ACTIVE)
        Me.pan5.Controls.Add(Me.cbSER_MODULE_OPTOMETRIJA)
        Me.pan5.Controls.Add(Me.cbRS_MODULE_SMJENE_ACTIVE)
        Me.pan5.Controls.Add(Me.cbRV_MODULE_ACTIVE)
        Me.pan5.Controls.Add(Me.cbSER_HAVE_EQUIPMENT)
        Me.pan5.Controls.Add(Me.cbBASE_ADD_COMPANYNAME_TO_DOCUMENT_FOLDER_NAME)
        Me.pan5.Controls.Add(Me.Label32)
        Me.pan5.Controls.Add(Me.cbODRZAVANJE_KARTICA_IZMJENA_ACTIVE)
        Me.pan5.Controls.Add(Me.cbEvidencije)
        Me.pan5.Controls.Add(Me.Button5)
        Me.pan5.Controls.Add(Me.cbLOG_POREZNA)
        Me.pan5.Controls.Add(Me.lblLicenca)
        Me.pan5.Controls.Add(Me.btnLicenca)
        Me.pan5.Controls.Add(Me.cb_FIN_ART_AVAILABLE_NO_EDIT)
        Me.pan5.Controls.Add(Me.cb_RM_PRIMKA_KALKULACIJA_PO_VP_CIJENI)
        Me.pan5.Controls.Add(Me.cbOdabirBezVrsteRacuna)
        Me.pan5.Controls.Add(Me.btnCharCounter)
        Me.pan5.Controls.Add(Me.lblCODE)
        Me.pan5.Controls.Add(Me.Button3)
        Me.pan5.Controls.Add(Me.Button2)
        Me.pan5.Controls.Add(Me.cbLOG_ERROR)
        Me.pan5.Controls.Add(Me.Label7)
        Me.pan5.Controls.Add(Me.btn_LOG_DIRECTORY)
        Me.pan5.Controls.Add(Me.lbl_G_ApplicationPath)
        Me.pan5.Controls.Add(Me.cbLong_ERROR_Desc)
        Me.pan5.Controls.Add(Me.Label38)
        Me.pan5.Controls.Add(Me.lblLogDirectory)
        Me.pan5.Controls.Add(Me.lbl_app_SYSTEM)
        Me.pan5.Controls.Add(Me.cbShowReportPreview)
        Me.pan5.Controls.Add(Me.Label22)
        Me.pan5.Controls.Add(Me.Label14)
        Me.pan5.Controls.Add(Me.Label15)
        Me.pan5.Controls.Add(Me.cmbPrinter)
        Me.pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan5.Location = New System.Drawing.Point(0, 0)
        Me.pan5.Name = "pan5"
        Me.pan5.Size = New System.Drawing.Size(995, 673)
        Me.pan5.TabIndex = 33
        '
        'btnNetAcces
        '
        Me.btnNetAcces.BackColor = System.Drawing.Color.Gainsboro
        Me.btnNetAcces.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNetAcces.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNetAcces.ForeColor = System.Drawing.Color.Black
        Me.btnNetAcces.Location = New System.Drawing.Point(562, 480)
        Me.btnNetAcces.Name = "btnNetAcces"
        Me.btnNetAcces.Size = New System.Drawing.Size(202, 31)
        Me.btnNetAcces.TabIndex = 677
        Me.btnNetAcces.Text = "Network acess with pass"
        Me.btnNetAcces.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNetAcces.UseVisualStyleBackColor = False
        '
        'btnSR_API
        '
        Me.btnSR_API.BackColor = System.Drawing.Color.Gainsboro
        Me.btnSR_API.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSR_API.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnSR_API.ForeColor = System.Drawing.Color.Black
        Me.btnSR_API.Location = New System.Drawing.Point(784, 296)
        Me.btnSR_API.Name = "btnSR_API"
        Me.btnSR_API.Size = New System.Drawing.Size(198, 42)
        Me.btnSR_API.TabIndex = 676
        Me.btnSR_API.Text = "Dohvat podnožja računa sa sudskog registra"
        Me.btnSR_API.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSR_API.UseVisualStyleBackColor = False
        '
        'UltraButton8
        '
        Appearance25.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.UltraButton8.Appearance = Appearance25
        Me.UltraButton8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UltraButton8.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.UltraButton8.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.UltraButton8.HotTrackAppearance = Appearance5
        Me.UltraButton8.Location = New System.Drawing.Point(562, 518)
        Me.UltraButton8.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraButton8.Name = "UltraButton8"
        Me.UltraButton8.Size = New System.Drawing.Size(211, 28)
        Me.UltraButton8.TabIndex = 675
        Me.UltraButton8.Text = "Twanviewer ID"
        Me.UltraButton8.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraButton7
        '
        Appearance30.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.UltraButton7.Appearance = Appearance30
        Me.UltraButton7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UltraButton7.ButtonStyle = CType(16, Infragistics.Win.UIElementButtonStyle)
        Me.UltraButton7.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.UltraButton7.HotTrackAppearance = Appearance31
        Me.UltraButton7.Location = New System.Drawing.Point(754, 393)
        Me.UltraButton7.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraButton7.Name = "UltraButton7"
        Me.UltraButton7.Size = New System.Drawing.Size(94, 28)
        Me.UltraButton7.TabIndex = 674
        Me.UltraButton7.Text = "SEND LOG"
        Me.UltraButton7.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnAutoZPC
        '
        Me.btnAutoZPC.BackColor = System.Drawing.Color.Gainsboro
        Me.btnAutoZPC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoZPC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAutoZPC.ForeColor = System.Drawing.Color.Black
        Me.btnAutoZPC.Location = New System.Drawing.Point(4, 67)
        Me.btnAutoZPC.Name = "btnAutoZPC"
        Me.btnAutoZPC.Size = New System.Drawing.Size(324, 31)
        Me.btnAutoZPC.TabIndex = 673
        Me.btnAutoZPC.Text = "Automatsko kreiranje zapisnika o promjeni cijema"
        Me.btnAutoZPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAutoZPC.UseVisualStyleBackColor = False
        '
        'cb_SYS_BACKUP_SKIP_INFO
        '
        Me.cb_SYS_BACKUP_SKIP_INFO.AutoEllipsis = True
        Me.cb_SYS_BACKUP_SKIP_INFO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_SYS_BACKUP_SKIP_INFO.Location = New System.Drawing.Point(499, 339)
        Me.cb_SYS_BACKUP_SKIP_INFO.Name = "cb_SYS_BACKUP_SKIP_INFO"
        Me.cb_SYS_BACKUP_SKIP_INFO.Size = New System.Drawing.Size(358, 44)
        Me.cb_SYS_BACKUP_SKIP_INFO.TabIndex = 672
        Me.cb_SYS_BACKUP_SKIP_INFO.Text = "Suspenzija obavijesti o backupu baze (ukoliko je baza na webu te postoji automats" & _
    "ki backup na strani hostinga)"
        Me.cb_SYS_BACKUP_SKIP_INFO.UseVisualStyleBackColor = True
        '
        'cbFIN_MONRY_PAYMENT_ACTIVE
        '
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.AutoSize = True
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.Location = New System.Drawing.Point(4, 613)
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.Name = "cbFIN_MONRY_PAYMENT_ACTIVE"
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.Size = New System.Drawing.Size(198, 17)
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.TabIndex = 671
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.Text = "Opcija 'MONRY SINGLE POS' (cjenik)"
        Me.cbFIN_MONRY_PAYMENT_ACTIVE.UseVisualStyleBackColor = True
        '
        'cbSER_MODULE_OPTOMETRIJA
        '
        Me.cbSER_MODULE_OPTOMETRIJA.AutoSize = True
        Me.cbSER_MODULE_OPTOMETRIJA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSER_MODULE_OPTOMETRIJA.Location = New System.Drawing.Point(5, 547)
        Me.cbSER_MODULE_OPTOMETRIJA.Name = "cbSER_MODULE_OPTOMETRIJA"
        Me.cbSER_MODULE_OPTOMETRIJA.Size = New System.Drawing.Size(128, 17)
        Me.cbSER_MODULE_OPTOMETRIJA.TabIndex = 670
        Me.cbSER_MODULE_OPTOMETRIJA.Text = "Modul OPTOMERTIJA"
        Me.cbSER_MODULE_OPTOMETRIJA.UseVisualStyleBackColor = True
        '
        'cbRS_MODULE_SMJENE_ACTIVE
        '
        Me.cbRS_MODULE_SMJENE_ACTIVE.AutoSize = True
        Me.cbRS_MODULE_SMJENE_ACTIVE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRS_MODULE_SMJENE_ACTIVE.Location = New System.Drawing.Point(5, 591)
    End Sub

End Class
