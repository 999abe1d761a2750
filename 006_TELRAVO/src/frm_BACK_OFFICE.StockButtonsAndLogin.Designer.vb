Partial Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BACK_OFFICE))
        Dim Appearance236 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance237 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance238 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance239 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance240 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance241 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance242 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance243 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance244 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance245 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance246 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance247 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance248 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance249 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance250 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance251 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance252 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance253 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance254 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance255 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance256 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance257 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance258 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance259 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance260 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance261 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance262 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance263 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance264 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance265 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance266 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance267 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance268 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance269 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance270 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance271 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance272 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance273 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance274 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance275 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Me.btnRekapSklDoc.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnRekapSklDoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapSklDoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance236.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapSklDoc.HotTrackAppearance = Appearance236
        Me.btnRekapSklDoc.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapSklDoc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapSklDoc.Location = New System.Drawing.Point(5, 101)
        Me.btnRekapSklDoc.Name = "btnRekapSklDoc"
        Appearance237.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapSklDoc.PressedAppearance = Appearance237
        Me.btnRekapSklDoc.Size = New System.Drawing.Size(196, 39)
        Me.btnRekapSklDoc.TabIndex = 1
        Me.btnRekapSklDoc.Text = "Rekapitulacija  skladišnih dokumenata"
        Me.btnRekapSklDoc.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapSklDoc.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIventura
        '
        Me.btnIventura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance238.BackColor = System.Drawing.Color.White
        Appearance238.BackColor2 = System.Drawing.Color.DarkGray
        Appearance238.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance238.ForeColor = System.Drawing.Color.Black
        Appearance238.Image = CType(resources.GetObject("Appearance271.Image"), Object)
        Appearance238.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance238.TextHAlignAsString = "Left"
        Me.btnIventura.Appearance = Appearance238
        Me.btnIventura.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIventura.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnIventura.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIventura.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance239.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIventura.HotTrackAppearance = Appearance239
        Me.btnIventura.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnIventura.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIventura.Location = New System.Drawing.Point(5, 449)
        Me.btnIventura.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnIventura.Name = "btnIventura"
        Appearance240.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIventura.PressedAppearance = Appearance240
        Me.btnIventura.Size = New System.Drawing.Size(196, 39)
        Me.btnIventura.TabIndex = 5
        Me.btnIventura.Text = "Inventure"
        Me.btnIventura.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIventura.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnStanjeSkladista
        '
        Me.btnStanjeSkladista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance241.BackColor = System.Drawing.Color.White
        Appearance241.BackColor2 = System.Drawing.Color.DarkGray
        Appearance241.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance241.ForeColor = System.Drawing.Color.Black
        Appearance241.Image = CType(resources.GetObject("Appearance274.Image"), Object)
        Appearance241.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance241.TextHAlignAsString = "Left"
        Me.btnStanjeSkladista.Appearance = Appearance241
        Me.btnStanjeSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStanjeSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnStanjeSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStanjeSkladista.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance242.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladista.HotTrackAppearance = Appearance242
        Me.btnStanjeSkladista.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnStanjeSkladista.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnStanjeSkladista.Location = New System.Drawing.Point(5, 61)
        Me.btnStanjeSkladista.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnStanjeSkladista.Name = "btnStanjeSkladista"
        Appearance243.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladista.PressedAppearance = Appearance243
        Me.btnStanjeSkladista.Size = New System.Drawing.Size(196, 39)
        Me.btnStanjeSkladista.TabIndex = 4
        Me.btnStanjeSkladista.Text = "Stanje skladišta na dan"
        Me.btnStanjeSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStanjeSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnZapisnik_o_PromjeniCijena
        '
        Me.btnZapisnik_o_PromjeniCijena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance244.BackColor = System.Drawing.Color.White
        Appearance244.BackColor2 = System.Drawing.Color.DarkGray
        Appearance244.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance244.ForeColor = System.Drawing.Color.Black
        Appearance244.Image = CType(resources.GetObject("Appearance277.Image"), Object)
        Appearance244.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance244.TextHAlignAsString = "Left"
        Me.btnZapisnik_o_PromjeniCijena.Appearance = Appearance244
        Me.btnZapisnik_o_PromjeniCijena.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnZapisnik_o_PromjeniCijena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnZapisnik_o_PromjeniCijena.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZapisnik_o_PromjeniCijena.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance245.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZapisnik_o_PromjeniCijena.HotTrackAppearance = Appearance245
        Me.btnZapisnik_o_PromjeniCijena.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnZapisnik_o_PromjeniCijena.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZapisnik_o_PromjeniCijena.Location = New System.Drawing.Point(5, 329)
        Me.btnZapisnik_o_PromjeniCijena.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnZapisnik_o_PromjeniCijena.Name = "btnZapisnik_o_PromjeniCijena"
        Appearance246.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZapisnik_o_PromjeniCijena.PressedAppearance = Appearance246
        Me.btnZapisnik_o_PromjeniCijena.Size = New System.Drawing.Size(196, 39)
        Me.btnZapisnik_o_PromjeniCijena.TabIndex = 2
        Me.btnZapisnik_o_PromjeniCijena.Text = "Zapisnici  o promjeni cijena"
        Me.btnZapisnik_o_PromjeniCijena.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnZapisnik_o_PromjeniCijena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKnjigaPopisa
        '
        Me.btnKnjigaPopisa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance247.BackColor = System.Drawing.Color.White
        Appearance247.BackColor2 = System.Drawing.Color.DarkGray
        Appearance247.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance247.ForeColor = System.Drawing.Color.Black
        Appearance247.Image = CType(resources.GetObject("Appearance280.Image"), Object)
        Appearance247.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance247.TextHAlignAsString = "Left"
        Me.btnKnjigaPopisa.Appearance = Appearance247
        Me.btnKnjigaPopisa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKnjigaPopisa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnKnjigaPopisa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKnjigaPopisa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance248.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisa.HotTrackAppearance = Appearance248
        Me.btnKnjigaPopisa.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnKnjigaPopisa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKnjigaPopisa.Location = New System.Drawing.Point(5, 369)
        Me.btnKnjigaPopisa.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnKnjigaPopisa.Name = "btnKnjigaPopisa"
        Appearance249.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaPopisa.PressedAppearance = Appearance249
        Me.btnKnjigaPopisa.Size = New System.Drawing.Size(196, 39)
        Me.btnKnjigaPopisa.TabIndex = 3
        Me.btnKnjigaPopisa.Text = "Knjiga popisa"
        Me.btnKnjigaPopisa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKnjigaPopisa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnStanjeSkladistaNoNabPrice
        '
        Me.btnStanjeSkladistaNoNabPrice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance250.BackColor = System.Drawing.Color.White
        Appearance250.BackColor2 = System.Drawing.Color.DarkGray
        Appearance250.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance250.ForeColor = System.Drawing.Color.Black
        Appearance250.Image = CType(resources.GetObject("Appearance286.Image"), Object)
        Appearance250.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance250.TextHAlignAsString = "Left"
        Me.btnStanjeSkladistaNoNabPrice.Appearance = Appearance250
        Me.btnStanjeSkladistaNoNabPrice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStanjeSkladistaNoNabPrice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnStanjeSkladistaNoNabPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStanjeSkladistaNoNabPrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance251.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladistaNoNabPrice.HotTrackAppearance = Appearance251
        Me.btnStanjeSkladistaNoNabPrice.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnStanjeSkladistaNoNabPrice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnStanjeSkladistaNoNabPrice.Location = New System.Drawing.Point(5, 21)
        Me.btnStanjeSkladistaNoNabPrice.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnStanjeSkladistaNoNabPrice.Name = "btnStanjeSkladistaNoNabPrice"
        Appearance252.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladistaNoNabPrice.PressedAppearance = Appearance252
        Me.btnStanjeSkladistaNoNabPrice.Size = New System.Drawing.Size(196, 39)
        Me.btnStanjeSkladistaNoNabPrice.TabIndex = 24
        Me.btnStanjeSkladistaNoNabPrice.Text = "Stanje skladišta"
        Me.btnStanjeSkladistaNoNabPrice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStanjeSkladistaNoNabPrice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapMT
        '
        Me.btnRekapMT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance253.BackColor = System.Drawing.Color.White
        Appearance253.BackColor2 = System.Drawing.Color.DarkGray
        Appearance253.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance253.ForeColor = System.Drawing.Color.Black
        Appearance253.Image = CType(resources.GetObject("Appearance289.Image"), Object)
        Appearance253.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance253.TextHAlignAsString = "Left"
        Me.btnRekapMT.Appearance = Appearance253
        Me.btnRekapMT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapMT.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnRekapMT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapMT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance254.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapMT.HotTrackAppearance = Appearance254
        Me.btnRekapMT.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRekapMT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapMT.Location = New System.Drawing.Point(5, 181)
        Me.btnRekapMT.Name = "btnRekapMT"
        Appearance255.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapMT.PressedAppearance = Appearance255
        Me.btnRekapMT.Size = New System.Drawing.Size(196, 39)
        Me.btnRekapMT.TabIndex = 44
        Me.btnRekapMT.Text = "Rekapitulacija  izdatnica po mjestima troška"
        Me.btnRekapMT.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapMT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekSklArt
        '
        Me.btnRekSklArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance256.BackColor = System.Drawing.Color.White
        Appearance256.BackColor2 = System.Drawing.Color.DarkGray
        Appearance256.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance256.ForeColor = System.Drawing.Color.Black
        Appearance256.Image = CType(resources.GetObject("Appearance292.Image"), Object)
        Appearance256.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance256.TextHAlignAsString = "Left"
        Me.btnRekSklArt.Appearance = Appearance256
        Me.btnRekSklArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekSklArt.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnRekSklArt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekSklArt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance257.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekSklArt.HotTrackAppearance = Appearance257
        Me.btnRekSklArt.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRekSklArt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekSklArt.Location = New System.Drawing.Point(5, 141)
        Me.btnRekSklArt.Name = "btnRekSklArt"
        Appearance258.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekSklArt.PressedAppearance = Appearance258
        Me.btnRekSklArt.Size = New System.Drawing.Size(196, 39)
        Me.btnRekSklArt.TabIndex = 41
        Me.btnRekSklArt.Text = "Rekapitulacija artikala po skladišnim dokumenatima"
        Me.btnRekSklArt.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekSklArt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnArtikliOptions)
        Me.GroupBox1.Controls.Add(Me.btnListUlazRacuna)
        Me.GroupBox1.Controls.Add(Me.btnDnevnikSkladista)
        Me.GroupBox1.Controls.Add(Me.btnRacuniList)
        Me.GroupBox1.Controls.Add(Me.btnKnjigaNormativa)
        Me.GroupBox1.Location = New System.Drawing.Point(204, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 228)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Liste"
        '
        'btnArtikliOptions
        '
        Me.btnArtikliOptions.AllowDrop = True
        Me.btnArtikliOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance259.BackColor = System.Drawing.Color.White
        Appearance259.BackColor2 = System.Drawing.Color.DarkGray
        Appearance259.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance259.ForeColor = System.Drawing.Color.Black
        Appearance259.TextHAlignAsString = "Left"
        Me.btnArtikliOptions.Appearance = Appearance259
        Me.btnArtikliOptions.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnArtikliOptions.Location = New System.Drawing.Point(6, 141)
        Me.btnArtikliOptions.Name = "btnArtikliOptions"
        Me.btnArtikliOptions.PopupItemKey = "ARTIKI_POPUP"
        Me.btnArtikliOptions.PopupItemProvider = Me.UltraToolbarsManager1
        Me.btnArtikliOptions.Size = New System.Drawing.Size(196, 38)
        Me.btnArtikliOptions.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnArtikliOptions.TabIndex = 640
        Me.btnArtikliOptions.Text = "ARTIKLI"
        Me.btnArtikliOptions.UseMnemonic = False
        Me.btnArtikliOptions.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListUlazRacuna
        '
        Me.btnListUlazRacuna.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance260.BackColor = System.Drawing.Color.White
        Appearance260.BackColor2 = System.Drawing.Color.DarkGray
        Appearance260.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance260.ForeColor = System.Drawing.Color.Black
        Appearance260.Image = CType(resources.GetObject("Appearance295.Image"), Object)
        Appearance260.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance260.TextHAlignAsString = "Left"
        Me.btnListUlazRacuna.Appearance = Appearance260
        Me.btnListUlazRacuna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListUlazRacuna.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnListUlazRacuna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUlazRacuna.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance261.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListUlazRacuna.HotTrackAppearance = Appearance261
        Me.btnListUlazRacuna.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnListUlazRacuna.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListUlazRacuna.Location = New System.Drawing.Point(6, 61)
        Me.btnListUlazRacuna.Name = "btnListUlazRacuna"
        Appearance262.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListUlazRacuna.PressedAppearance = Appearance262
        Me.btnListUlazRacuna.Size = New System.Drawing.Size(196, 39)
        Me.btnListUlazRacuna.TabIndex = 1
        Me.btnListUlazRacuna.Text = "URA - Lista ulaznih računa"
        Me.btnListUlazRacuna.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUlazRacuna.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDnevnikSkladista
        '
        Me.btnDnevnikSkladista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance263.BackColor = System.Drawing.Color.White
        Appearance263.BackColor2 = System.Drawing.Color.DarkGray
        Appearance263.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance263.ForeColor = System.Drawing.Color.Black
        Appearance263.Image = CType(resources.GetObject("Appearance298.Image"), Object)
        Appearance263.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance263.TextHAlignAsString = "Left"
        Me.btnDnevnikSkladista.Appearance = Appearance263
        Me.btnDnevnikSkladista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDnevnikSkladista.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnDnevnikSkladista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDnevnikSkladista.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance264.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevnikSkladista.HotTrackAppearance = Appearance264
        Me.btnDnevnikSkladista.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnDnevnikSkladista.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDnevnikSkladista.Location = New System.Drawing.Point(6, 101)
        Me.btnDnevnikSkladista.Name = "btnDnevnikSkladista"
        Appearance265.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevnikSkladista.PressedAppearance = Appearance265
        Me.btnDnevnikSkladista.Size = New System.Drawing.Size(196, 39)
        Me.btnDnevnikSkladista.TabIndex = 0
        Me.btnDnevnikSkladista.Text = "Dnevnik skladišta"
        Me.btnDnevnikSkladista.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDnevnikSkladista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRacuniList
        '
        Me.btnRacuniList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance266.BackColor = System.Drawing.Color.White
        Appearance266.BackColor2 = System.Drawing.Color.DarkGray
        Appearance266.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance266.ForeColor = System.Drawing.Color.Black
        Appearance266.Image = CType(resources.GetObject("Appearance301.Image"), Object)
        Appearance266.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance266.TextHAlignAsString = "Left"
        Me.btnRacuniList.Appearance = Appearance266
        Me.btnRacuniList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRacuniList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnRacuniList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRacuniList.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance267.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniList.HotTrackAppearance = Appearance267
        Me.btnRacuniList.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRacuniList.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRacuniList.Location = New System.Drawing.Point(6, 21)
        Me.btnRacuniList.Name = "btnRacuniList"
        Appearance268.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniList.PressedAppearance = Appearance268
        Me.btnRacuniList.Size = New System.Drawing.Size(196, 39)
        Me.btnRacuniList.TabIndex = 0
        Me.btnRacuniList.Text = "IRA - Lista izlaznih računa"
        Me.btnRacuniList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRacuniList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKnjigaNormativa
        '
        Me.btnKnjigaNormativa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance269.BackColor = System.Drawing.Color.White
        Appearance269.BackColor2 = System.Drawing.Color.DarkGray
        Appearance269.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance269.ForeColor = System.Drawing.Color.Black
        Appearance269.Image = CType(resources.GetObject("Appearance307.Image"), Object)
        Appearance269.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance269.TextHAlignAsString = "Left"
        Me.btnKnjigaNormativa.Appearance = Appearance269
        Me.btnKnjigaNormativa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKnjigaNormativa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnKnjigaNormativa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKnjigaNormativa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance270.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaNormativa.HotTrackAppearance = Appearance270
        Me.btnKnjigaNormativa.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnKnjigaNormativa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKnjigaNormativa.Location = New System.Drawing.Point(6, 181)
        Me.btnKnjigaNormativa.Name = "btnKnjigaNormativa"
        Appearance271.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKnjigaNormativa.PressedAppearance = Appearance271
        Me.btnKnjigaNormativa.Size = New System.Drawing.Size(196, 39)
        Me.btnKnjigaNormativa.TabIndex = 43
        Me.btnKnjigaNormativa.Text = "Lista normativa"
        Me.btnKnjigaNormativa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKnjigaNormativa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_Panel_Buttons_Toolbars_Dock_Area_Left
        '
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.Name = "_Panel_Buttons_Toolbars_Dock_Area_Left"
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 721)
        '
        '_Panel_Buttons_Toolbars_Dock_Area_Right
        '
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1261, 0)
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.Name = "_Panel_Buttons_Toolbars_Dock_Area_Right"
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 721)
        '
        '_Panel_Buttons_Toolbars_Dock_Area_Bottom
        '
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 721)
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.Name = "_Panel_Buttons_Toolbars_Dock_Area_Bottom"
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1261, 0)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.lblValuta)
        Me.Panel1.Controls.Add(Me.lbl_Program_DB_version)
        Me.Panel1.Controls.Add(Me.stat_Program_DB_version)
        Me.Panel1.Controls.Add(Me.lblLogOff)
        Me.Panel1.Controls.Add(Me.lblProgram)
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1263, 25)
        Me.Panel1.TabIndex = 11
        '
        'lblValuta
        '
        Me.lblValuta.AutoSize = True
        Me.lblValuta.ForeColor = System.Drawing.Color.White
        Me.lblValuta.Location = New System.Drawing.Point(384, 3)
        Me.lblValuta.Name = "lblValuta"
        Me.lblValuta.Size = New System.Drawing.Size(60, 17)
        Me.lblValuta.TabIndex = 382
        Me.lblValuta.Text = "xValuta"
        '
        'lbl_Program_DB_version
        '
        Me.lbl_Program_DB_version.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Program_DB_version.AutoEllipsis = True
        Me.lbl_Program_DB_version.ForeColor = System.Drawing.Color.White
        Me.lbl_Program_DB_version.Location = New System.Drawing.Point(213, 4)
        Me.lbl_Program_DB_version.Name = "lbl_Program_DB_version"
        Me.lbl_Program_DB_version.Size = New System.Drawing.Size(165, 17)
        Me.lbl_Program_DB_version.TabIndex = 381
        Me.lbl_Program_DB_version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stat_Program_DB_version
        '
        Me.stat_Program_DB_version.AutoEllipsis = True
        Me.stat_Program_DB_version.ForeColor = System.Drawing.Color.White
        Me.stat_Program_DB_version.Location = New System.Drawing.Point(1, 4)
        Me.stat_Program_DB_version.Name = "stat_Program_DB_version"
        Me.stat_Program_DB_version.Size = New System.Drawing.Size(203, 17)
        Me.stat_Program_DB_version.TabIndex = 380
        Me.stat_Program_DB_version.Text = "Verzija programa / baze: "
        Me.stat_Program_DB_version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLogOff
        '
        Me.lblLogOff.ActiveLinkColor = System.Drawing.Color.Khaki
        Me.lblLogOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLogOff.AutoSize = True
        Me.lblLogOff.LinkColor = System.Drawing.Color.White
        Me.lblLogOff.Location = New System.Drawing.Point(960, 3)
        Me.lblLogOff.Name = "lblLogOff"
        Me.lblLogOff.Size = New System.Drawing.Size(80, 17)
        Me.lblLogOff.TabIndex = 2
        Me.lblLogOff.TabStop = True
        Me.lblLogOff.Text = "Odspoji se"
        '
        'lblProgram
        '
        Me.lblProgram.ActiveLinkColor = System.Drawing.Color.Khaki
        Me.lblProgram.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProgram.AutoSize = True
        Me.lblProgram.LinkColor = System.Drawing.Color.White
        Me.lblProgram.Location = New System.Drawing.Point(851, 3)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(92, 17)
        Me.lblProgram.TabIndex = 1
        Me.lblProgram.TabStop = True
        Me.lblProgram.Text = "O programu"
        '
        'panLogin
        '
        Me.panLogin.Controls.Add(Me.panLoginStripe)
        Me.panLogin.Controls.Add(Me.panTest)
        Me.panLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLogin.Location = New System.Drawing.Point(0, 0)
        Me.panLogin.Name = "panLogin"
        Me.panLogin.Size = New System.Drawing.Size(1048, 668)
        Me.panLogin.TabIndex = 0
        '
        'panLoginStripe
        '
        Me.panLoginStripe.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'panLoginStripe.ClientArea
        '
        Me.panLoginStripe.ClientArea.Controls.Add(Me.panLoginCenter)
        Me.panLoginStripe.Location = New System.Drawing.Point(0, 226)
        Me.panLoginStripe.Name = "panLoginStripe"
        Me.panLoginStripe.Size = New System.Drawing.Size(1048, 266)
        Me.panLoginStripe.TabIndex = 10
        '
        'panLoginCenter.ClientArea
        '
        Me.panLoginCenter.ClientArea.Controls.Add(Me.Label3)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.PictureBox1)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.chk_savePassword)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.btnOK)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.txtPassword)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.btnCancel)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.txtUserName)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.Label2)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.Label1)
        Me.panLoginCenter.Location = New System.Drawing.Point(198, 14)
        Me.panLoginCenter.Name = "panLoginCenter"
        Me.panLoginCenter.Size = New System.Drawing.Size(617, 246)
        Me.panLoginCenter.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(164, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(169, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Sigurnosna provjera"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(463, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(143, 147)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'chk_savePassword
        '
        Me.chk_savePassword.AutoSize = True
        Me.chk_savePassword.ForeColor = System.Drawing.Color.Black
        Me.chk_savePassword.Location = New System.Drawing.Point(112, 145)
        Me.chk_savePassword.Name = "chk_savePassword"
        Me.chk_savePassword.Size = New System.Drawing.Size(113, 18)
        Me.chk_savePassword.TabIndex = 2
        Me.chk_savePassword.Text = "Sačuvaj zaporku"
        Me.chk_savePassword.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Appearance272.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnOK.Appearance = Appearance272
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance273.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance273
        Me.btnOK.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnOK.Location = New System.Drawing.Point(182, 202)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(117, 37)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Prijava"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.Beige
        Me.txtPassword.Location = New System.Drawing.Point(112, 117)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(286, 22)
        Me.txtPassword.TabIndex = 1
        '
        'btnCancel
        '
        Appearance274.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance274
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007Button
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Abort
        Appearance275.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance275
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(305, 202)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(117, 37)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.Beige
        Me.txtUserName.Location = New System.Drawing.Point(112, 85)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(286, 22)
        Me.txtUserName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Zaporka:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Korisničko ime:"
        '
        'panTest
        '
        Me.panTest.Controls.Add(Me.Label5)
        Me.panTest.Controls.Add(Me.Label4)
        Me.panTest.Controls.Add(Me.cmbDisplayMode)
        Me.panTest.Location = New System.Drawing.Point(435, 26)
        Me.panTest.Name = "panTest"
        Me.panTest.Size = New System.Drawing.Size(286, 85)
        Me.panTest.TabIndex = 600
        Me.panTest.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(53, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(201, 31)
        Me.Label5.TabIndex = 600
        Me.Label5.Text = "Test mod rada"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(19, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 21)
        Me.Label4.TabIndex = 599
        Me.Label4.Text = "Program:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDisplayMode
        '
        Me.cmbDisplayMode.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        ValueListItem1.DataValue = "ValueListItem0"
        ValueListItem1.DisplayText = "SVI MODULI"
        ValueListItem2.DataValue = "ValueListItem1"
        ValueListItem2.DisplayText = "SERVIS OPCENITO"
        ValueListItem3.DataValue = "ValueListItem2"
        ValueListItem3.DisplayText = "AUTO_SERVIS"
        ValueListItem4.DataValue = "PRODAJA"
        ValueListItem5.DataValue = "ValueListItem4"
        ValueListItem5.DisplayText = "SALON LJEPOTE"
        ValueListItem6.DataValue = "ValueListItem5"
        ValueListItem6.DisplayText = "MALOPRODAJA"
        ValueListItem7.DataValue = "ValueListItem6"
        ValueListItem7.DisplayText = "AKTIVNI MODULI"
        Me.cmbDisplayMode.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7})
        Me.cmbDisplayMode.Location = New System.Drawing.Point(90, 56)
        Me.cmbDisplayMode.Name = "cmbDisplayMode"
        Me.cmbDisplayMode.Size = New System.Drawing.Size(164, 23)
        Me.cmbDisplayMode.TabIndex = 598
        '
        'lbl_Maloprodaja_Name
        '
        Me.lbl_Maloprodaja_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)

    End Sub
End Class
