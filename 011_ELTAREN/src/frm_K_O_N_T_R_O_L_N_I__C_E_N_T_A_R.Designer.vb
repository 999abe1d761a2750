Partial Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R))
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
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnPomagala = New Infragistics.Win.Misc.UltraButton()
        Me.btnRECEPTI_TO_HZZO_FILE = New Infragistics.Win.Misc.UltraButton()
        Me.btnListSO = New Infragistics.Win.Misc.UltraButton()
        Me.btnRecepti = New Infragistics.Win.Misc.UltraButton()
        Me.btnZaduzenja = New Infragistics.Win.Misc.UltraButton()
        Me.btnKarticaKupca = New Infragistics.Win.Misc.UltraButton()
        Me.btnIOS = New Infragistics.Win.Misc.UltraButton()
        Me.btnListaDuznika = New Infragistics.Win.Misc.UltraButton()
        Me.btnPonude = New Infragistics.Win.Misc.UltraButton()
        Me.btnBillClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnZiro = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnArtiklRacuniUlazni = New Infragistics.Win.Misc.UltraButton()
        Me.btnRekapitulacijaPoArtiklimaGroup = New Infragistics.Win.Misc.UltraButton()
        Me.btnArtikliPonude = New Infragistics.Win.Misc.UltraButton()
        Me.btnArtiklRacuni = New Infragistics.Win.Misc.UltraButton()
        Me.btnRekapAvansa = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton()
        Me.btnRekapitulacijaPoGrupamaArtikala = New Infragistics.Win.Misc.UltraButton()
        Me.btnRekapitulacijaPoArtiklimaPP = New Infragistics.Win.Misc.UltraButton()
        Me.btnKnjigaPrometa = New Infragistics.Win.Misc.UltraButton()
        Me.btnFinRekapProdaje = New Infragistics.Win.Misc.UltraButton()
        Me.btnRekap_R1 = New Infragistics.Win.Misc.UltraButton()
        Me.btbRUC = New Infragistics.Win.Misc.UltraButton()
        Me.btnRekapitulacijaPoArtiklima = New Infragistics.Win.Misc.UltraButton()
        Me.btnRekapUtrzak = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnKnjigaPopisaGroupDoc = New Infragistics.Win.Misc.UltraButton()
        Me.btnDnevnaPromjenaCijena = New Infragistics.Win.Misc.UltraButton()
        Me.btnIventura = New Infragistics.Win.Misc.UltraButton()
        Me.btnStanjeSkladista = New Infragistics.Win.Misc.UltraButton()
        Me.btnZapisnik_o_PromjeniCijena = New Infragistics.Win.Misc.UltraButton()
        Me.btnKnjigaPopisa = New Infragistics.Win.Misc.UltraButton()
        Me.btnMeđuskladišnice = New Infragistics.Win.Misc.UltraButton()
        Me.btnArtNeuskl = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrimke = New Infragistics.Win.Misc.UltraButton()
        Me.btnStanjeSkladistaNoNabPrice = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnFiskalitacija = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.btnFIS = New Infragistics.Win.Misc.UltraButton()
        Me.btnALATI = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btnMONRI = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btnVaga = New Infragistics.Win.Misc.UltraButton()
        Me.btnOFFER = New Infragistics.Win.Misc.UltraButton()
        Me.btnA4 = New Infragistics.Win.Misc.UltraButton()
        Me.btnOdrzavanje = New Infragistics.Win.Misc.UltraButton()
        Me.btnADMIN_POS_PRINTER = New Infragistics.Win.Misc.UltraButton()
        Me.btnLicenca = New Infragistics.Win.Misc.UltraButton()
        Me.btnSystemSetings = New Infragistics.Win.Misc.UltraButton()
        Me.btnSetingsFiskalizacija = New Infragistics.Win.Misc.UltraButton()
        Me.btnLokalnePostavke = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnNU = New Infragistics.Win.Misc.UltraButton()
        Me.btnPP = New Infragistics.Win.Misc.UltraButton()
        Me.btnTaxes = New Infragistics.Win.Misc.UltraButton()
        Me.btnHelp = New Infragistics.Win.Misc.UltraButton()
        Me.btnArtikli = New Infragistics.Win.Misc.UltraButton()
        Me.btnGrupeArtikala = New Infragistics.Win.Misc.UltraButton()
        Me.btnNaciniPlacanja = New Infragistics.Win.Misc.UltraButton()
        Me.btnBackup_DB = New Infragistics.Win.Misc.UltraButton()
        Me.btnKorisnici = New Infragistics.Win.Misc.UltraButton()
        Me.btnKontakti = New Infragistics.Win.Misc.UltraButton()
        Me.btnFirme = New Infragistics.Win.Misc.UltraButton()
        Me.btnGrupeArtikalaTouch = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.btnListBlockedCompanies = New Infragistics.Win.Misc.UltraButton()
        Me.btnProdajaPoMjesecima = New Infragistics.Win.Misc.UltraButton()
        Me.btnListKupaca = New Infragistics.Win.Misc.UltraButton()
        Me.btnListUlazRacuna = New Infragistics.Win.Misc.UltraButton()
        Me.btnProdajaPoDanima = New Infragistics.Win.Misc.UltraButton()
        Me.btnDnevniBlagajnickiIzvjestaj = New Infragistics.Win.Misc.UltraButton()
        Me.btnListaPologa = New Infragistics.Win.Misc.UltraButton()
        Me.btnRacuniPoKorisnicima = New Infragistics.Win.Misc.UltraButton()
        Me.btnRacuniList = New Infragistics.Win.Misc.UltraButton()
        Me.btnRacuniPoNacPlacanjaByDay = New Infragistics.Win.Misc.UltraButton()
        Me.btnRacuniPoPorezima = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_S_T_A_R_T__F_O_R_M_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.UltraToolbarsDockArea1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea3 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsDockArea4 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.pan1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.ClientArea.SuspendLayout()
        Me.frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan1
        '
        Me.pan1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.GroupBox6)
        Me.pan1.Controls.Add(Me.GroupBox5)
        Me.pan1.Controls.Add(Me.GroupBox4)
        Me.pan1.Controls.Add(Me.GroupBox3)
        Me.pan1.Controls.Add(Me.GroupBox2)
        Me.pan1.Controls.Add(Me.GroupBox1)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(984, 583)
        Me.pan1.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnPomagala)
        Me.GroupBox6.Controls.Add(Me.btnRECEPTI_TO_HZZO_FILE)
        Me.GroupBox6.Controls.Add(Me.btnListSO)
        Me.GroupBox6.Controls.Add(Me.btnRecepti)
        Me.GroupBox6.Controls.Add(Me.btnZaduzenja)
        Me.GroupBox6.Controls.Add(Me.btnKarticaKupca)
        Me.GroupBox6.Controls.Add(Me.btnIOS)
        Me.GroupBox6.Controls.Add(Me.btnListaDuznika)
        Me.GroupBox6.Controls.Add(Me.btnPonude)
        Me.GroupBox6.Controls.Add(Me.btnBillClose)
        Me.GroupBox6.Controls.Add(Me.btnZiro)
        Me.GroupBox6.Location = New System.Drawing.Point(479, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(142, 566)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Dodatne opcije"
        '
        'btnPomagala
        '
        Me.btnPomagala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance1.TextHAlignAsString = "Left"
        Me.btnPomagala.Appearance = Appearance1
        Me.btnPomagala.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPomagala.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPomagala.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPomagala.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPomagala.HotTrackAppearance = Appearance2
        Me.btnPomagala.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPomagala.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPomagala.Location = New System.Drawing.Point(6, 372)
        Me.btnPomagala.Name = "btnPomagala"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPomagala.PressedAppearance = Appearance3
        Me.btnPomagala.Size = New System.Drawing.Size(130, 38)
        Me.btnPomagala.TabIndex = 27
        Me.btnPomagala.Text = "Pomagala"
        Me.btnPomagala.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPomagala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRECEPTI_TO_HZZO_FILE
        '
        Me.btnRECEPTI_TO_HZZO_FILE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.Image = CType(resources.GetObject("Appearance30.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance4.TextHAlignAsString = "Left"
        Me.btnRECEPTI_TO_HZZO_FILE.Appearance = Appearance4
        Me.btnRECEPTI_TO_HZZO_FILE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRECEPTI_TO_HZZO_FILE.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRECEPTI_TO_HZZO_FILE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRECEPTI_TO_HZZO_FILE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRECEPTI_TO_HZZO_FILE.HotTrackAppearance = Appearance5
        Me.btnRECEPTI_TO_HZZO_FILE.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRECEPTI_TO_HZZO_FILE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRECEPTI_TO_HZZO_FILE.Location = New System.Drawing.Point(6, 411)
        Me.btnRECEPTI_TO_HZZO_FILE.Name = "btnRECEPTI_TO_HZZO_FILE"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRECEPTI_TO_HZZO_FILE.PressedAppearance = Appearance6
        Me.btnRECEPTI_TO_HZZO_FILE.Size = New System.Drawing.Size(130, 38)
        Me.btnRECEPTI_TO_HZZO_FILE.TabIndex = 26
        Me.btnRECEPTI_TO_HZZO_FILE.Text = "Recepti u HZZO datoteku"
        Me.btnRECEPTI_TO_HZZO_FILE.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRECEPTI_TO_HZZO_FILE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListSO
        '
        Me.btnListSO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance7.TextHAlignAsString = "Left"
        Me.btnListSO.Appearance = Appearance7
        Me.btnListSO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListSO.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnListSO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListSO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListSO.HotTrackAppearance = Appearance8
        Me.btnListSO.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListSO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListSO.Location = New System.Drawing.Point(6, 294)
        Me.btnListSO.Name = "btnListSO"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListSO.PressedAppearance = Appearance9
        Me.btnListSO.Size = New System.Drawing.Size(130, 38)
        Me.btnListSO.TabIndex = 25
        Me.btnListSO.Text = "Lista prodajnih naloga"
        Me.btnListSO.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRecepti
        '
        Me.btnRecepti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance10.TextHAlignAsString = "Left"
        Me.btnRecepti.Appearance = Appearance10
        Me.btnRecepti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRecepti.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRecepti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRecepti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRecepti.HotTrackAppearance = Appearance11
        Me.btnRecepti.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRecepti.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecepti.Location = New System.Drawing.Point(6, 333)
        Me.btnRecepti.Name = "btnRecepti"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRecepti.PressedAppearance = Appearance12
        Me.btnRecepti.Size = New System.Drawing.Size(130, 38)
        Me.btnRecepti.TabIndex = 24
        Me.btnRecepti.Text = "Recepti"
        Me.btnRecepti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRecepti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnZaduzenja
        '
        Me.btnZaduzenja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Black
        Appearance13.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance13.TextHAlignAsString = "Left"
        Me.btnZaduzenja.Appearance = Appearance13
        Me.btnZaduzenja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnZaduzenja.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnZaduzenja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZaduzenja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZaduzenja.HotTrackAppearance = Appearance14
        Me.btnZaduzenja.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnZaduzenja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZaduzenja.Location = New System.Drawing.Point(6, 255)
        Me.btnZaduzenja.Name = "btnZaduzenja"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZaduzenja.PressedAppearance = Appearance15
        Me.btnZaduzenja.Size = New System.Drawing.Size(130, 38)
        Me.btnZaduzenja.TabIndex = 13
        Me.btnZaduzenja.Text = "Zaduženja"
        Me.btnZaduzenja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnZaduzenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKarticaKupca
        '
        Me.btnKarticaKupca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.Black
        Appearance16.Image = CType(resources.GetObject("Appearance42.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance16.TextHAlignAsString = "Left"
        Me.btnKarticaKupca.Appearance = Appearance16
        Me.btnKarticaKupca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKarticaKupca.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnKarticaKupca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKarticaKupca.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKarticaKupca.HotTrackAppearance = Appearance17
        Me.btnKarticaKupca.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnKarticaKupca.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKarticaKupca.Location = New System.Drawing.Point(6, 216)
        Me.btnKarticaKupca.Name = "btnKarticaKupca"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKarticaKupca.PressedAppearance = Appearance18
        Me.btnKarticaKupca.Size = New System.Drawing.Size(130, 38)
        Me.btnKarticaKupca.TabIndex = 12
        Me.btnKarticaKupca.Text = "Kartica kupca / dobavljača"
        Me.btnKarticaKupca.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKarticaKupca.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIOS
        '
        Me.btnIOS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.Black
        Appearance19.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance19.TextHAlignAsString = "Left"
        Me.btnIOS.Appearance = Appearance19
        Me.btnIOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIOS.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnIOS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIOS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIOS.HotTrackAppearance = Appearance20
        Me.btnIOS.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIOS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIOS.Location = New System.Drawing.Point(6, 177)
        Me.btnIOS.Name = "btnIOS"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIOS.PressedAppearance = Appearance21
        Me.btnIOS.Size = New System.Drawing.Size(130, 38)
        Me.btnIOS.TabIndex = 11
        Me.btnIOS.Text = "IOS - Izvod otvorenih stavki"
        Me.btnIOS.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIOS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListaDuznika
        '
        Me.btnListaDuznika.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance22.TextHAlignAsString = "Left"
        Me.btnListaDuznika.Appearance = Appearance22
        Me.btnListaDuznika.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListaDuznika.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnListaDuznika.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaDuznika.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListaDuznika.HotTrackAppearance = Appearance23
        Me.btnListaDuznika.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListaDuznika.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListaDuznika.Location = New System.Drawing.Point(6, 138)
        Me.btnListaDuznika.Name = "btnListaDuznika"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListaDuznika.PressedAppearance = Appearance24
        Me.btnListaDuznika.Size = New System.Drawing.Size(130, 38)
        Me.btnListaDuznika.TabIndex = 10
        Me.btnListaDuznika.Text = "Lista dužnika"
        Me.btnListaDuznika.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaDuznika.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPonude
        '
        Me.btnPonude.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.Color.Black
        Appearance25.Image = CType(resources.GetObject("Appearance48.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance25.TextHAlignAsString = "Left"
        Me.btnPonude.Appearance = Appearance25
        Me.btnPonude.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPonude.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPonude.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPonude.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPonude.HotTrackAppearance = Appearance26
        Me.btnPonude.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnPonude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPonude.Location = New System.Drawing.Point(6, 21)
        Me.btnPonude.Name = "btnPonude"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPonude.PressedAppearance = Appearance27
        Me.btnPonude.Size = New System.Drawing.Size(130, 38)
        Me.btnPonude.TabIndex = 7
        Me.btnPonude.Text = "Ponude"
        Me.btnPonude.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPonude.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBillClose
        '
        Me.btnBillClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.Black
        Appearance28.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance28.TextHAlignAsString = "Left"
        Me.btnBillClose.Appearance = Appearance28
        Me.btnBillClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBillClose.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnBillClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBillClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBillClose.HotTrackAppearance = Appearance29
        Me.btnBillClose.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnBillClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBillClose.Location = New System.Drawing.Point(6, 60)
        Me.btnBillClose.Name = "btnBillClose"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBillClose.PressedAppearance = Appearance30
        Me.btnBillClose.Size = New System.Drawing.Size(130, 38)
        Me.btnBillClose.TabIndex = 8
        Me.btnBillClose.Text = "Zatvaranje računa"
        Me.btnBillClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBillClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnZiro
        '
        Me.btnZiro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.Black
        Appearance31.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance31.TextHAlignAsString = "Left"
        Me.btnZiro.Appearance = Appearance31
        Me.btnZiro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnZiro.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnZiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZiro.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZiro.HotTrackAppearance = Appearance32
        Me.btnZiro.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnZiro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZiro.Location = New System.Drawing.Point(6, 99)
        Me.btnZiro.Name = "btnZiro"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZiro.PressedAppearance = Appearance33
        Me.btnZiro.Size = New System.Drawing.Size(130, 38)
        Me.btnZiro.TabIndex = 9
        Me.btnZiro.Text = "Banka uplate / isplate"
        Me.btnZiro.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnZiro.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.btnArtiklRacuniUlazni)
        Me.GroupBox5.Controls.Add(Me.btnRekapitulacijaPoArtiklimaGroup)
        Me.GroupBox5.Controls.Add(Me.btnArtikliPonude)
        Me.GroupBox5.Controls.Add(Me.btnArtiklRacuni)
        Me.GroupBox5.Controls.Add(Me.btnRekapAvansa)
        Me.GroupBox5.Controls.Add(Me.UltraButton2)
        Me.GroupBox5.Controls.Add(Me.btnRekapitulacijaPoGrupamaArtikala)
        Me.GroupBox5.Controls.Add(Me.btnRekapitulacijaPoArtiklimaPP)
        Me.GroupBox5.Controls.Add(Me.btnKnjigaPrometa)
        Me.GroupBox5.Controls.Add(Me.btnFinRekapProdaje)
        Me.GroupBox5.Controls.Add(Me.btnRekap_R1)
        Me.GroupBox5.Controls.Add(Me.btbRUC)
        Me.GroupBox5.Controls.Add(Me.btnRekapitulacijaPoArtiklima)
        Me.GroupBox5.Controls.Add(Me.btnRekapUtrzak)
        Me.GroupBox5.Location = New System.Drawing.Point(622, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(178, 566)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Izvještaji"
        '
        'btnArtiklRacuniUlazni
        '
        Me.btnArtiklRacuniUlazni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.ForeColor = System.Drawing.Color.Black
        Appearance34.Image = CType(resources.GetObject("Appearance57.Image"), Object)
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance34.TextHAlignAsString = "Left"
        Me.btnArtiklRacuniUlazni.Appearance = Appearance34
        Me.btnArtiklRacuniUlazni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnArtiklRacuniUlazni.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnArtiklRacuniUlazni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArtiklRacuniUlazni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtiklRacuniUlazni.HotTrackAppearance = Appearance35
        Me.btnArtiklRacuniUlazni.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnArtiklRacuniUlazni.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnArtiklRacuniUlazni.Location = New System.Drawing.Point(7, 489)
        Me.btnArtiklRacuniUlazni.Name = "btnArtiklRacuniUlazni"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtiklRacuniUlazni.PressedAppearance = Appearance36
        Me.btnArtiklRacuniUlazni.Size = New System.Drawing.Size(165, 38)
        Me.btnArtiklRacuniUlazni.TabIndex = 14
        Me.btnArtiklRacuniUlazni.Text = "Artikli u ulaznim računima– detaljni "
        Me.btnArtiklRacuniUlazni.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArtiklRacuniUlazni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapitulacijaPoArtiklimaGroup
        '
        Me.btnRekapitulacijaPoArtiklimaGroup.AcceptsFocus = False
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance37.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoArtiklimaGroup.Appearance = Appearance37
        Me.btnRekapitulacijaPoArtiklimaGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoArtiklimaGroup.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRekapitulacijaPoArtiklimaGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoArtiklimaGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaGroup.HotTrackAppearance = Appearance38
        Me.btnRekapitulacijaPoArtiklimaGroup.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRekapitulacijaPoArtiklimaGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoArtiklimaGroup.Location = New System.Drawing.Point(7, 99)
        Me.btnRekapitulacijaPoArtiklimaGroup.Name = "btnRekapitulacijaPoArtiklimaGroup"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaGroup.PressedAppearance = Appearance39
        Me.btnRekapitulacijaPoArtiklimaGroup.Size = New System.Drawing.Size(165, 38)
        Me.btnRekapitulacijaPoArtiklimaGroup.TabIndex = 25
        Me.btnRekapitulacijaPoArtiklimaGroup.Text = "Rekap. prodaje artikala " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- gr" &
    "upirano po artiklu"
        Me.btnRekapitulacijaPoArtiklimaGroup.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoArtiklimaGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArtikliPonude
        '
        Me.btnArtikliPonude.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.DarkGray
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.Color.Black
        Appearance40.Image = CType(resources.GetObject("Appearance63.Image"), Object)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance40.TextHAlignAsString = "Left"
        Me.btnArtikliPonude.Appearance = Appearance40
        Me.btnArtikliPonude.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnArtikliPonude.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnArtikliPonude.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArtikliPonude.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtikliPonude.HotTrackAppearance = Appearance41
        Me.btnArtikliPonude.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnArtikliPonude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnArtikliPonude.Location = New System.Drawing.Point(6, 450)
        Me.btnArtikliPonude.Name = "btnArtikliPonude"
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtikliPonude.PressedAppearance = Appearance42
        Me.btnArtikliPonude.Size = New System.Drawing.Size(165, 38)
        Me.btnArtikliPonude.TabIndex = 13
        Me.btnArtikliPonude.Text = "Artikli u ponudi – detaljni "
        Me.btnArtikliPonude.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArtikliPonude.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArtiklRacuni
        '
        Me.btnArtiklRacuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.DarkGray
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.ForeColor = System.Drawing.Color.Black
        Appearance43.Image = CType(resources.GetObject("Appearance66.Image"), Object)
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance43.TextHAlignAsString = "Left"
        Me.btnArtiklRacuni.Appearance = Appearance43
        Me.btnArtiklRacuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnArtiklRacuni.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnArtiklRacuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArtiklRacuni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance44.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtiklRacuni.HotTrackAppearance = Appearance44
        Me.btnArtiklRacuni.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnArtiklRacuni.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnArtiklRacuni.Location = New System.Drawing.Point(6, 411)
        Me.btnArtiklRacuni.Name = "btnArtiklRacuni"
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtiklRacuni.PressedAppearance = Appearance45
        Me.btnArtiklRacuni.Size = New System.Drawing.Size(165, 38)
        Me.btnArtiklRacuni.TabIndex = 12
        Me.btnArtiklRacuni.Text = "Artikli u računima  – detaljni "
        Me.btnArtiklRacuni.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArtiklRacuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapAvansa
        '
        Me.btnRekapAvansa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.BackColor = System.Drawing.Color.White
        Appearance46.BackColor2 = System.Drawing.Color.DarkGray
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.ForeColor = System.Drawing.Color.Black
        Appearance46.Image = CType(resources.GetObject("Appearance69.Image"), Object)
        Appearance46.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance46.TextHAlignAsString = "Left"
        Me.btnRekapAvansa.Appearance = Appearance46
        Me.btnRekapAvansa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapAvansa.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRekapAvansa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapAvansa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance47.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapAvansa.HotTrackAppearance = Appearance47
        Me.btnRekapAvansa.ImageSize = New System.Drawing.Size(22, 22)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
