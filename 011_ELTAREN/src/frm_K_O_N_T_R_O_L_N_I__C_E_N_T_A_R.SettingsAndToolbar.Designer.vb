Partial Class frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_K_O_N_T_R_O_L_N_I__C_E_N_T_A_R))
        Dim Appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance214 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance0 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MAIN")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_POSTAVKE")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MONRI_POPUP")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_POSTAVKE")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_TRANSAKCIJE")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MONRI_TRANSAKCIJE")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ALATI_POPUP")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_ETIKETE")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_DEKLARACIJE")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_VAGA_METTLER_TOLEDO")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_VAGA_METTLER_TOLEDO_BPLUS_BTOUCH")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_ETIKETE")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_DEKLARACIJE")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_VAGA_METTLER_TOLEDO")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALATI_VAGA_METTLER_TOLEDO_BPLUS_BTOUCH")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FISKALIZACIJA")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS_MP")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS2_SETTINGS")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS1_UNSIGNED")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS2_UNSEND")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS2_KPD")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS_MP")
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS1_UNSIGNED")
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS2_UNSEND")
        Dim ButtonTool42 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS2_STATUS")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS2_KPD")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FIS2_SETTINGS")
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
        '
        'btnPrimke
        '
        Me.btnPrimke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrimke.Location = New System.Drawing.Point(4, 21)
        Me.btnPrimke.Name = "btnPrimke"
        Appearance213.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPrimke.PressedAppearance = Appearance213
        Me.btnPrimke.Size = New System.Drawing.Size(148, 39)
        Me.btnPrimke.TabIndex = 0
        Me.btnPrimke.Text = "Primke - kalkulacije"
        Me.btnPrimke.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPrimke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnStanjeSkladistaNoNabPrice
        '
        Me.btnStanjeSkladistaNoNabPrice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance214.BackColor = System.Drawing.Color.White
        Appearance214.BackColor2 = System.Drawing.Color.DarkGray
        Appearance214.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance214.ForeColor = System.Drawing.Color.Black
        Appearance214.Image = CType(resources.GetObject("Appearance123.Image"), Object)
        Appearance214.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance214.TextHAlignAsString = "Left"
        Me.btnStanjeSkladistaNoNabPrice.Appearance = Appearance214
        Me.btnStanjeSkladistaNoNabPrice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnStanjeSkladistaNoNabPrice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnStanjeSkladistaNoNabPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStanjeSkladistaNoNabPrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance0.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladistaNoNabPrice.HotTrackAppearance = Appearance0
        Me.btnStanjeSkladistaNoNabPrice.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnStanjeSkladistaNoNabPrice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnStanjeSkladistaNoNabPrice.Location = New System.Drawing.Point(4, 226)
        Me.btnStanjeSkladistaNoNabPrice.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnStanjeSkladistaNoNabPrice.Name = "btnStanjeSkladistaNoNabPrice"
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnStanjeSkladistaNoNabPrice.PressedAppearance = Appearance1
        Me.btnStanjeSkladistaNoNabPrice.Size = New System.Drawing.Size(148, 39)
        Me.btnStanjeSkladistaNoNabPrice.TabIndex = 24
        Me.btnStanjeSkladistaNoNabPrice.Text = "Stanje skladišta"
        Me.btnStanjeSkladistaNoNabPrice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStanjeSkladistaNoNabPrice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnFiskalitacija)
        Me.GroupBox3.Controls.Add(Me.btnFIS)
        Me.GroupBox3.Controls.Add(Me.btnALATI)
        Me.GroupBox3.Controls.Add(Me.btnMONRI)
        Me.GroupBox3.Controls.Add(Me.btnVaga)
        Me.GroupBox3.Controls.Add(Me.btnOFFER)
        Me.GroupBox3.Controls.Add(Me.btnA4)
        Me.GroupBox3.Controls.Add(Me.btnOdrzavanje)
        Me.GroupBox3.Controls.Add(Me.btnADMIN_POS_PRINTER)
        Me.GroupBox3.Controls.Add(Me.btnLicenca)
        Me.GroupBox3.Controls.Add(Me.btnSystemSetings)
        Me.GroupBox3.Controls.Add(Me.btnSetingsFiskalizacija)
        Me.GroupBox3.Controls.Add(Me.btnLokalnePostavke)
        Me.GroupBox3.Location = New System.Drawing.Point(801, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(175, 566)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Postavke"
        '
        'btnFiskalitacija
        '
        Me.btnFiskalitacija.AllowDrop = True
        Me.btnFiskalitacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.DarkGray
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.btnFiskalitacija.Appearance = Appearance2
        Me.btnFiskalitacija.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnFiskalitacija.Location = New System.Drawing.Point(7, 295)
        Me.btnFiskalitacija.Name = "btnFiskalitacija"
        Me.btnFiskalitacija.PopupItemKey = "FISKALIZACIJA"
        Me.btnFiskalitacija.PopupItemProvider = Me.UltraToolbarsManager1
        Me.btnFiskalitacija.Size = New System.Drawing.Size(163, 38)
        Me.btnFiskalitacija.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnFiskalitacija.TabIndex = 637
        Me.btnFiskalitacija.Text = "FISKALIZACIJA"
        Me.btnFiskalitacija.UseMnemonic = False
        Me.btnFiskalitacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.LockToolbars = True
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.MenuSettings.HotTrackAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.UltraToolbarsManager1.MenuSettings.IconAreaAppearance = Appearance4
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(343, 275)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(377, 66)
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.Text = "MAIN"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        ButtonTool22.SharedPropsInternal.Caption = "Monri postavke"
        PopupMenuTool4.SharedPropsInternal.Caption = "MONRI_POPUP"
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool23, ButtonTool24})
        ButtonTool25.SharedPropsInternal.Caption = "Monri transakcije"
        PopupMenuTool6.SharedPropsInternal.Caption = "ALATI_POPUP"
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool26, ButtonTool27, ButtonTool28, ButtonTool29})
        ButtonTool30.SharedPropsInternal.Caption = "ETIKETE"
        ButtonTool31.SharedPropsInternal.Caption = "DEKLARACIJE"
        ButtonTool32.SharedPropsInternal.Caption = "VAGA METTLER TOLEDO -  bPro - Izvoz artikala za vagu"
        ButtonTool33.SharedPropsInternal.Caption = "VAGA METTLER TOLEDO -  bPlus -  bTouch  - Izvoz artikala za vagu"
        PopupMenuTool7.SharedPropsInternal.Caption = "FISKALIZACIJA_POPUP"
        PopupMenuTool7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool34, ButtonTool35, ButtonTool36, ButtonTool37, ButtonTool38})
        ButtonTool39.SharedPropsInternal.Caption = "FISKALIZACIJA 1 - Postavke MALOPRODAJA"
        ButtonTool40.SharedPropsInternal.Caption = "FISKALIZACIJA 1 - Lista nepotpisanih računa"
        ButtonTool41.SharedPropsInternal.Caption = "FISKALIZACIJA 2 - Lista neposlanih eRačuna"
        ButtonTool42.SharedPropsInternal.Caption = "FISKALIZACIJA 2 - Učitavanje statusa dostave"
        ButtonTool43.SharedPropsInternal.Caption = "FISKALIZACIJA 2 - Grupno dodjeljivanje šifre KPD-a artiklima"
        ButtonTool44.SharedPropsInternal.Caption = "FISKALIZACIJA 2 - Postavke "
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool22, PopupMenuTool4, ButtonTool25, PopupMenuTool6, ButtonTool30, ButtonTool31, ButtonTool32, ButtonTool33, PopupMenuTool7, ButtonTool39, ButtonTool40, ButtonTool41, ButtonTool42, ButtonTool43, ButtonTool44})
        Me.UltraToolbarsManager1.UseLargeImagesOnToolbar = True
        Me.UltraToolbarsManager1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.Visible = False
        '
        'btnFIS
        '
        Me.btnFIS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.DarkGray
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Black
        Appearance5.Image = CType(resources.GetObject("Appearance126.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance5.TextHAlignAsString = "Left"
        Me.btnFIS.Appearance = Appearance5
        Me.btnFIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFIS.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnFIS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFIS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFIS.HotTrackAppearance = Appearance6
        Me.btnFIS.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnFIS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFIS.Location = New System.Drawing.Point(7, 418)
        Me.btnFIS.Name = "btnFIS"
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFIS.PressedAppearance = Appearance7
        Me.btnFIS.Size = New System.Drawing.Size(161, 38)
        Me.btnFIS.TabIndex = 636
        Me.btnFIS.Text = "FIS"
        Me.btnFIS.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFIS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnALATI
        '
        Me.btnALATI.AllowDrop = True
        Me.btnALATI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.DarkGray
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.Black
        Me.btnALATI.Appearance = Appearance8
        Me.btnALATI.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnALATI.Location = New System.Drawing.Point(7, 336)
        Me.btnALATI.Name = "btnALATI"
        Me.btnALATI.PopupItemKey = "ALATI_POPUP"
        Me.btnALATI.PopupItemProvider = Me.UltraToolbarsManager1
        Me.btnALATI.Size = New System.Drawing.Size(163, 38)
        Me.btnALATI.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnALATI.TabIndex = 635
        Me.btnALATI.Text = "ALATI"
        Me.btnALATI.UseMnemonic = False
        Me.btnALATI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnMONRI
        '
        Me.btnMONRI.AllowDrop = True
        Me.btnMONRI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.DarkGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.btnMONRI.Appearance = Appearance9
        Me.btnMONRI.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.btnMONRI.Location = New System.Drawing.Point(7, 376)
        Me.btnMONRI.Name = "btnMONRI"
        Me.btnMONRI.PopupItemKey = "MONRI_POPUP"
        Me.btnMONRI.PopupItemProvider = Me.UltraToolbarsManager1
        Me.btnMONRI.Size = New System.Drawing.Size(163, 38)
        Me.btnMONRI.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.btnMONRI.TabIndex = 634
        Me.btnMONRI.Text = "MONRI"
        Me.btnMONRI.UseMnemonic = False
        Me.btnMONRI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnVaga
        '
        Me.btnVaga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.Image = CType(resources.GetObject("Appearance134.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance10.TextHAlignAsString = "Left"
        Me.btnVaga.Appearance = Appearance10
        Me.btnVaga.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnVaga.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnVaga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVaga.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnVaga.HotTrackAppearance = Appearance11
        Me.btnVaga.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnVaga.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnVaga.Location = New System.Drawing.Point(7, 216)
        Me.btnVaga.Name = "btnVaga"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnVaga.PressedAppearance = Appearance12
        Me.btnVaga.Size = New System.Drawing.Size(163, 38)
        Me.btnVaga.TabIndex = 12
        Me.btnVaga.Text = "POSTAVKE VAGE"
        Me.btnVaga.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnVaga.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnOFFER
        '
        Me.btnOFFER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Black
        Appearance13.Image = CType(resources.GetObject("Appearance137.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance13.TextHAlignAsString = "Left"
        Me.btnOFFER.Appearance = Appearance13
        Me.btnOFFER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOFFER.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnOFFER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOFFER.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOFFER.HotTrackAppearance = Appearance14
        Me.btnOFFER.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnOFFER.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOFFER.Location = New System.Drawing.Point(7, 138)
        Me.btnOFFER.Name = "btnOFFER"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOFFER.PressedAppearance = Appearance15
        Me.btnOFFER.Size = New System.Drawing.Size(163, 38)
        Me.btnOFFER.TabIndex = 11
        Me.btnOFFER.Text = "SISTEMSKE POSTAVKE - PONUDA"
        Me.btnOFFER.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOFFER.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnA4
        '
        Me.btnA4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.Black
        Appearance16.Image = CType(resources.GetObject("Appearance140.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance16.TextHAlignAsString = "Left"
        Me.btnA4.Appearance = Appearance16
        Me.btnA4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnA4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnA4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnA4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnA4.HotTrackAppearance = Appearance17
        Me.btnA4.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnA4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnA4.Location = New System.Drawing.Point(7, 99)
        Me.btnA4.Name = "btnA4"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnA4.PressedAppearance = Appearance18
        Me.btnA4.Size = New System.Drawing.Size(163, 38)
        Me.btnA4.TabIndex = 3
        Me.btnA4.Text = "SISTEMSKE POSTAVKE -  A4 RAČUN"
        Me.btnA4.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnA4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnOdrzavanje
        '
        Me.btnOdrzavanje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.Black
        Appearance19.Image = CType(resources.GetObject("Appearance143.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance19.TextHAlignAsString = "Left"
        Me.btnOdrzavanje.Appearance = Appearance19
        Me.btnOdrzavanje.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOdrzavanje.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnOdrzavanje.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOdrzavanje.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOdrzavanje.HotTrackAppearance = Appearance20
        Me.btnOdrzavanje.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnOdrzavanje.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOdrzavanje.Location = New System.Drawing.Point(7, 498)
        Me.btnOdrzavanje.Name = "btnOdrzavanje"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOdrzavanje.PressedAppearance = Appearance21
        Me.btnOdrzavanje.Size = New System.Drawing.Size(163, 38)
        Me.btnOdrzavanje.TabIndex = 10
        Me.btnOdrzavanje.Text = "ODRŽAVANJE PRODUX SUSTAVA"
        Me.btnOdrzavanje.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOdrzavanje.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnADMIN_POS_PRINTER
        '
        Me.btnADMIN_POS_PRINTER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.Image = CType(resources.GetObject("Appearance146.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance22.TextHAlignAsString = "Left"
        Me.btnADMIN_POS_PRINTER.Appearance = Appearance22
        Me.btnADMIN_POS_PRINTER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnADMIN_POS_PRINTER.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnADMIN_POS_PRINTER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnADMIN_POS_PRINTER.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnADMIN_POS_PRINTER.HotTrackAppearance = Appearance23
        Me.btnADMIN_POS_PRINTER.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnADMIN_POS_PRINTER.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnADMIN_POS_PRINTER.Location = New System.Drawing.Point(7, 177)
        Me.btnADMIN_POS_PRINTER.Name = "btnADMIN_POS_PRINTER"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnADMIN_POS_PRINTER.PressedAppearance = Appearance24
        Me.btnADMIN_POS_PRINTER.Size = New System.Drawing.Size(163, 38)
        Me.btnADMIN_POS_PRINTER.TabIndex = 4
        Me.btnADMIN_POS_PRINTER.Text = "POSTAVKE PRINTERA - POS"
        Me.btnADMIN_POS_PRINTER.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnADMIN_POS_PRINTER.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLicenca
        '
        Me.btnLicenca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.Color.Black
        Appearance25.Image = CType(resources.GetObject("Appearance152.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance25.TextHAlignAsString = "Left"
        Me.btnLicenca.Appearance = Appearance25
        Me.btnLicenca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLicenca.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnLicenca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLicenca.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLicenca.HotTrackAppearance = Appearance26
        Me.btnLicenca.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnLicenca.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLicenca.Location = New System.Drawing.Point(7, 458)
        Me.btnLicenca.Name = "btnLicenca"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLicenca.PressedAppearance = Appearance27
        Me.btnLicenca.Size = New System.Drawing.Size(161, 38)
        Me.btnLicenca.TabIndex = 6
        Me.btnLicenca.Text = "LICENCA"
        Me.btnLicenca.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnLicenca.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSystemSetings
        '
        Me.btnSystemSetings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.Black
        Appearance28.Image = CType(resources.GetObject("Appearance155.Image"), Object)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance28.TextHAlignAsString = "Left"
        Me.btnSystemSetings.Appearance = Appearance28
        Me.btnSystemSetings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSystemSetings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSystemSetings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSystemSetings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSystemSetings.HotTrackAppearance = Appearance29
        Me.btnSystemSetings.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnSystemSetings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSystemSetings.Location = New System.Drawing.Point(7, 60)
        Me.btnSystemSetings.Name = "btnSystemSetings"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSystemSetings.PressedAppearance = Appearance30
        Me.btnSystemSetings.Size = New System.Drawing.Size(163, 38)
        Me.btnSystemSetings.TabIndex = 2
        Me.btnSystemSetings.Text = "SISTEMSKE POSTAVKE - ISPIS POS RAČUNA"
        Me.btnSystemSetings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSystemSetings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnSetingsFiskalizacija
        '
        Me.btnSetingsFiskalizacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.Black
        Appearance31.Image = CType(resources.GetObject("Appearance158.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance31.TextHAlignAsString = "Left"
        Me.btnSetingsFiskalizacija.Appearance = Appearance31
        Me.btnSetingsFiskalizacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSetingsFiskalizacija.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnSetingsFiskalizacija.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetingsFiskalizacija.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSetingsFiskalizacija.HotTrackAppearance = Appearance32
        Me.btnSetingsFiskalizacija.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnSetingsFiskalizacija.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSetingsFiskalizacija.Location = New System.Drawing.Point(7, 21)
        Me.btnSetingsFiskalizacija.Name = "btnSetingsFiskalizacija"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSetingsFiskalizacija.PressedAppearance = Appearance33
        Me.btnSetingsFiskalizacija.Size = New System.Drawing.Size(163, 38)
        Me.btnSetingsFiskalizacija.TabIndex = 0
        Me.btnSetingsFiskalizacija.Text = "SISTEMSKE POSTAVKE - MALOPRODAJA"
        Me.btnSetingsFiskalizacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSetingsFiskalizacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLokalnePostavke
        '
        Me.btnLokalnePostavke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.ForeColor = System.Drawing.Color.Black
        Appearance34.Image = CType(resources.GetObject("Appearance161.Image"), Object)
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance34.TextHAlignAsString = "Left"
        Me.btnLokalnePostavke.Appearance = Appearance34
        Me.btnLokalnePostavke.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLokalnePostavke.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnLokalnePostavke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLokalnePostavke.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLokalnePostavke.HotTrackAppearance = Appearance35
        Me.btnLokalnePostavke.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnLokalnePostavke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLokalnePostavke.Location = New System.Drawing.Point(7, 255)
        Me.btnLokalnePostavke.Name = "btnLokalnePostavke"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLokalnePostavke.PressedAppearance = Appearance36
        Me.btnLokalnePostavke.Size = New System.Drawing.Size(163, 38)
        Me.btnLokalnePostavke.TabIndex = 5
        Me.btnLokalnePostavke.Text = "LOKALNE POSTAVKE -  FINANCIJE"
        Me.btnLokalnePostavke.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnLokalnePostavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnNU)
        Me.GroupBox2.Controls.Add(Me.btnPP)
        Me.GroupBox2.Controls.Add(Me.btnTaxes)
        Me.GroupBox2.Controls.Add(Me.btnHelp)
        Me.GroupBox2.Controls.Add(Me.btnArtikli)
        Me.GroupBox2.Controls.Add(Me.btnGrupeArtikala)
        Me.GroupBox2.Controls.Add(Me.btnNaciniPlacanja)
        Me.GroupBox2.Controls.Add(Me.btnBackup_DB)
        Me.GroupBox2.Controls.Add(Me.btnKorisnici)
        Me.GroupBox2.Controls.Add(Me.btnKontakti)
        Me.GroupBox2.Controls.Add(Me.btnFirme)
        Me.GroupBox2.Controls.Add(Me.btnGrupeArtikalaTouch)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(154, 566)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Šifrarnici"
        '
        'btnNU
        '
        Me.btnNU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.Image = CType(resources.GetObject("Appearance164.Image"), Object)
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance37.TextHAlignAsString = "Left"
        Me.btnNU.Appearance = Appearance37
        Me.btnNU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnNU.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnNU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnNU.HotTrackAppearance = Appearance38
        Me.btnNU.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnNU.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnNU.Location = New System.Drawing.Point(6, 372)
        Me.btnNU.Name = "btnNU"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnNU.PressedAppearance = Appearance39
        Me.btnNU.Size = New System.Drawing.Size(140, 38)
        Me.btnNU.TabIndex = 8
        Me.btnNU.Text = "NAPLATNI UREĐAJI"
        Me.btnNU.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnNU.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnPP
        '
        Me.btnPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.DarkGray
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.Color.Black
        Appearance40.Image = CType(resources.GetObject("Appearance167.Image"), Object)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance40.TextHAlignAsString = "Left"
        Me.btnPP.Appearance = Appearance40
        Me.btnPP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPP.HotTrackAppearance = Appearance41
        Me.btnPP.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnPP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPP.Location = New System.Drawing.Point(6, 333)
        Me.btnPP.Name = "btnPP"
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPP.PressedAppearance = Appearance42
        Me.btnPP.Size = New System.Drawing.Size(140, 38)
        Me.btnPP.TabIndex = 7
        Me.btnPP.Text = "POSLOVNI PROSTORI"
        Me.btnPP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnTaxes
        '
        Me.btnTaxes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BackColor2 = System.Drawing.Color.DarkGray
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.ForeColor = System.Drawing.Color.Black
        Appearance43.Image = CType(resources.GetObject("Appearance170.Image"), Object)
        Appearance43.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance43.TextHAlignAsString = "Left"
        Me.btnTaxes.Appearance = Appearance43
        Me.btnTaxes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnTaxes.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnTaxes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTaxes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    End Sub

End Class
