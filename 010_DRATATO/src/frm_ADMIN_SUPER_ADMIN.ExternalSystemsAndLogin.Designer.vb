Partial Class frm_ADMIN_SUPER_ADMIN
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.lblEXTERN_TELRAVO = New System.Windows.Forms.Label()
        Dim fntTahoma As New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        '
        'btnWEB_SECRET
        '
        btnWEB_SECRET.Name = "btnWEB_SECRET"
        btnWEB_SECRET.Size = New System.Drawing.Size(85, 28)
        btnWEB_SECRET.TabIndex = 683
        btnWEB_SECRET.Text = "Promijeni"
        btnWEB_SECRET.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Label47
        '
        Label47.Font = fntTahoma
        Label47.Location = New System.Drawing.Point(330, 8)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(41, 30)
        Label47.TabIndex = 680
        Label47.Text = "KEY:"
        Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWEB_KEY
        '
        txtWEB_KEY.AutoSize = False
        txtWEB_KEY.Location = New System.Drawing.Point(377, 7)
        txtWEB_KEY.Name = "txtWEB_KEY"
        txtWEB_KEY.Size = New System.Drawing.Size(176, 30)
        txtWEB_KEY.TabIndex = 681
        '
        'btnWEB_KEY
        '
        btnWEB_KEY.Location = New System.Drawing.Point(561, 10)
        btnWEB_KEY.Name = "btnWEB_KEY"
        btnWEB_KEY.Size = New System.Drawing.Size(85, 28)
        btnWEB_KEY.TabIndex = 682
        btnWEB_KEY.Text = "Promijeni"
        btnWEB_KEY.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Label48
        '
        Label48.Font = fntTahoma
        Label48.Location = New System.Drawing.Point(654, 8)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(50, 30)
        Label48.TabIndex = 684
        Label48.Text = "SECRET:"
        Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWEB_SECRET
        '
        txtWEB_SECRET.AutoSize = False
        txtWEB_SECRET.Location = New System.Drawing.Point(706, 7)
        txtWEB_SECRET.Name = "txtWEB_SECRET"
        txtWEB_SECRET.Size = New System.Drawing.Size(176, 30)
        txtWEB_SECRET.TabIndex = 685
        '
        'cbWOOCOMERCE_WARHOUSE_SINC
        '
        cbWOOCOMERCE_WARHOUSE_SINC.AutoSize = True
        cbWOOCOMERCE_WARHOUSE_SINC.Font = fntTahoma
        cbWOOCOMERCE_WARHOUSE_SINC.Location = New System.Drawing.Point(534, 29)
        cbWOOCOMERCE_WARHOUSE_SINC.Name = "cbWOOCOMERCE_WARHOUSE_SINC"
        cbWOOCOMERCE_WARHOUSE_SINC.Size = New System.Drawing.Size(200, 17)
        cbWOOCOMERCE_WARHOUSE_SINC.TabIndex = 691
        cbWOOCOMERCE_WARHOUSE_SINC.Text = "Sinkronizacija skladišta s web-om"
        cbWOOCOMERCE_WARHOUSE_SINC.UseVisualStyleBackColor = True
        '
        'cmbWEW_SHOP_TYPE
        '
        cmbWEW_SHOP_TYPE.Location = New System.Drawing.Point(10, 22)
        cmbWEW_SHOP_TYPE.Name = "cmbWEW_SHOP_TYPE"
        cmbWEW_SHOP_TYPE.Size = New System.Drawing.Size(150, 21)
        cmbWEW_SHOP_TYPE.TabIndex = 690
        '
        'Label4
        '
        Label4.Font = fntTahoma
        Label4.Location = New System.Drawing.Point(170, 22)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(60, 23)
        Label4.TabIndex = 686
        Label4.Text = "Baza:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEXTERN_MYSQL_WEB_SHOP
        '
        lblEXTERN_MYSQL_WEB_SHOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERN_MYSQL_WEB_SHOP.Font = fntTahoma
        lblEXTERN_MYSQL_WEB_SHOP.Location = New System.Drawing.Point(230, 22)
        lblEXTERN_MYSQL_WEB_SHOP.Name = "lblEXTERN_MYSQL_WEB_SHOP"
        lblEXTERN_MYSQL_WEB_SHOP.Size = New System.Drawing.Size(290, 23)
        lblEXTERN_MYSQL_WEB_SHOP.TabIndex = 687
        lblEXTERN_MYSQL_WEB_SHOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton5
        '
        UltraButton5.Location = New System.Drawing.Point(230, 46)
        UltraButton5.Name = "UltraButton5"
        UltraButton5.Size = New System.Drawing.Size(85, 24)
        UltraButton5.TabIndex = 688
        UltraButton5.Text = "Promijeni"
        '
        'Button7
        '
        Button7.Location = New System.Drawing.Point(320, 46)
        Button7.Name = "Button7"
        Button7.Size = New System.Drawing.Size(85, 24)
        Button7.TabIndex = 689
        Button7.Text = "Test"
        Button7.UseVisualStyleBackColor = True
        '
        'btnSQL_SOURCE
        '
        btnSQL_SOURCE.Location = New System.Drawing.Point(410, 46)
        btnSQL_SOURCE.Name = "btnSQL_SOURCE"
        btnSQL_SOURCE.Size = New System.Drawing.Size(110, 24)
        btnSQL_SOURCE.TabIndex = 694
        btnSQL_SOURCE.Text = "SQL izvor"
        btnSQL_SOURCE.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox6.Controls.Add(Label10)
        GroupBox6.Controls.Add(lblEXTERN_DELTA_OMEGA)
        GroupBox6.Controls.Add(UltraButton2)
        GroupBox6.Controls.Add(btnTestExternDB)
        GroupBox6.Location = New System.Drawing.Point(14, 220)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(876, 54)
        GroupBox6.TabIndex = 640
        GroupBox6.TabStop = False
        GroupBox6.Text = "DELTA OMEGA"
        '
        'Label10
        '
        Label10.Font = fntTahoma
        Label10.Location = New System.Drawing.Point(10, 20)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(100, 23)
        Label10.TabIndex = 0
        Label10.Text = "Connection string:"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEXTERN_DELTA_OMEGA
        '
        lblEXTERN_DELTA_OMEGA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERN_DELTA_OMEGA.ContextMenuStrip = Me.cmsCoppyCancel
        lblEXTERN_DELTA_OMEGA.Font = fntTahoma
        lblEXTERN_DELTA_OMEGA.Location = New System.Drawing.Point(115, 20)
        lblEXTERN_DELTA_OMEGA.Name = "lblEXTERN_DELTA_OMEGA"
        lblEXTERN_DELTA_OMEGA.Size = New System.Drawing.Size(560, 23)
        lblEXTERN_DELTA_OMEGA.TabIndex = 1
        lblEXTERN_DELTA_OMEGA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton2
        '
        UltraButton2.Location = New System.Drawing.Point(685, 18)
        UltraButton2.Name = "UltraButton2"
        UltraButton2.Size = New System.Drawing.Size(85, 26)
        UltraButton2.TabIndex = 2
        UltraButton2.Text = "Promijeni"
        '
        'btnTestExternDB
        '
        btnTestExternDB.Location = New System.Drawing.Point(775, 18)
        btnTestExternDB.Name = "btnTestExternDB"
        btnTestExternDB.Size = New System.Drawing.Size(85, 26)
        btnTestExternDB.TabIndex = 3
        btnTestExternDB.Text = "Test"
        btnTestExternDB.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox4.Controls.Add(Label17)
        GroupBox4.Controls.Add(lblEXTERN_CASE_BLUE)
        GroupBox4.Controls.Add(UltraButton3)
        GroupBox4.Controls.Add(Button4)
        GroupBox4.Location = New System.Drawing.Point(14, 162)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(876, 54)
        GroupBox4.TabIndex = 639
        GroupBox4.TabStop = False
        GroupBox4.Text = "CASE BLUE"
        '
        'Label17
        '
        Label17.Font = fntTahoma
        Label17.Location = New System.Drawing.Point(10, 20)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(100, 23)
        Label17.TabIndex = 0
        Label17.Text = "Connection string:"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEXTERN_CASE_BLUE
        '
        lblEXTERN_CASE_BLUE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERN_CASE_BLUE.ContextMenuStrip = Me.cmsCoppyCancel
        lblEXTERN_CASE_BLUE.Font = fntTahoma
        lblEXTERN_CASE_BLUE.Location = New System.Drawing.Point(115, 20)
        lblEXTERN_CASE_BLUE.Name = "lblEXTERN_CASE_BLUE"
        lblEXTERN_CASE_BLUE.Size = New System.Drawing.Size(560, 23)
        lblEXTERN_CASE_BLUE.TabIndex = 1
        lblEXTERN_CASE_BLUE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton3
        '
        UltraButton3.Location = New System.Drawing.Point(685, 18)
        UltraButton3.Name = "UltraButton3"
        UltraButton3.Size = New System.Drawing.Size(85, 26)
        UltraButton3.TabIndex = 2
        UltraButton3.Text = "Promijeni"
        '
        'Button4
        '
        Button4.Location = New System.Drawing.Point(775, 18)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(85, 26)
        Button4.TabIndex = 3
        Button4.Text = "Test"
        Button4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox2.Controls.Add(Label29)
        GroupBox2.Controls.Add(lblEXTERN_TELRAVO)
        GroupBox2.Controls.Add(Label33)
        GroupBox2.Controls.Add(lblEXTERN_PRODUX)
        GroupBox2.Controls.Add(UltraButton4)
        GroupBox2.Controls.Add(Button6)
        GroupBox2.Controls.Add(lbl_FIN_SQL_ART_SCRIPT)
        GroupBox2.Controls.Add(btn_FIN_SQL_ART_SCRIPT)
        GroupBox2.Controls.Add(cbShowQUERY)
        GroupBox2.Location = New System.Drawing.Point(14, 10)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(876, 146)
        GroupBox2.TabIndex = 638
        GroupBox2.TabStop = False
        GroupBox2.Text = "TELRAVO / PRODUX"
        '
        'Label29
        '
        Label29.Font = fntTahoma
        Label29.Location = New System.Drawing.Point(10, 20)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(100, 23)
        Label29.TabIndex = 0
        Label29.Text = "TELRAVO:"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEXTERN_TELRAVO
        '
        lblEXTERN_TELRAVO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERN_TELRAVO.ContextMenuStrip = Me.cmsCoppy
        lblEXTERN_TELRAVO.Font = fntTahoma
        lblEXTERN_TELRAVO.Location = New System.Drawing.Point(115, 20)
        lblEXTERN_TELRAVO.Name = "lblEXTERN_TELRAVO"
        lblEXTERN_TELRAVO.Size = New System.Drawing.Size(560, 23)
        lblEXTERN_TELRAVO.TabIndex = 1
        lblEXTERN_TELRAVO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton4
        '
        UltraButton4.Location = New System.Drawing.Point(685, 18)
        UltraButton4.Name = "UltraButton4"
        UltraButton4.Size = New System.Drawing.Size(85, 26)
        UltraButton4.TabIndex = 2
        UltraButton4.Text = "Promijeni"
        '
        'Label33
        '
        Label33.Font = fntTahoma
        Label33.Location = New System.Drawing.Point(10, 52)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(100, 23)
        Label33.TabIndex = 3
        Label33.Text = "PRODUX:"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEXTERN_PRODUX
        '
        lblEXTERN_PRODUX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblEXTERN_PRODUX.ContextMenuStrip = Me.cmsCoppy
        lblEXTERN_PRODUX.Font = fntTahoma
        lblEXTERN_PRODUX.Location = New System.Drawing.Point(115, 52)
        lblEXTERN_PRODUX.Name = "lblEXTERN_PRODUX"
        lblEXTERN_PRODUX.Size = New System.Drawing.Size(560, 23)
        lblEXTERN_PRODUX.TabIndex = 4
        lblEXTERN_PRODUX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button6
        '
        Button6.Location = New System.Drawing.Point(685, 50)
        Button6.Name = "Button6"
        Button6.Size = New System.Drawing.Size(85, 26)
        Button6.TabIndex = 5
        Button6.Text = "Promijeni"
        Button6.UseVisualStyleBackColor = True
        '
        'lbl_FIN_SQL_ART_SCRIPT
        '
        lbl_FIN_SQL_ART_SCRIPT.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        lbl_FIN_SQL_ART_SCRIPT.ContextMenuStrip = Me.cmsCoppyCancel
        lbl_FIN_SQL_ART_SCRIPT.Location = New System.Drawing.Point(115, 84)
        lbl_FIN_SQL_ART_SCRIPT.Name = "lbl_FIN_SQL_ART_SCRIPT"
        lbl_FIN_SQL_ART_SCRIPT.Size = New System.Drawing.Size(560, 23)
        lbl_FIN_SQL_ART_SCRIPT.TabIndex = 6
        '
        'btn_FIN_SQL_ART_SCRIPT
        '
        btn_FIN_SQL_ART_SCRIPT.Location = New System.Drawing.Point(685, 82)
        btn_FIN_SQL_ART_SCRIPT.Name = "btn_FIN_SQL_ART_SCRIPT"
        btn_FIN_SQL_ART_SCRIPT.Size = New System.Drawing.Size(85, 26)
        btn_FIN_SQL_ART_SCRIPT.TabIndex = 7
        btn_FIN_SQL_ART_SCRIPT.Text = "SQL skripta"
        '
        'cbShowQUERY
        '
        cbShowQUERY.AutoSize = True
        cbShowQUERY.Font = fntTahoma
        cbShowQUERY.Location = New System.Drawing.Point(115, 116)
        cbShowQUERY.Name = "cbShowQUERY"
        cbShowQUERY.Size = New System.Drawing.Size(120, 17)
        cbShowQUERY.TabIndex = 8
        cbShowQUERY.Text = "Prikaži upit"
        cbShowQUERY.UseVisualStyleBackColor = True
        '
        'btnSidrene, Button9 (pan5)
        '
        btnSidrene.Location = New System.Drawing.Point(10, 600)
        btnSidrene.Name = "btnSidrene"
        btnSidrene.Size = New System.Drawing.Size(220, 26)
        btnSidrene.TabIndex = 700
        btnSidrene.Text = "Sidrene cijene - popuni"
        btnSidrene.UseVisualStyleBackColor = True
        Button9.Location = New System.Drawing.Point(240, 600)
        Button9.Name = "Button9"
        Button9.Size = New System.Drawing.Size(220, 26)
        Button9.TabIndex = 701
        Button9.Text = "Sidrene cijene - datum"
        Button9.UseVisualStyleBackColor = True
        '
        'OpenFileDialog_Image
        '
        OpenFileDialog_Image.FileName = ""
        '
        'panLogin
        '
        Me.panLogin.Controls.Add(Me.GroupBox1)
        Me.panLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLogin.Location = New System.Drawing.Point(0, 0)
        Me.panLogin.Name = "panLogin"
        Me.panLogin.Size = New System.Drawing.Size(1003, 740)
        Me.panLogin.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtUserName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Location = New System.Drawing.Point(300, 260)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 170)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SUPER ADMIN"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(12, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = fntTahoma
        Me.Label5.Location = New System.Drawing.Point(90, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 23)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Korisnik:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(185, 30)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(195, 21)
        Me.txtUserName.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Font = fntTahoma
        Me.Label6.Location = New System.Drawing.Point(90, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 23)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Lozinka:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(185, 64)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(195, 21)
        Me.txtPassword.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(185, 110)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 32)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(285, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Odustani"
        '
        'panMain
        '
        Me.panMain.Controls.Add(Me.UltraTabControl2)
        Me.panMain.Controls.Add(Me.pan3)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 0)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(1003, 740)
        Me.panMain.TabIndex = 1
        '
        'UltraTabControl2
        '
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl2.Size = New System.Drawing.Size(1003, 696)
        Me.UltraTabControl2.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Opće postavke"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Baza podataka"
        UltraTab3.TabPage = Me.UltraTabPageControl6
        UltraTab3.Text = "Prodaja / maloprodaja"
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Robno / proizvodnja"
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Servis / projekti / članarine"
        UltraTab6.TabPage = Me.UltraTabPageControl2
        UltraTab6.Text = "Vanjski sustavi"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        '
        'UltraTabSharedControlsPage1..7
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(995, 673)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        '
        'pan3
        '
        Me.pan3.Controls.Add(Me.btnClose)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan3.Location = New System.Drawing.Point(0, 696)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(1003, 44)
        Me.pan3.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(895, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 32)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Zatvori"
        '
        'frm_ADMIN_SUPER_ADMIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1003, 740)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.panLogin)
        Me.KeyPreview = True
        Me.Name = "frm_ADMIN_SUPER_ADMIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SUPER ADMIN"
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.cmbGUI_COLOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_SER_NALOG_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCoppy.ResumeLayout(False)
        CType(Me.cmbDisplayMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.panDodatneOpcije.ResumeLayout(False)
        Me.panDodatneOpcije.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.pan6.ResumeLayout(False)
        Me.pan6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.cmb_MEMBERSHIP_CARD_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMAIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan8.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.pan2.PerformLayout()
        CType(Me.cmbARTICAL_SIFRA_SEARCH_INDEX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.pan5.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.pan4.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.panWOOCOMERCE_REST_API.ResumeLayout(False)
        CType(Me.txtWEB_URL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWEB_KEY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWEB_SECRET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWEW_SHOP_TYPE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.panLogin.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
