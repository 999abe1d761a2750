Partial Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    'UWAGA: poljan je potreban za Windows Forms Designer
    'Moguće je modificirati pomoću Windows Form Designera.  
    'Ne mijenjajte ga pomoću uređivača izvornog koda.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R))
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnRekapAvansa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapAvansa.Location = New System.Drawing.Point(7, 177)
        Me.btnRekapAvansa.Name = "btnRekapAvansa"
        Appearance71.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapAvansa.PressedAppearance = Appearance71
        Me.btnRekapAvansa.Size = New System.Drawing.Size(165, 38)
        Me.btnRekapAvansa.TabIndex = 11
        Me.btnRekapAvansa.Text = "Rekapitulacija predujmova"
        Me.btnRekapAvansa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapAvansa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton2
        '
        Me.UltraButton2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance72.BackColor = System.Drawing.Color.White
        Appearance72.BackColor2 = System.Drawing.Color.DarkGray
        Appearance72.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance72.ForeColor = System.Drawing.Color.Black
        Appearance72.Image = CType(resources.GetObject("Appearance72.Image"), Object)
        Appearance72.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance72.TextHAlignAsString = "Left"
        Me.UltraButton2.Appearance = Appearance72
        Me.UltraButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UltraButton2.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.UltraButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraButton2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton2.HotTrackAppearance = Appearance73
        Me.UltraButton2.ImageSize = New System.Drawing.Size(22, 22)
        Me.UltraButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraButton2.Location = New System.Drawing.Point(6, 372)
        Me.UltraButton2.Name = "UltraButton2"
        Appearance74.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton2.PressedAppearance = Appearance74
        Me.UltraButton2.Size = New System.Drawing.Size(165, 38)
        Me.UltraButton2.TabIndex = 10
        Me.UltraButton2.Text = "Rekapitulacija popusta po računima"
        Me.UltraButton2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapitulacijaPoGrupamaArtikala
        '
        Me.btnRekapitulacijaPoGrupamaArtikala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance75.BackColor = System.Drawing.Color.White
        Appearance75.BackColor2 = System.Drawing.Color.DarkGray
        Appearance75.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance75.ForeColor = System.Drawing.Color.Black
        Appearance75.Image = CType(resources.GetObject("Appearance75.Image"), Object)
        Appearance75.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance75.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoGrupamaArtikala.Appearance = Appearance75
        Me.btnRekapitulacijaPoGrupamaArtikala.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoGrupamaArtikala.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRekapitulacijaPoGrupamaArtikala.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoGrupamaArtikala.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance76.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoGrupamaArtikala.HotTrackAppearance = Appearance76
        Me.btnRekapitulacijaPoGrupamaArtikala.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapitulacijaPoGrupamaArtikala.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoGrupamaArtikala.Location = New System.Drawing.Point(7, 138)
        Me.btnRekapitulacijaPoGrupamaArtikala.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRekapitulacijaPoGrupamaArtikala.Name = "btnRekapitulacijaPoGrupamaArtikala"
        Appearance77.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoGrupamaArtikala.PressedAppearance = Appearance77
        Me.btnRekapitulacijaPoGrupamaArtikala.Size = New System.Drawing.Size(165, 38)
        Me.btnRekapitulacijaPoGrupamaArtikala.TabIndex = 4
        Me.btnRekapitulacijaPoGrupamaArtikala.Text = "Rekap. prodaje po grupama artikala"
        Me.btnRekapitulacijaPoGrupamaArtikala.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoGrupamaArtikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapitulacijaPoArtiklimaPP
        '
        Me.btnRekapitulacijaPoArtiklimaPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance78.BackColor = System.Drawing.Color.White
        Appearance78.BackColor2 = System.Drawing.Color.DarkGray
        Appearance78.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance78.ForeColor = System.Drawing.Color.Black
        Appearance78.Image = CType(resources.GetObject("Appearance78.Image"), Object)
        Appearance78.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance78.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoArtiklimaPP.Appearance = Appearance78
        Me.btnRekapitulacijaPoArtiklimaPP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoArtiklimaPP.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRekapitulacijaPoArtiklimaPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoArtiklimaPP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance79.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaPP.HotTrackAppearance = Appearance79
        Me.btnRekapitulacijaPoArtiklimaPP.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapitulacijaPoArtiklimaPP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoArtiklimaPP.Location = New System.Drawing.Point(7, 60)
        Me.btnRekapitulacijaPoArtiklimaPP.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRekapitulacijaPoArtiklimaPP.Name = "btnRekapitulacijaPoArtiklimaPP"
        Appearance80.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaPP.PressedAppearance = Appearance80
        Me.btnRekapitulacijaPoArtiklimaPP.Size = New System.Drawing.Size(165, 38)
        Me.btnRekapitulacijaPoArtiklimaPP.TabIndex = 3
        Me.btnRekapitulacijaPoArtiklimaPP.Text = "Rekap. prodaje artikala za posl. prostor (F11)"
        Me.btnRekapitulacijaPoArtiklimaPP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoArtiklimaPP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKnjigaPrometa
        '
        Me.btnKnjigaPrometa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.DarkGray
        Appearance81.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance81.ForeColor = System.Drawing.Color.Black
        Appearance81.Image = CType(resources.GetObject("Appearance81.Image"), Object)
        Appearance81.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance81.TextHAlignAsString = "Left"
        Me.btnKnjigaPrometa.Appearance = Appearance81
        Me.btnKnjigaPrometa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKnjigaPrometa.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnKnjigaPrometa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKnjigaPrometa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPrometa.HotTrackAppearance = Appearance82
        Me.btnKnjigaPrometa.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnKnjigaPrometa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKnjigaPrometa.Location = New System.Drawing.Point(6, 294)
        Me.btnKnjigaPrometa.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnKnjigaPrometa.Name = "btnKnjigaPrometa"
        Appearance83.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPrometa.PressedAppearance = Appearance83
        Me.btnKnjigaPrometa.Size = New System.Drawing.Size(165, 38)
        Me.btnKnjigaPrometa.TabIndex = 6
        Me.btnKnjigaPrometa.Text = "Knjiga prometa"
        Me.btnKnjigaPrometa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKnjigaPrometa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnFinRekapProdaje
        '
        Me.btnFinRekapProdaje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance84.BackColor = System.Drawing.Color.White
        Appearance84.BackColor2 = System.Drawing.Color.DarkGray
        Appearance84.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance84.ForeColor = System.Drawing.Color.Black
        Appearance84.Image = CType(resources.GetObject("Appearance84.Image"), Object)
        Appearance84.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance84.TextHAlignAsString = "Left"
        Me.btnFinRekapProdaje.Appearance = Appearance84
        Me.btnFinRekapProdaje.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFinRekapProdaje.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnFinRekapProdaje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinRekapProdaje.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance85.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFinRekapProdaje.HotTrackAppearance = Appearance85
        Me.btnFinRekapProdaje.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnFinRekapProdaje.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFinRekapProdaje.Location = New System.Drawing.Point(6, 255)
        Me.btnFinRekapProdaje.Name = "btnFinRekapProdaje"
        Appearance86.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFinRekapProdaje.PressedAppearance = Appearance86
        Me.btnFinRekapProdaje.Size = New System.Drawing.Size(165, 38)
        Me.btnFinRekapProdaje.TabIndex = 1
        Me.btnFinRekapProdaje.Text = "Financijska rekapitulacija prodaje"
        Me.btnFinRekapProdaje.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFinRekapProdaje.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekap_R1
        '
        Me.btnRekap_R1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance87.BackColor = System.Drawing.Color.White
        Appearance87.BackColor2 = System.Drawing.Color.DarkGray
        Appearance87.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance87.ForeColor = System.Drawing.Color.Black
        Appearance87.Image = CType(resources.GetObject("Appearance87.Image"), Object)
        Appearance87.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance87.TextHAlignAsString = "Left"
        Me.btnRekap_R1.Appearance = Appearance87
        Me.btnRekap_R1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekap_R1.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRekap_R1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekap_R1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_R1.HotTrackAppearance = Appearance88
        Me.btnRekap_R1.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekap_R1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekap_R1.Location = New System.Drawing.Point(6, 21)
        Me.btnRekap_R1.Name = "btnRekap_R1"
        Appearance89.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_R1.PressedAppearance = Appearance89
        Me.btnRekap_R1.Size = New System.Drawing.Size(165, 38)
        Me.btnRekap_R1.TabIndex = 0
        Me.btnRekap_R1.Text = "Rekapitulacija računa"
        Me.btnRekap_R1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekap_R1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btbRUC
        '
        Me.btbRUC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance90.BackColor = System.Drawing.Color.White
        Appearance90.BackColor2 = System.Drawing.Color.DarkGray
        Appearance90.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance90.ForeColor = System.Drawing.Color.Black
        Appearance90.Image = CType(resources.GetObject("Appearance90.Image"), Object)
        Appearance90.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance90.TextHAlignAsString = "Left"
        Me.btbRUC.Appearance = Appearance90
        Me.btbRUC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btbRUC.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btbRUC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btbRUC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance91.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btbRUC.HotTrackAppearance = Appearance91
        Me.btbRUC.ImageSize = New System.Drawing.Size(22, 22)
        Me.btbRUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btbRUC.Location = New System.Drawing.Point(6, 333)
        Me.btbRUC.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btbRUC.Name = "btbRUC"
        Appearance92.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btbRUC.PressedAppearance = Appearance92
        Me.btbRUC.Size = New System.Drawing.Size(165, 38)
        Me.btbRUC.TabIndex = 8
        Me.btbRUC.Text = "RUC - RAČUNI-ARTIKLI-GRUPE"
        Me.btbRUC.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btbRUC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapitulacijaPoArtiklima
        '
        Me.btnRekapitulacijaPoArtiklima.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance4.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoArtiklima.Appearance = Appearance4
        Me.btnRekapitulacijaPoArtiklima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoArtiklima.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRekapitulacijaPoArtiklima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoArtiklima.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklima.HotTrackAppearance = Appearance5
        Me.btnRekapitulacijaPoArtiklima.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapitulacijaPoArtiklima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoArtiklima.Location = New System.Drawing.Point(7, 61)
        Me.btnRekapitulacijaPoArtiklima.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRekapitulacijaPoArtiklima.Name = "btnRekapitulacijaPoArtiklima"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklima.PressedAppearance = Appearance6
        Me.btnRekapitulacijaPoArtiklima.Size = New System.Drawing.Size(165, 38)
        Me.btnRekapitulacijaPoArtiklima.TabIndex = 2
        Me.btnRekapitulacijaPoArtiklima.Text = "Rekapitulacija prodaje artikala za skladište"
        Me.btnRekapitulacijaPoArtiklima.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoArtiklima.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnRekapitulacijaPoArtiklima.Visible = False
        '
        'btnRekapUtrzak
        '
        Me.btnRekapUtrzak.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance93.BackColor = System.Drawing.Color.White
        Appearance93.BackColor2 = System.Drawing.Color.DarkGray
        Appearance93.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance93.ForeColor = System.Drawing.Color.Black
        Appearance93.Image = CType(resources.GetObject("Appearance93.Image"), Object)
        Appearance93.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance93.TextHAlignAsString = "Left"
        Me.btnRekapUtrzak.Appearance = Appearance93
        Me.btnRekapUtrzak.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapUtrzak.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRekapUtrzak.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapUtrzak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance94.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapUtrzak.HotTrackAppearance = Appearance94
        Me.btnRekapUtrzak.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapUtrzak.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapUtrzak.Location = New System.Drawing.Point(7, 216)
        Me.btnRekapUtrzak.Name = "btnRekapUtrzak"
        Appearance95.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapUtrzak.PressedAppearance = Appearance95
        Me.btnRekapUtrzak.Size = New System.Drawing.Size(165, 38)
        Me.btnRekapUtrzak.TabIndex = 5
        Me.btnRekapUtrzak.Text = "Rekapitulacija utržaka"
        Me.btnRekapUtrzak.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapUtrzak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.btnKnjigaPopisaGroupDoc)
        Me.GroupBox4.Controls.Add(Me.btnDnevnaPromjenaCijena)
        Me.GroupBox4.Controls.Add(Me.btnIventura)
        Me.GroupBox4.Controls.Add(Me.btnStanjeSkladista)
        Me.GroupBox4.Controls.Add(Me.btnZapisnik_o_PromjeniCijena)
        Me.GroupBox4.Controls.Add(Me.btnKnjigaPopisa)
        Me.GroupBox4.Controls.Add(Me.btnMeđuskladišnice)
        Me.GroupBox4.Controls.Add(Me.btnArtNeuskl)
        Me.GroupBox4.Controls.Add(Me.btnPrimke)
        Me.GroupBox4.Controls.Add(Me.btnStanjeSkladistaNoNabPrice)
        Me.GroupBox4.Location = New System.Drawing.Point(318, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 566)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Skladište"
        '
        'btnKnjigaPopisaGroupDoc
        '
        Me.btnKnjigaPopisaGroupDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance96.BackColor = System.Drawing.Color.White
        Appearance96.BackColor2 = System.Drawing.Color.DarkGray
        Appearance96.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance96.ForeColor = System.Drawing.Color.Black
        Appearance96.Image = CType(resources.GetObject("Appearance96.Image"), Object)
        Appearance96.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance96.TextHAlignAsString = "Left"
        Me.btnKnjigaPopisaGroupDoc.Appearance = Appearance96
        Me.btnKnjigaPopisaGroupDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKnjigaPopisaGroupDoc.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnKnjigaPopisaGroupDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKnjigaPopisaGroupDoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance97.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisaGroupDoc.HotTrackAppearance = Appearance97
        Me.btnKnjigaPopisaGroupDoc.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnKnjigaPopisaGroupDoc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKnjigaPopisaGroupDoc.Location = New System.Drawing.Point(5, 185)
        Me.btnKnjigaPopisaGroupDoc.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnKnjigaPopisaGroupDoc.Name = "btnKnjigaPopisaGroupDoc"
        Appearance98.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisaGroupDoc.PressedAppearance = Appearance98
        Me.btnKnjigaPopisaGroupDoc.Size = New System.Drawing.Size(148, 39)
        Me.btnKnjigaPopisaGroupDoc.TabIndex = 26
        Me.btnKnjigaPopisaGroupDoc.Text = "Knjiga popisa - Grupirana po dokumentima"
        Me.btnKnjigaPopisaGroupDoc.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKnjigaPopisaGroupDoc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDnevnaPromjenaCijena
        '
        Me.btnDnevnaPromjenaCijena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance99.BackColor = System.Drawing.Color.White
        Appearance99.BackColor2 = System.Drawing.Color.DarkGray
        Appearance99.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance99.ForeColor = System.Drawing.Color.Black
        Appearance99.Image = CType(resources.GetObject("Appearance99.Image"), Object)
        Appearance99.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance99.TextHAlignAsString = "Left"
        Me.btnDnevnaPromjenaCijena.Appearance = Appearance99
        Me.btnDnevnaPromjenaCijena.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDnevnaPromjenaCijena.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnDnevnaPromjenaCijena.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDnevnaPromjenaCijena.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance100.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevnaPromjenaCijena.HotTrackAppearance = Appearance100
        Me.btnDnevnaPromjenaCijena.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnDnevnaPromjenaCijena.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDnevnaPromjenaCijena.Location = New System.Drawing.Point(4, 389)
        Me.btnDnevnaPromjenaCijena.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnDnevnaPromjenaCijena.Name = "btnDnevnaPromjenaCijena"
        Appearance101.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevnaPromjenaCijena.PressedAppearance = Appearance101
        Me.btnDnevnaPromjenaCijena.Size = New System.Drawing.Size(148, 39)
        Me.btnDnevnaPromjenaCijena.TabIndex = 25
        Me.btnDnevnaPromjenaCijena.Text = "Izvještaj promjena cijena"
        Me.btnDnevnaPromjenaCijena.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDnevnaPromjenaCijena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIventura
        '
        Me.btnIventura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance102.BackColor = System.Drawing.Color.White
        Appearance102.BackColor2 = System.Drawing.Color.DarkGray
        Appearance102.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance102.ForeColor = System.Drawing.Color.Black
        Appearance102.Image = CType(resources.GetObject("Appearance102.Image"), Object)
        Appearance102.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance102.TextHAlignAsString = "Left"
        Me.btnIventura.Appearance = Appearance102
        Me.btnIventura.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIventura.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnIventura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIventura.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance103.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIventura.HotTrackAppearance = Appearance103
        Me.btnIventura.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnIventura.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIventura.Location = New System.Drawing.Point(4, 308)
        Me.btnIventura.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnIventura.Name = "btnIventura"
        Appearance104.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIventura.PressedAppearance = Appearance104
        Me.btnIventura.Size = New System.Drawing.Size(148, 39)
        Me.btnIventura.TabIndex = 5
        Me.btnIventura.Text = "Inventure"
        Me.btnIventura.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIventura.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnStanjeSkladista
        '
        Me.btnStanjeSkladista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance105.BackColor = System.Drawing.Color.White
        Appearance105.BackColor2 = System.Drawing.Color.DarkGray
        Appearance105.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance105.ForeColor = System.Drawing.Color.Black
        Appearance105.Image = CType(resources.GetObject("Appearance105.Image"), Object)
        Appearance105.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance105.TextHAlignAsString = "Left"
        Me.btnStanjeSkladista.Appearance = Appearance105
        Me.btnStanjeSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStanjeSkladista.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnStanjeSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStanjeSkladista.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance106.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladista.HotTrackAppearance = Appearance106
        Me.btnStanjeSkladista.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnStanjeSkladista.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnStanjeSkladista.Location = New System.Drawing.Point(4, 267)
        Me.btnStanjeSkladista.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnStanjeSkladista.Name = "btnStanjeSkladista"
        Appearance107.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladista.PressedAppearance = Appearance107
        Me.btnStanjeSkladista.Size = New System.Drawing.Size(148, 39)
        Me.btnStanjeSkladista.TabIndex = 4
        Me.btnStanjeSkladista.Text = "Stanje skladišta s nabavnim cijenama"
        Me.btnStanjeSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStanjeSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnZapisnik_o_PromjeniCijena
        '
        Me.btnZapisnik_o_PromjeniCijena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance108.BackColor = System.Drawing.Color.White
        Appearance108.BackColor2 = System.Drawing.Color.DarkGray
        Appearance108.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance108.ForeColor = System.Drawing.Color.Black
        Appearance108.Image = CType(resources.GetObject("Appearance108.Image"), Object)
        Appearance108.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance108.TextHAlignAsString = "Left"
        Me.btnZapisnik_o_PromjeniCijena.Appearance = Appearance108
        Me.btnZapisnik_o_PromjeniCijena.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnZapisnik_o_PromjeniCijena.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnZapisnik_o_PromjeniCijena.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZapisnik_o_PromjeniCijena.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance109.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZapisnik_o_PromjeniCijena.HotTrackAppearance = Appearance109
        Me.btnZapisnik_o_PromjeniCijena.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnZapisnik_o_PromjeniCijena.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZapisnik_o_PromjeniCijena.Location = New System.Drawing.Point(4, 103)
        Me.btnZapisnik_o_PromjeniCijena.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnZapisnik_o_PromjeniCijena.Name = "btnZapisnik_o_PromjeniCijena"
        Appearance110.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZapisnik_o_PromjeniCijena.PressedAppearance = Appearance110
        Me.btnZapisnik_o_PromjeniCijena.Size = New System.Drawing.Size(148, 39)
        Me.btnZapisnik_o_PromjeniCijena.TabIndex = 2
        Me.btnZapisnik_o_PromjeniCijena.Text = "Zapisnici  o promjeni cijena"
        Me.btnZapisnik_o_PromjeniCijena.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnZapisnik_o_PromjeniCijena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKnjigaPopisa
        '
        Me.btnKnjigaPopisa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance111.BackColor = System.Drawing.Color.White
        Appearance111.BackColor2 = System.Drawing.Color.DarkGray
        Appearance111.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance111.ForeColor = System.Drawing.Color.Black
        Appearance111.Image = CType(resources.GetObject("Appearance111.Image"), Object)
        Appearance111.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance111.TextHAlignAsString = "Left"
        Me.btnKnjigaPopisa.Appearance = Appearance111
        Me.btnKnjigaPopisa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKnjigaPopisa.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnKnjigaPopisa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKnjigaPopisa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance112.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisa.HotTrackAppearance = Appearance112
        Me.btnKnjigaPopisa.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnKnjigaPopisa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKnjigaPopisa.Location = New System.Drawing.Point(4, 144)
        Me.btnKnjigaPopisa.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnKnjigaPopisa.Name = "btnKnjigaPopisa"
        Appearance113.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisa.PressedAppearance = Appearance113
        Me.btnKnjigaPopisa.Size = New System.Drawing.Size(148, 39)
        Me.btnKnjigaPopisa.TabIndex = 3
        Me.btnKnjigaPopisa.Text = "Knjiga popisa"
        Me.btnKnjigaPopisa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKnjigaPopisa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnMeđuskladišnice
        '
        Me.btnMeđuskladišnice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance114.BackColor = System.Drawing.Color.White
        Appearance114.BackColor2 = System.Drawing.Color.DarkGray
        Appearance114.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance114.ForeColor = System.Drawing.Color.Black
        Appearance114.Image = CType(resources.GetObject("Appearance114.Image"), Object)
        Appearance114.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance114.TextHAlignAsString = "Left"
        Me.btnMeđuskladišnice.Appearance = Appearance114
        Me.btnMeđuskladišnice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMeđuskladišnice.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnMeđuskladišnice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMeđuskladišnice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance115.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMeđuskladišnice.HotTrackAppearance = Appearance115
        Me.btnMeđuskladišnice.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnMeđuskladišnice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnMeđuskladišnice.Location = New System.Drawing.Point(4, 62)
        Me.btnMeđuskladišnice.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnMeđuskladišnice.Name = "btnMeđuskladišnice"
        Appearance116.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnMeđuskladišnice.PressedAppearance = Appearance116
        Me.btnMeđuskladišnice.Size = New System.Drawing.Size(148, 39)
        Me.btnMeđuskladišnice.TabIndex = 1
        Me.btnMeđuskladišnice.Text = "Izdatnice"
        Me.btnMeđuskladišnice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnMeđuskladišnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArtNeuskl
        '
        Me.btnArtNeuskl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance117.BackColor = System.Drawing.Color.White
        Appearance117.BackColor2 = System.Drawing.Color.DarkGray
        Appearance117.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance117.ForeColor = System.Drawing.Color.Black
        Appearance117.Image = CType(resources.GetObject("Appearance117.Image"), Object)
        Appearance117.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance117.TextHAlignAsString = "Left"
        Me.btnArtNeuskl.Appearance = Appearance117
        Me.btnArtNeuskl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnArtNeuskl.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnArtNeuskl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArtNeuskl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance118.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtNeuskl.HotTrackAppearance = Appearance118
        Me.btnArtNeuskl.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnArtNeuskl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnArtNeuskl.Location = New System.Drawing.Point(4, 348)
        Me.btnArtNeuskl.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnArtNeuskl.Name = "btnArtNeuskl"
        Appearance119.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtNeuskl.PressedAppearance = Appearance119
        Me.btnArtNeuskl.Size = New System.Drawing.Size(148, 39)
        Me.btnArtNeuskl.TabIndex = 7
        Me.btnArtNeuskl.Text = "Neusklađeni artikli"
        Me.btnArtNeuskl.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArtNeuskl.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPrimke
        '
        Me.btnPrimke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance120.BackColor = System.Drawing.Color.White
        Appearance120.BackColor2 = System.Drawing.Color.DarkGray
        Appearance120.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance120.ForeColor = System.Drawing.Color.Black
        Appearance120.Image = CType(resources.GetObject("Appearance120.Image"), Object)
        Appearance120.ImageHAlign = CType(3, Infragistics.Win.HAlign)
        Appearance120.TextHAlignAsString = "Left"
        Me.btnPrimke.Appearance = Appearance120
        Me.btnPrimke.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrimke.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPrimke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrimke.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance121.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrimke.HotTrackAppearance = Appearance121
        Me.btnPrimke.ImageSize = New System.Drawing.Size(22, 22)
    End Sub

End Class
