Partial Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R))
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance177 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance178 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance179 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance181 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance182 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance183 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance184 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance186 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance189 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance190 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance191 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance192 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance193 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance194 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance195 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance196 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance197 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance198 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance199 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance200 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance201 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance202 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance203 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance204 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance205 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance206 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance207 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance208 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance209 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance210 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance211 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance212 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance214 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance215 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance216 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance217 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance218 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance219 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance220 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance221 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance224 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance225 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance226 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance227 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance228 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance229 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        '
        'btnTaxes
        '
        Appearance173.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnTaxes.HotTrackAppearance = Appearance173
        Me.btnTaxes.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnTaxes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTaxes.Location = New System.Drawing.Point(6, 177)
        Me.btnTaxes.Name = "btnTaxes"
        Appearance174.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnTaxes.PressedAppearance = Appearance174
        Me.btnTaxes.Size = New System.Drawing.Size(140, 38)
        Me.btnTaxes.TabIndex = 3
        Me.btnTaxes.Text = "POREZNE TARIFE"
        Me.btnTaxes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnTaxes.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance175.BackColor = System.Drawing.Color.White
        Appearance175.BackColor2 = System.Drawing.Color.DarkGray
        Appearance175.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance175.ForeColor = System.Drawing.Color.Black
        Appearance175.Image = CType(resources.GetObject("Appearance173.Image"), Object)
        Appearance175.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance175.TextHAlignAsString = "Left"
        Me.btnHelp.Appearance = Appearance175
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance176.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnHelp.HotTrackAppearance = Appearance176
        Me.btnHelp.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnHelp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnHelp.Location = New System.Drawing.Point(6, 444)
        Me.btnHelp.Name = "btnHelp"
        Appearance177.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnHelp.PressedAppearance = Appearance177
        Me.btnHelp.Size = New System.Drawing.Size(140, 38)
        Me.btnHelp.TabIndex = 8
        Me.btnHelp.Text = "Upute"
        Me.btnHelp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArtikli
        '
        Me.btnArtikli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance178.BackColor = System.Drawing.Color.White
        Appearance178.BackColor2 = System.Drawing.Color.DarkGray
        Appearance178.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance178.ForeColor = System.Drawing.Color.Black
        Appearance178.Image = CType(resources.GetObject("Appearance176.Image"), Object)
        Appearance178.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance178.TextHAlignAsString = "Left"
        Me.btnArtikli.Appearance = Appearance178
        Me.btnArtikli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnArtikli.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnArtikli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArtikli.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance179.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtikli.HotTrackAppearance = Appearance179
        Me.btnArtikli.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnArtikli.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnArtikli.Location = New System.Drawing.Point(6, 21)
        Me.btnArtikli.Name = "btnArtikli"
        Appearance180.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtikli.PressedAppearance = Appearance180
        Me.btnArtikli.Size = New System.Drawing.Size(140, 38)
        Me.btnArtikli.TabIndex = 0
        Me.btnArtikli.Text = "ARTIKLI"
        Me.btnArtikli.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArtikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGrupeArtikala
        '
        Me.btnGrupeArtikala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance181.BackColor = System.Drawing.Color.White
        Appearance181.BackColor2 = System.Drawing.Color.DarkGray
        Appearance181.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance181.ForeColor = System.Drawing.Color.Black
        Appearance181.Image = CType(resources.GetObject("Appearance179.Image"), Object)
        Appearance181.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance181.TextHAlignAsString = "Left"
        Me.btnGrupeArtikala.Appearance = Appearance181
        Me.btnGrupeArtikala.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGrupeArtikala.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnGrupeArtikala.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrupeArtikala.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance182.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGrupeArtikala.HotTrackAppearance = Appearance182
        Me.btnGrupeArtikala.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnGrupeArtikala.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGrupeArtikala.Location = New System.Drawing.Point(6, 60)
        Me.btnGrupeArtikala.Name = "btnGrupeArtikala"
        Appearance183.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGrupeArtikala.PressedAppearance = Appearance183
        Me.btnGrupeArtikala.Size = New System.Drawing.Size(140, 38)
        Me.btnGrupeArtikala.TabIndex = 1
        Me.btnGrupeArtikala.Text = "GRUPE ARTIKALA"
        Me.btnGrupeArtikala.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGrupeArtikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnNaciniPlacanja
        '
        Me.btnNaciniPlacanja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance184.BackColor = System.Drawing.Color.White
        Appearance184.BackColor2 = System.Drawing.Color.DarkGray
        Appearance184.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance184.ForeColor = System.Drawing.Color.Black
        Appearance184.Image = CType(resources.GetObject("Appearance182.Image"), Object)
        Appearance184.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance184.TextHAlignAsString = "Left"
        Me.btnNaciniPlacanja.Appearance = Appearance184
        Me.btnNaciniPlacanja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNaciniPlacanja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnNaciniPlacanja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNaciniPlacanja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance185.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnNaciniPlacanja.HotTrackAppearance = Appearance185
        Me.btnNaciniPlacanja.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnNaciniPlacanja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNaciniPlacanja.Location = New System.Drawing.Point(6, 138)
        Me.btnNaciniPlacanja.Name = "btnNaciniPlacanja"
        Appearance186.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnNaciniPlacanja.PressedAppearance = Appearance186
        Me.btnNaciniPlacanja.Size = New System.Drawing.Size(140, 38)
        Me.btnNaciniPlacanja.TabIndex = 2
        Me.btnNaciniPlacanja.Text = "NAČINI PLAĆANJA"
        Me.btnNaciniPlacanja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnNaciniPlacanja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBackup_DB
        '
        Me.btnBackup_DB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance187.BackColor = System.Drawing.Color.White
        Appearance187.BackColor2 = System.Drawing.Color.DarkGray
        Appearance187.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance187.ForeColor = System.Drawing.Color.Black
        Appearance187.Image = CType(resources.GetObject("Appearance185.Image"), Object)
        Appearance187.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance187.TextHAlignAsString = "Left"
        Me.btnBackup_DB.Appearance = Appearance187
        Me.btnBackup_DB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBackup_DB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnBackup_DB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBackup_DB.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance188.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBackup_DB.HotTrackAppearance = Appearance188
        Me.btnBackup_DB.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnBackup_DB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBackup_DB.Location = New System.Drawing.Point(6, 525)
        Me.btnBackup_DB.Name = "btnBackup_DB"
        Appearance189.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBackup_DB.PressedAppearance = Appearance189
        Me.btnBackup_DB.Size = New System.Drawing.Size(142, 38)
        Me.btnBackup_DB.TabIndex = 7
        Me.btnBackup_DB.Text = "BACKUP BAZE PODATAKA"
        Me.btnBackup_DB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBackup_DB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKorisnici
        '
        Me.btnKorisnici.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance190.BackColor = System.Drawing.Color.White
        Appearance190.BackColor2 = System.Drawing.Color.DarkGray
        Appearance190.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance190.ForeColor = System.Drawing.Color.Black
        Appearance190.Image = CType(resources.GetObject("Appearance188.Image"), Object)
        Appearance190.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance190.TextHAlignAsString = "Left"
        Me.btnKorisnici.Appearance = Appearance190
        Me.btnKorisnici.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKorisnici.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnKorisnici.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKorisnici.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance191.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKorisnici.HotTrackAppearance = Appearance191
        Me.btnKorisnici.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnKorisnici.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKorisnici.Location = New System.Drawing.Point(6, 216)
        Me.btnKorisnici.Name = "btnKorisnici"
        Appearance192.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKorisnici.PressedAppearance = Appearance192
        Me.btnKorisnici.Size = New System.Drawing.Size(140, 38)
        Me.btnKorisnici.TabIndex = 4
        Me.btnKorisnici.Text = "KORISNICI"
        Me.btnKorisnici.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKorisnici.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKontakti
        '
        Me.btnKontakti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance193.BackColor = System.Drawing.Color.White
        Appearance193.BackColor2 = System.Drawing.Color.DarkGray
        Appearance193.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance193.ForeColor = System.Drawing.Color.Black
        Appearance193.Image = CType(resources.GetObject("Appearance191.Image"), Object)
        Appearance193.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance193.TextHAlignAsString = "Left"
        Me.btnKontakti.Appearance = Appearance193
        Me.btnKontakti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKontakti.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnKontakti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKontakti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance194.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKontakti.HotTrackAppearance = Appearance194
        Me.btnKontakti.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnKontakti.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKontakti.Location = New System.Drawing.Point(6, 294)
        Me.btnKontakti.Name = "btnKontakti"
        Appearance195.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKontakti.PressedAppearance = Appearance195
        Me.btnKontakti.Size = New System.Drawing.Size(140, 38)
        Me.btnKontakti.TabIndex = 6
        Me.btnKontakti.Text = "KONTAKTI"
        Me.btnKontakti.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKontakti.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnFirme
        '
        Me.btnFirme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance196.BackColor = System.Drawing.Color.White
        Appearance196.BackColor2 = System.Drawing.Color.DarkGray
        Appearance196.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance196.ForeColor = System.Drawing.Color.Black
        Appearance196.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance196.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance196.TextHAlignAsString = "Left"
        Me.btnFirme.Appearance = Appearance196
        Me.btnFirme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFirme.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnFirme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFirme.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance197.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFirme.HotTrackAppearance = Appearance197
        Me.btnFirme.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnFirme.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFirme.Location = New System.Drawing.Point(6, 255)
        Me.btnFirme.Name = "btnFirme"
        Appearance198.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFirme.PressedAppearance = Appearance198
        Me.btnFirme.Size = New System.Drawing.Size(140, 38)
        Me.btnFirme.TabIndex = 5
        Me.btnFirme.Text = "FIRME"
        Me.btnFirme.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFirme.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGrupeArtikalaTouch
        '
        Me.btnGrupeArtikalaTouch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance199.BackColor = System.Drawing.Color.White
        Appearance199.BackColor2 = System.Drawing.Color.DarkGray
        Appearance199.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance199.ForeColor = System.Drawing.Color.Black
        Appearance199.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance199.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance199.TextHAlignAsString = "Left"
        Me.btnGrupeArtikalaTouch.Appearance = Appearance199
        Me.btnGrupeArtikalaTouch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGrupeArtikalaTouch.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnGrupeArtikalaTouch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrupeArtikalaTouch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance200.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGrupeArtikalaTouch.HotTrackAppearance = Appearance200
        Me.btnGrupeArtikalaTouch.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnGrupeArtikalaTouch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGrupeArtikalaTouch.Location = New System.Drawing.Point(6, 99)
        Me.btnGrupeArtikalaTouch.Name = "btnGrupeArtikalaTouch"
        Appearance201.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGrupeArtikalaTouch.PressedAppearance = Appearance201
        Me.btnGrupeArtikalaTouch.Size = New System.Drawing.Size(140, 38)
        Me.btnGrupeArtikalaTouch.TabIndex = 9
        Me.btnGrupeArtikalaTouch.Text = "TOUCH GRUPE ARTIKALA"
        Me.btnGrupeArtikalaTouch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGrupeArtikalaTouch.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.UltraButton1)
        Me.GroupBox1.Controls.Add(Me.btnListBlockedCompanies)
        Me.GroupBox1.Controls.Add(Me.btnProdajaPoMjesecima)
        Me.GroupBox1.Controls.Add(Me.btnListKupaca)
        Me.GroupBox1.Controls.Add(Me.btnListUlazRacuna)
        Me.GroupBox1.Controls.Add(Me.btnProdajaPoDanima)
        Me.GroupBox1.Controls.Add(Me.btnDnevniBlagajnickiIzvjestaj)
        Me.GroupBox1.Controls.Add(Me.btnListaPologa)
        Me.GroupBox1.Controls.Add(Me.btnRacuniPoKorisnicima)
        Me.GroupBox1.Controls.Add(Me.btnRacuniList)
        Me.GroupBox1.Controls.Add(Me.btnRacuniPoNacPlacanjaByDay)
        Me.GroupBox1.Controls.Add(Me.btnRacuniPoPorezima)
        Me.GroupBox1.Location = New System.Drawing.Point(161, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(155, 566)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Računi"
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance202.BackColor = System.Drawing.Color.White
        Appearance202.BackColor2 = System.Drawing.Color.DarkGray
        Appearance202.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance202.ForeColor = System.Drawing.Color.Black
        Appearance202.Image = CType(resources.GetObject("Appearance206.Image"), Object)
        Appearance202.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance202.TextHAlignAsString = "Left"
        Me.UltraButton1.Appearance = Appearance202
        Me.UltraButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.UltraButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance203.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton1.HotTrackAppearance = Appearance203
        Me.UltraButton1.ImageSize = New System.Drawing.Size(22, 22)
        Me.UltraButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraButton1.Location = New System.Drawing.Point(6, 467)
        Me.UltraButton1.Name = "UltraButton1"
        Appearance204.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UltraButton1.PressedAppearance = Appearance204
        Me.UltraButton1.Size = New System.Drawing.Size(141, 38)
        Me.UltraButton1.TabIndex = 23
        Me.UltraButton1.Text = "Napojnice"
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListBlockedCompanies
        '
        Me.btnListBlockedCompanies.AcceptsFocus = False
        Appearance205.BackColor = System.Drawing.Color.White
        Appearance205.BackColor2 = System.Drawing.Color.DarkGray
        Appearance205.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance205.ForeColor = System.Drawing.Color.Black
        Appearance205.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance205.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance205.TextHAlignAsString = "Left"
        Me.btnListBlockedCompanies.Appearance = Appearance205
        Me.btnListBlockedCompanies.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListBlockedCompanies.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListBlockedCompanies.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListBlockedCompanies.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance206.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListBlockedCompanies.HotTrackAppearance = Appearance206
        Me.btnListBlockedCompanies.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListBlockedCompanies.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListBlockedCompanies.Location = New System.Drawing.Point(6, 426)
        Me.btnListBlockedCompanies.Name = "btnListBlockedCompanies"
        Appearance207.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListBlockedCompanies.PressedAppearance = Appearance207
        Me.btnListBlockedCompanies.Size = New System.Drawing.Size(141, 38)
        Me.btnListBlockedCompanies.TabIndex = 22
        Me.btnListBlockedCompanies.Text = "Lista blokiranih firmi"
        Me.btnListBlockedCompanies.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListBlockedCompanies.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnProdajaPoMjesecima
        '
        Me.btnProdajaPoMjesecima.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance208.BackColor = System.Drawing.Color.White
        Appearance208.BackColor2 = System.Drawing.Color.DarkGray
        Appearance208.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance208.ForeColor = System.Drawing.Color.Black
        Appearance208.Image = CType(resources.GetObject("Appearance194.Image"), Object)
        Appearance208.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance208.TextHAlignAsString = "Left"
        Me.btnProdajaPoMjesecima.Appearance = Appearance208
        Me.btnProdajaPoMjesecima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProdajaPoMjesecima.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnProdajaPoMjesecima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProdajaPoMjesecima.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance209.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoMjesecima.HotTrackAppearance = Appearance209
        Me.btnProdajaPoMjesecima.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnProdajaPoMjesecima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnProdajaPoMjesecima.Location = New System.Drawing.Point(6, 387)
        Me.btnProdajaPoMjesecima.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnProdajaPoMjesecima.Name = "btnProdajaPoMjesecima"
        Appearance210.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoMjesecima.PressedAppearance = Appearance210
        Me.btnProdajaPoMjesecima.Size = New System.Drawing.Size(141, 38)
        Me.btnProdajaPoMjesecima.TabIndex = 12
        Me.btnProdajaPoMjesecima.Text = "Prodaja po mjesecima - graf"
        Me.btnProdajaPoMjesecima.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnProdajaPoMjesecima.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListKupaca
        '
        Me.btnListKupaca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance211.BackColor = System.Drawing.Color.White
        Appearance211.BackColor2 = System.Drawing.Color.DarkGray
        Appearance211.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance211.ForeColor = System.Drawing.Color.Black
        Appearance211.Image = CType(resources.GetObject("Appearance197.Image"), Object)
        Appearance211.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance211.TextHAlignAsString = "Left"
        Me.btnListKupaca.Appearance = Appearance211
        Me.btnListKupaca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListKupaca.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListKupaca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListKupaca.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance212.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListKupaca.HotTrackAppearance = Appearance212
        Me.btnListKupaca.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnListKupaca.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListKupaca.Location = New System.Drawing.Point(6, 216)
        Me.btnListKupaca.Name = "btnListKupaca"
        Appearance213.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListKupaca.PressedAppearance = Appearance213
        Me.btnListKupaca.Size = New System.Drawing.Size(141, 38)
        Me.btnListKupaca.TabIndex = 10
        Me.btnListKupaca.Text = "Rang lista kupaca"
        Me.btnListKupaca.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListKupaca.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListUlazRacuna
        '
        Me.btnListUlazRacuna.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance214.BackColor = System.Drawing.Color.White
        Appearance214.BackColor2 = System.Drawing.Color.DarkGray
        Appearance214.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance214.ForeColor = System.Drawing.Color.Black
        Appearance214.Image = CType(resources.GetObject("Appearance200.Image"), Object)
        Appearance214.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance214.TextHAlignAsString = "Left"
        Me.btnListUlazRacuna.Appearance = Appearance214
        Me.btnListUlazRacuna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListUlazRacuna.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListUlazRacuna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUlazRacuna.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance215.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListUlazRacuna.HotTrackAppearance = Appearance215
        Me.btnListUlazRacuna.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnListUlazRacuna.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListUlazRacuna.Location = New System.Drawing.Point(6, 60)
        Me.btnListUlazRacuna.Name = "btnListUlazRacuna"
        Appearance216.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListUlazRacuna.PressedAppearance = Appearance216
        Me.btnListUlazRacuna.Size = New System.Drawing.Size(141, 38)
        Me.btnListUlazRacuna.TabIndex = 1
        Me.btnListUlazRacuna.Text = "Lista ulaznih računa"
        Me.btnListUlazRacuna.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUlazRacuna.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnProdajaPoDanima
        '
        Me.btnProdajaPoDanima.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance217.BackColor = System.Drawing.Color.White
        Appearance217.BackColor2 = System.Drawing.Color.DarkGray
        Appearance217.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance217.ForeColor = System.Drawing.Color.Black
        Appearance217.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance217.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance217.TextHAlignAsString = "Left"
        Me.btnProdajaPoDanima.Appearance = Appearance217
        Me.btnProdajaPoDanima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProdajaPoDanima.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnProdajaPoDanima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProdajaPoDanima.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance218.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoDanima.HotTrackAppearance = Appearance218
        Me.btnProdajaPoDanima.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnProdajaPoDanima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnProdajaPoDanima.Location = New System.Drawing.Point(6, 348)
        Me.btnProdajaPoDanima.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnProdajaPoDanima.Name = "btnProdajaPoDanima"
        Appearance219.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnProdajaPoDanima.PressedAppearance = Appearance219
        Me.btnProdajaPoDanima.Size = New System.Drawing.Size(141, 38)
        Me.btnProdajaPoDanima.TabIndex = 9
        Me.btnProdajaPoDanima.Text = "Prodaja po   danima- graf"
        Me.btnProdajaPoDanima.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnProdajaPoDanima.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDnevniBlagajnickiIzvjestaj
        '
        Me.btnDnevniBlagajnickiIzvjestaj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance220.BackColor = System.Drawing.Color.White
        Appearance220.BackColor2 = System.Drawing.Color.DarkGray
        Appearance220.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance220.ForeColor = System.Drawing.Color.Black
        Appearance220.Image = CType(resources.GetObject("Appearance240.Image"), Object)
        Appearance220.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance220.TextHAlignAsString = "Left"
        Me.btnDnevniBlagajnickiIzvjestaj.Appearance = Appearance220
        Me.btnDnevniBlagajnickiIzvjestaj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDnevniBlagajnickiIzvjestaj.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnDnevniBlagajnickiIzvjestaj.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDnevniBlagajnickiIzvjestaj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance221.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevniBlagajnickiIzvjestaj.HotTrackAppearance = Appearance221
        Me.btnDnevniBlagajnickiIzvjestaj.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnDnevniBlagajnickiIzvjestaj.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDnevniBlagajnickiIzvjestaj.Location = New System.Drawing.Point(6, 309)
        Me.btnDnevniBlagajnickiIzvjestaj.Name = "btnDnevniBlagajnickiIzvjestaj"
        Appearance222.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevniBlagajnickiIzvjestaj.PressedAppearance = Appearance222
        Me.btnDnevniBlagajnickiIzvjestaj.Size = New System.Drawing.Size(141, 38)
        Me.btnDnevniBlagajnickiIzvjestaj.TabIndex = 5
        Me.btnDnevniBlagajnickiIzvjestaj.Text = "Dnevni blagajnički izvještaj"
        Me.btnDnevniBlagajnickiIzvjestaj.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDnevniBlagajnickiIzvjestaj.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListaPologa
        '
        Me.btnListaPologa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance223.BackColor = System.Drawing.Color.White
        Appearance223.BackColor2 = System.Drawing.Color.DarkGray
        Appearance223.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance223.ForeColor = System.Drawing.Color.Black
        Appearance223.Image = CType(resources.GetObject("Appearance209.Image"), Object)
        Appearance223.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance223.TextHAlignAsString = "Left"
        Me.btnListaPologa.Appearance = Appearance223
        Me.btnListaPologa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListaPologa.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListaPologa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaPologa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance224.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListaPologa.HotTrackAppearance = Appearance224
        Me.btnListaPologa.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnListaPologa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListaPologa.Location = New System.Drawing.Point(6, 255)
        Me.btnListaPologa.Name = "btnListaPologa"
        Appearance225.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListaPologa.PressedAppearance = Appearance225
        Me.btnListaPologa.Size = New System.Drawing.Size(141, 53)
        Me.btnListaPologa.TabIndex = 4
        Me.btnListaPologa.Text = "Lista pologa / isplata iz dnevnog utrška"
        Me.btnListaPologa.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaPologa.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRacuniPoKorisnicima
        '
        Me.btnRacuniPoKorisnicima.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance226.BackColor = System.Drawing.Color.White
        Appearance226.BackColor2 = System.Drawing.Color.DarkGray
        Appearance226.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance226.ForeColor = System.Drawing.Color.Black
        Appearance226.Image = CType(resources.GetObject("Appearance212.Image"), Object)
        Appearance226.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance226.TextHAlignAsString = "Left"
        Me.btnRacuniPoKorisnicima.Appearance = Appearance226
        Me.btnRacuniPoKorisnicima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRacuniPoKorisnicima.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnRacuniPoKorisnicima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRacuniPoKorisnicima.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance227.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniPoKorisnicima.HotTrackAppearance = Appearance227
        Me.btnRacuniPoKorisnicima.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRacuniPoKorisnicima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRacuniPoKorisnicima.Location = New System.Drawing.Point(6, 177)
        Me.btnRacuniPoKorisnicima.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRacuniPoKorisnicima.Name = "btnRacuniPoKorisnicima"
        Appearance228.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRacuniPoKorisnicima.PressedAppearance = Appearance228
        Me.btnRacuniPoKorisnicima.Size = New System.Drawing.Size(141, 38)
        Me.btnRacuniPoKorisnicima.TabIndex = 3
        Me.btnRacuniPoKorisnicima.Text = "Računi po korisnicima"
        Me.btnRacuniPoKorisnicima.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRacuniPoKorisnicima.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRacuniList
        '
        Me.btnRacuniList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance229.BackColor = System.Drawing.Color.White
        Appearance229.BackColor2 = System.Drawing.Color.DarkGray
        Appearance229.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance229.ForeColor = System.Drawing.Color.Black
        Appearance229.Image = CType(resources.GetObject("Appearance222.Image"), Object)
        Appearance229.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance229.TextHAlignAsString = "Left"
        Me.btnRacuniList.Appearance = Appearance229
    End Sub

End Class
