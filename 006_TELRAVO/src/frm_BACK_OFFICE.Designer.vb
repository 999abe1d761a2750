Imports Infragistics.Win.UltraWinToolbars

Partial Class frm_BACK_OFFICE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BACK_OFFICE))
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1666 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MAIN")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_POSTAVKE")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("TELRAVO_POPUP")
        Dim ButtonTool1a As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_POSTAVKE")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_TRANSAKCIJE")
        Dim ButtonTool2c As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_TRANSAKCIJE")
        Dim PopupMenuTool1b As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ARTIKI_POPUP")
        Dim ButtonTool1b As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ART_LIST")
        Dim ButtonTool2a As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ART_CJENIK")
        Dim ButtonTool1c As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ART_LIST")
        Dim ButtonTool2b As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ART_CJENIK")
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
        Dim Appearance283 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance284 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance285 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance229 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance230 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance231 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(208, 387)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Izvještaji artikli"
        '
        'btnDnevnaPromjenaCijena
        '
        Me.btnDnevnaPromjenaCijena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance73.BackColor = System.Drawing.Color.White
        Appearance73.BackColor2 = System.Drawing.Color.DarkGray
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance73.ForeColor = System.Drawing.Color.Black
        Appearance73.Image = CType(resources.GetObject("Appearance73.Image"), Object)
        Appearance73.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance73.TextHAlignAsString = "Left"
        Me.btnDnevnaPromjenaCijena.Appearance = Appearance73
        Me.btnDnevnaPromjenaCijena.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDnevnaPromjenaCijena.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnDnevnaPromjenaCijena.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDnevnaPromjenaCijena.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance88.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevnaPromjenaCijena.HotTrackAppearance = Appearance88
        Me.btnDnevnaPromjenaCijena.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnDnevnaPromjenaCijena.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDnevnaPromjenaCijena.Location = New System.Drawing.Point(6, 347)
        Me.btnDnevnaPromjenaCijena.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnDnevnaPromjenaCijena.Name = "btnDnevnaPromjenaCijena"
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDnevnaPromjenaCijena.PressedAppearance = Appearance82
        Me.btnDnevnaPromjenaCijena.Size = New System.Drawing.Size(195, 37)
        Me.btnDnevnaPromjenaCijena.TabIndex = 29
        Me.btnDnevnaPromjenaCijena.Text = "Izvještaj promjena cijena"
        Me.btnDnevnaPromjenaCijena.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDnevnaPromjenaCijena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnMONRI
        '
        Me.btnMONRI.AllowDrop = True
        Me.btnMONRI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BackColor2 = System.Drawing.Color.DarkGray
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance81.ForeColor = System.Drawing.Color.Black
        Me.btnMONRI.Appearance = Appearance81
        Me.btnMONRI.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnMONRI.Location = New System.Drawing.Point(6, 263)
        Me.btnMONRI.Name = "btnMONRI"
        Me.btnMONRI.PopupItemKey = "TELRAVO_POPUP"
        Me.btnMONRI.PopupItemProvider = Me.UltraToolbarsManager1
        Me.btnMONRI.Size = New System.Drawing.Size(198, 38)
        Me.btnMONRI.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnMONRI.TabIndex = 639
        Me.btnMONRI.Text = "MONRI"
        Me.btnMONRI.UseMnemonic = False
        Me.btnMONRI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.LockToolbars = True
        Appearance83.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.MenuSettings.HotTrackAppearance = Appearance83
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.UltraToolbarsManager1.MenuSettings.IconAreaAppearance = Appearance66
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1666.DockedColumn = 0
        UltraToolbar1666.DockedRow = 0
        UltraToolbar1666.FloatingLocation = New System.Drawing.Point(343, 275)
        UltraToolbar1666.FloatingSize = New System.Drawing.Size(377, 66)
        UltraToolbar1666.IsMainMenuBar = True
        UltraToolbar1666.Text = "MAIN"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1666})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        ButtonTool1.SharedPropsInternal.Caption = "MONRI - POSTAVKE"
        PopupMenuTool1.SharedPropsInternal.Caption = "TELRAVO_POPUP"
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1a, ButtonTool2})
        ButtonTool2c.SharedPropsInternal.Caption = "Monri transakcije"
        PopupMenuTool1b.SharedPropsInternal.Caption = "ARTIKI_POPUP"
        PopupMenuTool1b.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1b, ButtonTool2a})
        ButtonTool1c.SharedPropsInternal.Caption = "Lista artikala"
        ButtonTool2b.SharedPropsInternal.Caption = "Cjenik artikala"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, PopupMenuTool1, ButtonTool2c, PopupMenuTool1b, ButtonTool1c, ButtonTool2b})
        Me.UltraToolbarsManager1.UseLargeImagesOnToolbar = True
        Me.UltraToolbarsManager1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.Visible = False
        '
        'btnRekapitulacijaPoArtiklimaGroup
        '
        Me.btnRekapitulacijaPoArtiklimaGroup.AcceptsFocus = False
        Appearance190.BackColor = System.Drawing.Color.White
        Appearance190.BackColor2 = System.Drawing.Color.DarkGray
        Appearance190.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance190.ForeColor = System.Drawing.Color.Black
        Appearance190.Image = CType(resources.GetObject("Appearance190.Image"), Object)
        Appearance190.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance190.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoArtiklimaGroup.Appearance = Appearance190
        Me.btnRekapitulacijaPoArtiklimaGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoArtiklimaGroup.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnRekapitulacijaPoArtiklimaGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoArtiklimaGroup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance191.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaGroup.HotTrackAppearance = Appearance191
        Me.btnRekapitulacijaPoArtiklimaGroup.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnRekapitulacijaPoArtiklimaGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoArtiklimaGroup.Location = New System.Drawing.Point(6, 100)
        Me.btnRekapitulacijaPoArtiklimaGroup.Name = "btnRekapitulacijaPoArtiklimaGroup"
        Appearance192.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaGroup.PressedAppearance = Appearance192
        Me.btnRekapitulacijaPoArtiklimaGroup.Size = New System.Drawing.Size(196, 38)
        Me.btnRekapitulacijaPoArtiklimaGroup.TabIndex = 26
        Me.btnRekapitulacijaPoArtiklimaGroup.Text = "Rekap. prodaje artikala " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- grupirano po artiklu"
        Me.btnRekapitulacijaPoArtiklimaGroup.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoArtiklimaGroup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArtiklRacuni
        '
        Me.btnArtiklRacuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance193.BackColor = System.Drawing.Color.White
        Appearance193.BackColor2 = System.Drawing.Color.DarkGray
        Appearance193.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance193.ForeColor = System.Drawing.Color.Black
        Appearance193.Image = CType(resources.GetObject("Appearance193.Image"), Object)
        Appearance193.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance193.TextHAlignAsString = "Left"
        Me.btnArtiklRacuni.Appearance = Appearance193
        Me.btnArtiklRacuni.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnArtiklRacuni.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnArtiklRacuni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArtiklRacuni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance194.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtiklRacuni.HotTrackAppearance = Appearance194
        Me.btnArtiklRacuni.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnArtiklRacuni.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnArtiklRacuni.Location = New System.Drawing.Point(6, 219)
        Me.btnArtiklRacuni.Name = "btnArtiklRacuni"
        Appearance195.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtiklRacuni.PressedAppearance = Appearance195
        Me.btnArtiklRacuni.Size = New System.Drawing.Size(195, 38)
        Me.btnArtiklRacuni.TabIndex = 12
        Me.btnArtiklRacuni.Text = "Artikli u računima  – detaljni "
        Me.btnArtiklRacuni.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArtiklRacuni.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapitulacijaPoArtiklima
        '
        Me.btnRekapitulacijaPoArtiklima.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance196.BackColor = System.Drawing.Color.White
        Appearance196.BackColor2 = System.Drawing.Color.DarkGray
        Appearance196.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance196.ForeColor = System.Drawing.Color.Black
        Appearance196.Image = CType(resources.GetObject("Appearance196.Image"), Object)
        Appearance196.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance196.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoArtiklima.Appearance = Appearance196
        Me.btnRekapitulacijaPoArtiklima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoArtiklima.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnRekapitulacijaPoArtiklima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoArtiklima.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance197.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklima.HotTrackAppearance = Appearance197
        Me.btnRekapitulacijaPoArtiklima.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapitulacijaPoArtiklima.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoArtiklima.Location = New System.Drawing.Point(6, 140)
        Me.btnRekapitulacijaPoArtiklima.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRekapitulacijaPoArtiklima.Name = "btnRekapitulacijaPoArtiklima"
        Appearance198.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklima.PressedAppearance = Appearance198
        Me.btnRekapitulacijaPoArtiklima.Size = New System.Drawing.Size(196, 39)
        Me.btnRekapitulacijaPoArtiklima.TabIndex = 2
        Me.btnRekapitulacijaPoArtiklima.Text = "Rekapitulacija prodaje artikala za skladište"
        Me.btnRekapitulacijaPoArtiklima.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoArtiklima.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapitulacijaPoArtiklimaPP
        '
        Me.btnRekapitulacijaPoArtiklimaPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance199.BackColor = System.Drawing.Color.White
        Appearance199.BackColor2 = System.Drawing.Color.DarkGray
        Appearance199.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance199.ForeColor = System.Drawing.Color.Black
        Appearance199.Image = CType(resources.GetObject("Appearance199.Image"), Object)
        Appearance199.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance199.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoArtiklimaPP.Appearance = Appearance199
        Me.btnRekapitulacijaPoArtiklimaPP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoArtiklimaPP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnRekapitulacijaPoArtiklimaPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoArtiklimaPP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance200.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaPP.HotTrackAppearance = Appearance200
        Me.btnRekapitulacijaPoArtiklimaPP.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapitulacijaPoArtiklimaPP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoArtiklimaPP.Location = New System.Drawing.Point(6, 19)
        Me.btnRekapitulacijaPoArtiklimaPP.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRekapitulacijaPoArtiklimaPP.Name = "btnRekapitulacijaPoArtiklimaPP"
        Appearance201.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoArtiklimaPP.PressedAppearance = Appearance201
        Me.btnRekapitulacijaPoArtiklimaPP.Size = New System.Drawing.Size(196, 39)
        Me.btnRekapitulacijaPoArtiklimaPP.TabIndex = 3
        Me.btnRekapitulacijaPoArtiklimaPP.Text = "Rekap. prodaje artikala za posl. prostor (F11)"
        Me.btnRekapitulacijaPoArtiklimaPP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoArtiklimaPP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnRekapitulacijaPoGrupamaArtikala
        '
        Me.btnRekapitulacijaPoGrupamaArtikala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance202.BackColor = System.Drawing.Color.White
        Appearance202.BackColor2 = System.Drawing.Color.DarkGray
        Appearance202.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance202.ForeColor = System.Drawing.Color.Black
        Appearance202.Image = CType(resources.GetObject("Appearance202.Image"), Object)
        Appearance202.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance202.TextHAlignAsString = "Left"
        Me.btnRekapitulacijaPoGrupamaArtikala.Appearance = Appearance202
        Me.btnRekapitulacijaPoGrupamaArtikala.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRekapitulacijaPoGrupamaArtikala.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnRekapitulacijaPoGrupamaArtikala.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRekapitulacijaPoGrupamaArtikala.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance203.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoGrupamaArtikala.HotTrackAppearance = Appearance203
        Me.btnRekapitulacijaPoGrupamaArtikala.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnRekapitulacijaPoGrupamaArtikala.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRekapitulacijaPoGrupamaArtikala.Location = New System.Drawing.Point(6, 59)
        Me.btnRekapitulacijaPoGrupamaArtikala.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnRekapitulacijaPoGrupamaArtikala.Name = "btnRekapitulacijaPoGrupamaArtikala"
        Appearance204.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnRekapitulacijaPoGrupamaArtikala.PressedAppearance = Appearance204
        Me.btnRekapitulacijaPoGrupamaArtikala.Size = New System.Drawing.Size(196, 39)
        Me.btnRekapitulacijaPoGrupamaArtikala.TabIndex = 4
        Me.btnRekapitulacijaPoGrupamaArtikala.Text = "Rekap. prodaje po grupama artikala"
        Me.btnRekapitulacijaPoGrupamaArtikala.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnRekapitulacijaPoGrupamaArtikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btbRUC
        '
        Me.btbRUC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance205.BackColor = System.Drawing.Color.White
        Appearance205.BackColor2 = System.Drawing.Color.DarkGray
        Appearance205.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance205.ForeColor = System.Drawing.Color.Black
        Appearance205.Image = CType(resources.GetObject("Appearance205.Image"), Object)
        Appearance205.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance205.TextHAlignAsString = "Left"
        Me.btbRUC.Appearance = Appearance205
        Me.btbRUC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btbRUC.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btbRUC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btbRUC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance206.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btbRUC.HotTrackAppearance = Appearance206
        Me.btbRUC.ImageSize = New System.Drawing.Size(22, 22)
        Me.btbRUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btbRUC.Location = New System.Drawing.Point(6, 180)
        Me.btbRUC.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btbRUC.Name = "btbRUC"
        Appearance207.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btbRUC.PressedAppearance = Appearance207
        Me.btbRUC.Size = New System.Drawing.Size(195, 38)
        Me.btbRUC.TabIndex = 8
        Me.btbRUC.Text = "RUC - RAČUNI-ARTIKLI-GRUPE"
        Me.btbRUC.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btbRUC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnArtNeuskl
        '
        Me.btnArtNeuskl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance283.BackColor = System.Drawing.Color.White
        Appearance283.BackColor2 = System.Drawing.Color.DarkGray
        Appearance283.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance283.ForeColor = System.Drawing.Color.Black
        Appearance283.Image = CType(resources.GetObject("Appearance283.Image"), Object)
        Appearance283.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance283.TextHAlignAsString = "Left"
        Me.btnArtNeuskl.Appearance = Appearance283
        Me.btnArtNeuskl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnArtNeuskl.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnArtNeuskl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArtNeuskl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance284.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtNeuskl.HotTrackAppearance = Appearance284
        Me.btnArtNeuskl.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnArtNeuskl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnArtNeuskl.Location = New System.Drawing.Point(6, 305)
        Me.btnArtNeuskl.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnArtNeuskl.Name = "btnArtNeuskl"
        Appearance285.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnArtNeuskl.PressedAppearance = Appearance285
        Me.btnArtNeuskl.Size = New System.Drawing.Size(196, 39)
        Me.btnArtNeuskl.TabIndex = 7
        Me.btnArtNeuskl.Text = "Neusklađeni artikli"
        Me.btnArtNeuskl.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnArtNeuskl.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnZaduzenja)
        Me.GroupBox6.Controls.Add(Me.btnKarticaKupca)
        Me.GroupBox6.Controls.Add(Me.btnIOS)
        Me.GroupBox6.Controls.Add(Me.btnListaDuznika)
        Me.GroupBox6.Controls.Add(Me.btnBillClose)
        Me.GroupBox6.Controls.Add(Me.btnZiro)
        Me.GroupBox6.Location = New System.Drawing.Point(837, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(169, 273)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Izvodi"
        '
        'btnZaduzenja
        '
        Me.btnZaduzenja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance208.BackColor = System.Drawing.Color.White
        Appearance208.BackColor2 = System.Drawing.Color.DarkGray
        Appearance208.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance208.ForeColor = System.Drawing.Color.Black
        Appearance208.Image = CType(resources.GetObject("Appearance208.Image"), Object)
        Appearance208.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance208.TextHAlignAsString = "Left"
        Me.btnZaduzenja.Appearance = Appearance208
        Me.btnZaduzenja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnZaduzenja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnZaduzenja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZaduzenja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance209.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZaduzenja.HotTrackAppearance = Appearance209
        Me.btnZaduzenja.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnZaduzenja.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZaduzenja.Location = New System.Drawing.Point(5, 224)
        Me.btnZaduzenja.Name = "btnZaduzenja"
        Appearance210.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZaduzenja.PressedAppearance = Appearance210
        Me.btnZaduzenja.Size = New System.Drawing.Size(157, 39)
        Me.btnZaduzenja.TabIndex = 13
        Me.btnZaduzenja.Text = "Zaduženja"
        Me.btnZaduzenja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnZaduzenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnKarticaKupca
        '
        Me.btnKarticaKupca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance211.BackColor = System.Drawing.Color.White
        Appearance211.BackColor2 = System.Drawing.Color.DarkGray
        Appearance211.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance211.ForeColor = System.Drawing.Color.Black
        Appearance211.Image = CType(resources.GetObject("Appearance211.Image"), Object)
        Appearance211.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance211.TextHAlignAsString = "Left"
        Me.btnKarticaKupca.Appearance = Appearance211
        Me.btnKarticaKupca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnKarticaKupca.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnKarticaKupca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKarticaKupca.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance212.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKarticaKupca.HotTrackAppearance = Appearance212
        Me.btnKarticaKupca.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnKarticaKupca.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnKarticaKupca.Location = New System.Drawing.Point(5, 184)
        Me.btnKarticaKupca.Name = "btnKarticaKupca"
        Appearance213.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnKarticaKupca.PressedAppearance = Appearance213
        Me.btnKarticaKupca.Size = New System.Drawing.Size(157, 39)
        Me.btnKarticaKupca.TabIndex = 12
        Me.btnKarticaKupca.Text = "Kartica kupca / dobavljača"
        Me.btnKarticaKupca.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnKarticaKupca.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIOS
        '
        Me.btnIOS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance214.BackColor = System.Drawing.Color.White
        Appearance214.BackColor2 = System.Drawing.Color.DarkGray
        Appearance214.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance214.ForeColor = System.Drawing.Color.Black
        Appearance214.Image = CType(resources.GetObject("Appearance214.Image"), Object)
        Appearance214.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance214.TextHAlignAsString = "Left"
        Me.btnIOS.Appearance = Appearance214
        Me.btnIOS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIOS.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnIOS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIOS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance215.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIOS.HotTrackAppearance = Appearance215
        Me.btnIOS.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIOS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIOS.Location = New System.Drawing.Point(5, 144)
        Me.btnIOS.Name = "btnIOS"
        Appearance216.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIOS.PressedAppearance = Appearance216
        Me.btnIOS.Size = New System.Drawing.Size(157, 39)
        Me.btnIOS.TabIndex = 11
        Me.btnIOS.Text = "IOS - Izvod otvorenih stavki"
        Me.btnIOS.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIOS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListaDuznika
        '
        Me.btnListaDuznika.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance217.BackColor = System.Drawing.Color.White
        Appearance217.BackColor2 = System.Drawing.Color.DarkGray
        Appearance217.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance217.ForeColor = System.Drawing.Color.Black
        Appearance217.Image = CType(resources.GetObject("Appearance217.Image"), Object)
        Appearance217.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance217.TextHAlignAsString = "Left"
        Me.btnListaDuznika.Appearance = Appearance217
        Me.btnListaDuznika.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListaDuznika.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnListaDuznika.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaDuznika.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance218.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListaDuznika.HotTrackAppearance = Appearance218
        Me.btnListaDuznika.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnListaDuznika.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListaDuznika.Location = New System.Drawing.Point(5, 104)
        Me.btnListaDuznika.Name = "btnListaDuznika"
        Appearance219.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListaDuznika.PressedAppearance = Appearance219
        Me.btnListaDuznika.Size = New System.Drawing.Size(157, 39)
        Me.btnListaDuznika.TabIndex = 10
        Me.btnListaDuznika.Text = "Lista dužnika"
        Me.btnListaDuznika.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListaDuznika.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBillClose
        '
        Me.btnBillClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance220.BackColor = System.Drawing.Color.White
        Appearance220.BackColor2 = System.Drawing.Color.DarkGray
        Appearance220.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance220.ForeColor = System.Drawing.Color.Black
        Appearance220.Image = CType(resources.GetObject("Appearance220.Image"), Object)
        Appearance220.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance220.TextHAlignAsString = "Left"
        Me.btnBillClose.Appearance = Appearance220
        Me.btnBillClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBillClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnBillClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBillClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance221.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBillClose.HotTrackAppearance = Appearance221
        Me.btnBillClose.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnBillClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBillClose.Location = New System.Drawing.Point(5, 24)
        Me.btnBillClose.Name = "btnBillClose"
        Appearance222.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBillClose.PressedAppearance = Appearance222
        Me.btnBillClose.Size = New System.Drawing.Size(157, 39)
        Me.btnBillClose.TabIndex = 8
        Me.btnBillClose.Text = "Zatvaranje računa"
        Me.btnBillClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBillClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnZiro
        '
        Me.btnZiro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance223.BackColor = System.Drawing.Color.White
        Appearance223.BackColor2 = System.Drawing.Color.DarkGray
        Appearance223.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance223.ForeColor = System.Drawing.Color.Black
        Appearance223.Image = CType(resources.GetObject("Appearance223.Image"), Object)
        Appearance223.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance223.TextHAlignAsString = "Left"
        Me.btnZiro.Appearance = Appearance223
        Me.btnZiro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnZiro.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnZiro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnZiro.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance224.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZiro.HotTrackAppearance = Appearance224
        Me.btnZiro.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnZiro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZiro.Location = New System.Drawing.Point(5, 64)
        Me.btnZiro.Name = "btnZiro"
        Appearance225.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnZiro.PressedAppearance = Appearance225
        Me.btnZiro.Size = New System.Drawing.Size(157, 39)
        Me.btnZiro.TabIndex = 9
        Me.btnZiro.Text = "Banka uplate / isplate"
        Me.btnZiro.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnZiro.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnGroupSkladRekapitulacija)
        Me.GroupBox5.Controls.Add(Me.btnBILLS_HZZO)
        Me.GroupBox5.Controls.Add(Me.btnUtrsciIzvjestaj_DB_REGISTERED)
        Me.GroupBox5.Controls.Add(Me.btnRecepti)
        Me.GroupBox5.Controls.Add(Me.btnDnevniBlagajnickiIzvjestaj_DB_REGISTERED)
        Me.GroupBox5.Controls.Add(Me.btnDnevniBlagajnickiIzvjestaj)
        Me.GroupBox5.Controls.Add(Me.btnRacuniPoNacPlacanjaByDay)
        Me.GroupBox5.Controls.Add(Me.btnProdajaPoMjesecima)
        Me.GroupBox5.Controls.Add(Me.btnRekapAvansa)
        Me.GroupBox5.Controls.Add(Me.btnRacuniPoNacPlacanja)
        Me.GroupBox5.Controls.Add(Me.UltraButton2)
        Me.GroupBox5.Controls.Add(Me.btnRekap_R1)
        Me.GroupBox5.Controls.Add(Me.btnProdajaPoDanima)
        Me.GroupBox5.Controls.Add(Me.btnRekapUtrzak)
        Me.GroupBox5.Location = New System.Drawing.Point(414, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 621)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Izvještaji računi"
        '
        'btnGroupSkladRekapitulacija
        '
        Me.btnGroupSkladRekapitulacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance1.TextHAlignAsString = "Left"
        Me.btnGroupSkladRekapitulacija.Appearance = Appearance1
        Me.btnGroupSkladRekapitulacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGroupSkladRekapitulacija.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnGroupSkladRekapitulacija.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGroupSkladRekapitulacija.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGroupSkladRekapitulacija.HotTrackAppearance = Appearance2
        Me.btnGroupSkladRekapitulacija.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnGroupSkladRekapitulacija.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGroupSkladRekapitulacija.Location = New System.Drawing.Point(4, 578)
        Me.btnGroupSkladRekapitulacija.Name = "btnGroupSkladRekapitulacija"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGroupSkladRekapitulacija.PressedAppearance = Appearance3
        Me.btnGroupSkladRekapitulacija.Size = New System.Drawing.Size(195, 38)
        Me.btnGroupSkladRekapitulacija.TabIndex = 28
        Me.btnGroupSkladRekapitulacija.Text = "Rekap.  ulaza / izlaza  za registrirane baze"
        Me.btnGroupSkladRekapitulacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGroupSkladRekapitulacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBILLS_HZZO
        '
        Me.btnBILLS_HZZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance229.BackColor = System.Drawing.Color.White
        Appearance229.BackColor2 = System.Drawing.Color.DarkGray
        Appearance229.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance229.ForeColor = System.Drawing.Color.Black
        Appearance229.Image = CType(resources.GetObject("Appearance229.Image"), Object)
        Appearance229.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance229.TextHAlignAsString = "Left"
        Me.btnBILLS_HZZO.Appearance = Appearance229
        Me.btnBILLS_HZZO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBILLS_HZZO.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnBILLS_HZZO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBILLS_HZZO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance230.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBILLS_HZZO.HotTrackAppearance = Appearance230
        Me.btnBILLS_HZZO.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnBILLS_HZZO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBILLS_HZZO.Location = New System.Drawing.Point(4, 460)
        Me.btnBILLS_HZZO.Name = "btnBILLS_HZZO"
        Appearance231.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBILLS_HZZO.PressedAppearance = Appearance231
        Me.btnBILLS_HZZO.Size = New System.Drawing.Size(195, 38)
        Me.btnBILLS_HZZO.TabIndex = 27
        Me.btnBILLS_HZZO.Text = "Rekapitulacija računa po HZZO nacinu placanja"
        Me.btnBILLS_HZZO.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBILLS_HZZO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnUtrsciIzvjestaj_DB_REGISTERED
        '
        Me.btnUtrsciIzvjestaj_DB_REGISTERED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)

    End Sub
End Class
