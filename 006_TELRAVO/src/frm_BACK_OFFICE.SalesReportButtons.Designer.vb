Partial Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BACK_OFFICE))
        Dim Appearance231 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance232 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance233 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance218 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance219 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance220 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance221 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance224 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance226 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance234 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance236 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance238 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance231.BackColor = System.Drawing.Color.White
        Appearance231.BackColor2 = System.Drawing.Color.DarkGray
        Appearance231.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance231.ForeColor = System.Drawing.Color.Black
        Appearance231.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance231.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance231.TextHAlignAsString = "Left"
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Appearance = Appearance231
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance232.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.HotTrackAppearance = Appearance232
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Location = New System.Drawing.Point(4, 539)
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Name = "btnUtrsciIzvjestaj_DB_REGISTERED"
        Appearance233.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.PressedAppearance = Appearance233
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Size = New System.Drawing.Size(195, 38)
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.TabIndex = 26
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Text = "Utršci za vremenski period za registrirane baze"
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRecepti
        '
        Me.btnRecepti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance218.BackColor = System.Drawing.Color.White
        Appearance218.BackColor2 = System.Drawing.Color.DarkGray
        Appearance218.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance218.ForeColor = System.Drawing.Color.Black
        Appearance218.Image = CType(resources.GetObject("Appearance226.Image"), Object)
        Appearance218.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance218.TextHAlignAsString = "Left"
        Me.btnRecepti.Appearance = Appearance218
        Me.btnRecepti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRecepti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRecepti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRecepti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance219.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRecepti.HotTrackAppearance = Appearance219
        Me.btnRecepti.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRecepti.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecepti.Location = New System.Drawing.Point(4, 421)
        Me.btnRecepti.Name = "btnRecepti"
        Appearance220.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRecepti.PressedAppearance = Appearance220
        Me.btnRecepti.Size = New System.Drawing.Size(195, 38)
        Me.btnRecepti.TabIndex = 25
        Me.btnRecepti.Text = "Recepti"
        Me.btnRecepti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRecepti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED
        '
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance221.BackColor = System.Drawing.Color.White
        Appearance221.BackColor2 = System.Drawing.Color.DarkGray
        Appearance221.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance221.ForeColor = System.Drawing.Color.Black
        Appearance221.Image = CType(resources.GetObject("Appearance232.Image"), Object)
        Appearance221.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance221.TextHAlignAsString = "Left"
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Appearance = Appearance221
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance222.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.HotTrackAppearance = Appearance222
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Location = New System.Drawing.Point(4, 499)
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Name = "btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED"
        Appearance223.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.PressedAppearance = Appearance223
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Size = New System.Drawing.Size(195, 38)
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.TabIndex = 14
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.Text = "Dnevni blagajnički izvještaj za registrirane baze"
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDnevniBlagajnickiIzvjestaj
        '
        Me.btnDnevniBlagajnickiIzvjestaj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance224.BackColor = System.Drawing.Color.White
        Appearance224.BackColor2 = System.Drawing.Color.DarkGray
        Appearance224.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance224.ForeColor = System.Drawing.Color.Black
        Appearance224.Image = CType(resources.GetObject("Appearance235.Image"), Object)
        Appearance224.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance224.TextHAlignAsString = "Left"
        Me.btnDnevniBlagajnickiIzvjestaj.Appearance = Appearance224
        Me.btnDnevniBlagajnickiIzvjestaj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDnevniBlagajnickiIzvjestaj.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnDnevniBlagajnickiIzvjestaj.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDnevniBlagajnickiIzvjestaj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance225.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevniBlagajnickiIzvjestaj.HotTrackAppearance = Appearance225
        Me.btnDnevniBlagajnickiIzvjestaj.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnDnevniBlagajnickiIzvjestaj.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDnevniBlagajnickiIzvjestaj.Location = New System.Drawing.Point(6, 341)
        Me.btnDnevniBlagajnickiIzvjestaj.Name = "btnDnevniBlagajnickiIzvjestaj"
        Appearance226.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevniBlagajnickiIzvjestaj.PressedAppearance = Appearance226
        Me.btnDnevniBlagajnickiIzvjestaj.Size = New System.Drawing.Size(195, 38)
        Me.btnDnevniBlagajnickiIzvjestaj.TabIndex = 13
        Me.btnDnevniBlagajnickiIzvjestaj.Text = "Dnevni blagajnički izvještaj"
        Me.btnDnevniBlagajnickiIzvjestaj.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDnevniBlagajnickiIzvjestaj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRacuniPoNacPlacanjaByDay
        '
        Me.btnRacuniPoNacPlacanjaByDay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = CType(resources.GetObject("Appearance238.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance1.TextHAlignAsString = "Left"
        Me.btnRacuniPoNacPlacanjaByDay.Appearance = Appearance1
        Me.btnRacuniPoNacPlacanjaByDay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRacuniPoNacPlacanjaByDay.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRacuniPoNacPlacanjaByDay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRacuniPoNacPlacanjaByDay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniPoNacPlacanjaByDay.HotTrackAppearance = Appearance26
        Me.btnRacuniPoNacPlacanjaByDay.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRacuniPoNacPlacanjaByDay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRacuniPoNacPlacanjaByDay.Location = New System.Drawing.Point(6, 221)
        Me.btnRacuniPoNacPlacanjaByDay.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRacuniPoNacPlacanjaByDay.Name = "btnRacuniPoNacPlacanjaByDay"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniPoNacPlacanjaByDay.PressedAppearance = Appearance27
        Me.btnRacuniPoNacPlacanjaByDay.Size = New System.Drawing.Size(195, 38)
        Me.btnRacuniPoNacPlacanjaByDay.TabIndex = 11
        Me.btnRacuniPoNacPlacanjaByDay.Text = "Računi po nač. plaća.  po danima"
        Me.btnRacuniPoNacPlacanjaByDay.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRacuniPoNacPlacanjaByDay.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnProdajaPoMjesecima
        '
        Me.btnProdajaPoMjesecima.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.Black
        Appearance28.Image = CType(resources.GetObject("Appearance241.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance28.TextHAlignAsString = "Left"
        Me.btnProdajaPoMjesecima.Appearance = Appearance28
        Me.btnProdajaPoMjesecima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProdajaPoMjesecima.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnProdajaPoMjesecima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProdajaPoMjesecima.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoMjesecima.HotTrackAppearance = Appearance29
        Me.btnProdajaPoMjesecima.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnProdajaPoMjesecima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnProdajaPoMjesecima.Location = New System.Drawing.Point(6, 301)
        Me.btnProdajaPoMjesecima.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnProdajaPoMjesecima.Name = "btnProdajaPoMjesecima"
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoMjesecima.PressedAppearance = Appearance2
        Me.btnProdajaPoMjesecima.Size = New System.Drawing.Size(195, 38)
        Me.btnProdajaPoMjesecima.TabIndex = 12
        Me.btnProdajaPoMjesecima.Text = "Prodaja po mjesecima - graf"
        Me.btnProdajaPoMjesecima.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnProdajaPoMjesecima.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapAvansa
        '
        Me.btnRekapAvansa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.DarkGray
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.Black
        Appearance3.Image = CType(resources.GetObject("Appearance244.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance3.TextHAlignAsString = "Left"
        Me.btnRekapAvansa.Appearance = Appearance3
        Me.btnRekapAvansa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapAvansa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRekapAvansa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapAvansa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapAvansa.HotTrackAppearance = Appearance4
        Me.btnRekapAvansa.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapAvansa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapAvansa.Location = New System.Drawing.Point(6, 61)
        Me.btnRekapAvansa.Name = "btnRekapAvansa"
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapAvansa.PressedAppearance = Appearance5
        Me.btnRekapAvansa.Size = New System.Drawing.Size(195, 38)
        Me.btnRekapAvansa.TabIndex = 11
        Me.btnRekapAvansa.Text = "Rekapitulacija predujmova"
        Me.btnRekapAvansa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapAvansa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRacuniPoNacPlacanja
        '
        Me.btnRacuniPoNacPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.DarkGray
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.Black
        Appearance6.Image = CType(resources.GetObject("Appearance247.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance6.TextHAlignAsString = "Left"
        Me.btnRacuniPoNacPlacanja.Appearance = Appearance6
        Me.btnRacuniPoNacPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRacuniPoNacPlacanja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRacuniPoNacPlacanja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRacuniPoNacPlacanja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniPoNacPlacanja.HotTrackAppearance = Appearance7
        Me.btnRacuniPoNacPlacanja.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRacuniPoNacPlacanja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRacuniPoNacPlacanja.Location = New System.Drawing.Point(6, 181)
        Me.btnRacuniPoNacPlacanja.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRacuniPoNacPlacanja.Name = "btnRacuniPoNacPlacanja"
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniPoNacPlacanja.PressedAppearance = Appearance8
        Me.btnRacuniPoNacPlacanja.Size = New System.Drawing.Size(195, 38)
        Me.btnRacuniPoNacPlacanja.TabIndex = 2
        Me.btnRacuniPoNacPlacanja.Text = "Računi po načinima plaćanja"
        Me.btnRacuniPoNacPlacanja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRacuniPoNacPlacanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton2
        '
        Me.UltraButton2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.DarkGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.Image = CType(resources.GetObject("Appearance250.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance9.TextHAlignAsString = "Left"
        Me.UltraButton2.Appearance = Appearance9
        Me.UltraButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UltraButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.UltraButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraButton2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton2.HotTrackAppearance = Appearance10
        Me.UltraButton2.ImageSize = New System.Drawing.Size(22, 22)
        Me.UltraButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraButton2.Location = New System.Drawing.Point(6, 141)
        Me.UltraButton2.Name = "UltraButton2"
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton2.PressedAppearance = Appearance11
        Me.UltraButton2.Size = New System.Drawing.Size(195, 38)
        Me.UltraButton2.TabIndex = 10
        Me.UltraButton2.Text = "Rekapitulacija popusta po računima"
        Me.UltraButton2.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekap_R1
        '
        Me.btnRekap_R1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.DarkGray
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.Black
        Appearance12.Image = CType(resources.GetObject("Appearance253.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance12.TextHAlignAsString = "Left"
        Me.btnRekap_R1.Appearance = Appearance12
        Me.btnRekap_R1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekap_R1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRekap_R1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekap_R1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_R1.HotTrackAppearance = Appearance13
        Me.btnRekap_R1.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekap_R1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekap_R1.Location = New System.Drawing.Point(6, 21)
        Me.btnRekap_R1.Name = "btnRekap_R1"
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_R1.PressedAppearance = Appearance14
        Me.btnRekap_R1.Size = New System.Drawing.Size(195, 38)
        Me.btnRekap_R1.TabIndex = 0
        Me.btnRekap_R1.Text = "Rekapitulacija računa"
        Me.btnRekap_R1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekap_R1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnProdajaPoDanima
        '
        Me.btnProdajaPoDanima.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.DarkGray
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.Black
        Appearance15.Image = CType(resources.GetObject("Appearance256.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance15.TextHAlignAsString = "Left"
        Me.btnProdajaPoDanima.Appearance = Appearance15
        Me.btnProdajaPoDanima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProdajaPoDanima.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnProdajaPoDanima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProdajaPoDanima.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoDanima.HotTrackAppearance = Appearance16
        Me.btnProdajaPoDanima.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnProdajaPoDanima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnProdajaPoDanima.Location = New System.Drawing.Point(6, 261)
        Me.btnProdajaPoDanima.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnProdajaPoDanima.Name = "btnProdajaPoDanima"
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoDanima.PressedAppearance = Appearance17
        Me.btnProdajaPoDanima.Size = New System.Drawing.Size(195, 38)
        Me.btnProdajaPoDanima.TabIndex = 9
        Me.btnProdajaPoDanima.Text = "Prodaja po danima- graf"
        Me.btnProdajaPoDanima.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnProdajaPoDanima.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapUtrzak
        '
        Me.btnRekapUtrzak.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.White
        Appearance18.BackColor2 = System.Drawing.Color.DarkGray
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance18.ForeColor = System.Drawing.Color.Black
        Appearance18.Image = CType(resources.GetObject("Appearance259.Image"), Object)
        Appearance18.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance18.TextHAlignAsString = "Left"
        Me.btnRekapUtrzak.Appearance = Appearance18
        Me.btnRekapUtrzak.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapUtrzak.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRekapUtrzak.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapUtrzak.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapUtrzak.HotTrackAppearance = Appearance19
        Me.btnRekapUtrzak.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapUtrzak.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapUtrzak.Location = New System.Drawing.Point(6, 101)
        Me.btnRekapUtrzak.Name = "btnRekapUtrzak"
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapUtrzak.PressedAppearance = Appearance20
        Me.btnRekapUtrzak.Size = New System.Drawing.Size(195, 38)
        Me.btnRekapUtrzak.TabIndex = 5
        Me.btnRekapUtrzak.Text = "Rekapitulacija utržaka"
        Me.btnRekapUtrzak.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapUtrzak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnPrm_Otp)
        Me.GroupBox4.Controls.Add(Me.btnSkladRekapitulacija)
        Me.GroupBox4.Controls.Add(Me.btnRekapArtikala)
        Me.GroupBox4.Controls.Add(Me.btnKnjigaPopisaGroupDoc)
        Me.GroupBox4.Controls.Add(Me.btnRekap_norm_otpremnice)
        Me.GroupBox4.Controls.Add(Me.btnRekap_norm_racuni)
        Me.GroupBox4.Controls.Add(Me.btnRekapSklDoc)
        Me.GroupBox4.Controls.Add(Me.btnIventura)
        Me.GroupBox4.Controls.Add(Me.btnStanjeSkladista)
        Me.GroupBox4.Controls.Add(Me.btnZapisnik_o_PromjeniCijena)
        Me.GroupBox4.Controls.Add(Me.btnKnjigaPopisa)
        Me.GroupBox4.Controls.Add(Me.btnStanjeSkladistaNoNabPrice)
        Me.GroupBox4.Controls.Add(Me.btnRekapMT)
        Me.GroupBox4.Controls.Add(Me.btnRekSklArt)
        Me.GroupBox4.Location = New System.Drawing.Point(626, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(208, 621)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Izvještaji skladište"
        '
        'btnPrm_Otp
        '
        Me.btnPrm_Otp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance103.BackColor = System.Drawing.Color.White
        Appearance103.BackColor2 = System.Drawing.Color.DarkGray
        Appearance103.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance103.ForeColor = System.Drawing.Color.Black
        Appearance103.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance103.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance103.TextHAlignAsString = "Left"
        Me.btnPrm_Otp.Appearance = Appearance103
        Me.btnPrm_Otp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrm_Otp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnPrm_Otp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrm_Otp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance104.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrm_Otp.HotTrackAppearance = Appearance104
        Me.btnPrm_Otp.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPrm_Otp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrm_Otp.Location = New System.Drawing.Point(5, 489)
        Me.btnPrm_Otp.Name = "btnPrm_Otp"
        Appearance105.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrm_Otp.PressedAppearance = Appearance105
        Me.btnPrm_Otp.Size = New System.Drawing.Size(196, 39)
        Me.btnPrm_Otp.TabIndex = 50
        Me.btnPrm_Otp.Text = "Pretraga 'Primki-Otpremnica' po broju računa partnera"
        Me.btnPrm_Otp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrm_Otp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSkladRekapitulacija
        '
        Me.btnSkladRekapitulacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance234.BackColor = System.Drawing.Color.White
        Appearance234.BackColor2 = System.Drawing.Color.DarkGray
        Appearance234.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance234.ForeColor = System.Drawing.Color.Black
        Appearance234.Image = CType(resources.GetObject("Appearance314.Image"), Object)
        Appearance234.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance234.TextHAlignAsString = "Left"
        Me.btnSkladRekapitulacija.Appearance = Appearance234
        Me.btnSkladRekapitulacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSkladRekapitulacija.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnSkladRekapitulacija.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSkladRekapitulacija.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance236.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSkladRekapitulacija.HotTrackAppearance = Appearance236
        Me.btnSkladRekapitulacija.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnSkladRekapitulacija.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSkladRekapitulacija.Location = New System.Drawing.Point(5, 572)
        Me.btnSkladRekapitulacija.Name = "btnSkladRekapitulacija"
        Appearance238.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSkladRekapitulacija.PressedAppearance = Appearance238
        Me.btnSkladRekapitulacija.Size = New System.Drawing.Size(196, 39)
        Me.btnSkladRekapitulacija.TabIndex = 49
        Me.btnSkladRekapitulacija.Text = "Rekapitulacija  ulaza / izlaza  po skladištima"
        Me.btnSkladRekapitulacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSkladRekapitulacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapArtikala
        '
        Me.btnRekapArtikala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance98.BackColor = System.Drawing.Color.White
        Appearance98.BackColor2 = System.Drawing.Color.DarkGray
        Appearance98.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance98.ForeColor = System.Drawing.Color.Black
        Appearance98.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Appearance98.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance98.TextHAlignAsString = "Left"
        Me.btnRekapArtikala.Appearance = Appearance98
        Me.btnRekapArtikala.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapArtikala.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRekapArtikala.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapArtikala.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance99.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapArtikala.HotTrackAppearance = Appearance99
        Me.btnRekapArtikala.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRekapArtikala.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapArtikala.Location = New System.Drawing.Point(5, 530)
        Me.btnRekapArtikala.Name = "btnRekapArtikala"
        Appearance100.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapArtikala.PressedAppearance = Appearance100
        Me.btnRekapArtikala.Size = New System.Drawing.Size(196, 39)
        Me.btnRekapArtikala.TabIndex = 48
        Me.btnRekapArtikala.Text = "Rekapitulacija artikala za skladište"
        Me.btnRekapArtikala.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapArtikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKnjigaPopisaGroupDoc
        '
        Me.btnKnjigaPopisaGroupDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance77.BackColor = System.Drawing.Color.White
        Appearance77.BackColor2 = System.Drawing.Color.DarkGray
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance77.ForeColor = System.Drawing.Color.Black
        Appearance77.Image = CType(resources.GetObject("Appearance89.Image"), Object)
        Appearance77.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance77.TextHAlignAsString = "Left"
        Me.btnKnjigaPopisaGroupDoc.Appearance = Appearance77
        Me.btnKnjigaPopisaGroupDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKnjigaPopisaGroupDoc.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnKnjigaPopisaGroupDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKnjigaPopisaGroupDoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance78.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisaGroupDoc.HotTrackAppearance = Appearance78
        Me.btnKnjigaPopisaGroupDoc.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnKnjigaPopisaGroupDoc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKnjigaPopisaGroupDoc.Location = New System.Drawing.Point(6, 409)
        Me.btnKnjigaPopisaGroupDoc.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnKnjigaPopisaGroupDoc.Name = "btnKnjigaPopisaGroupDoc"
        Appearance79.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisaGroupDoc.PressedAppearance = Appearance79
        Me.btnKnjigaPopisaGroupDoc.Size = New System.Drawing.Size(196, 39)
        Me.btnKnjigaPopisaGroupDoc.TabIndex = 47
        Me.btnKnjigaPopisaGroupDoc.Text = "Knjiga popisa - Grupirana po dokumentima"
        Me.btnKnjigaPopisaGroupDoc.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKnjigaPopisaGroupDoc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekap_norm_otpremnice
        '
        Me.btnRekap_norm_otpremnice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance85.BackColor = System.Drawing.Color.White
        Appearance85.BackColor2 = System.Drawing.Color.DarkGray
        Appearance85.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance85.ForeColor = System.Drawing.Color.Black
        Appearance85.Image = CType(resources.GetObject("Appearance262.Image"), Object)
        Appearance85.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance85.TextHAlignAsString = "Left"
        Me.btnRekap_norm_otpremnice.Appearance = Appearance85
        Me.btnRekap_norm_otpremnice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekap_norm_otpremnice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRekap_norm_otpremnice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekap_norm_otpremnice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance86.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_norm_otpremnice.HotTrackAppearance = Appearance86
        Me.btnRekap_norm_otpremnice.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRekap_norm_otpremnice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekap_norm_otpremnice.Location = New System.Drawing.Point(5, 275)
        Me.btnRekap_norm_otpremnice.Name = "btnRekap_norm_otpremnice"
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_norm_otpremnice.PressedAppearance = Appearance87
        Me.btnRekap_norm_otpremnice.Size = New System.Drawing.Size(196, 53)
        Me.btnRekap_norm_otpremnice.TabIndex = 46
        Me.btnRekap_norm_otpremnice.Text = "Rekapitulacija repromaterijala po OTPREMNICAMA za artike s normativom"
        Me.btnRekap_norm_otpremnice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekap_norm_otpremnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekap_norm_racuni
        '
        Me.btnRekap_norm_racuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance88.BackColor = System.Drawing.Color.White
        Appearance88.BackColor2 = System.Drawing.Color.DarkGray
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance88.ForeColor = System.Drawing.Color.Black
        Appearance88.Image = CType(resources.GetObject("Appearance265.Image"), Object)
        Appearance88.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance88.TextHAlignAsString = "Left"
        Me.btnRekap_norm_racuni.Appearance = Appearance88
        Me.btnRekap_norm_racuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekap_norm_racuni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPButton
        Me.btnRekap_norm_racuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekap_norm_racuni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance89.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_norm_racuni.HotTrackAppearance = Appearance89
        Me.btnRekap_norm_racuni.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRekap_norm_racuni.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekap_norm_racuni.Location = New System.Drawing.Point(5, 221)
        Me.btnRekap_norm_racuni.Name = "btnRekap_norm_racuni"
        Appearance90.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekap_norm_racuni.PressedAppearance = Appearance90
        Me.btnRekap_norm_racuni.Size = New System.Drawing.Size(196, 53)
        Me.btnRekap_norm_racuni.TabIndex = 45
        Me.btnRekap_norm_racuni.Text = "Rekapitulacija repromaterijala po RAČUNIMA za artike s normativom"
        Me.btnRekap_norm_racuni.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekap_norm_racuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapSklDoc
        '
        Me.btnRekapSklDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance91.BackColor = System.Drawing.Color.White
        Appearance91.BackColor2 = System.Drawing.Color.DarkGray
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance91.ForeColor = System.Drawing.Color.Black
        Appearance91.Image = CType(resources.GetObject("Appearance268.Image"), Object)
        Appearance91.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance91.TextHAlignAsString = "Left"
        Me.btnRekapSklDoc.Appearance = Appearance91
        Me.btnRekapSklDoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    End Sub

End Class
