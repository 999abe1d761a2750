<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main_RadniNaloziOperacije
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main_RadniNaloziOperacije))
        Dim UltraExplorerBarItem14 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem15 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem16 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem17 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBar1_NavigationOverflowButtonAreaAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblNet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tlsNet = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._frm_Main_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_Main_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_Main_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frm_Main_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.exBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.GripMargin = New System.Windows.Forms.Padding(22)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblNet, Me.tlsNet, Me.lblUser, Me.tslUser, Me.ToolStripStatusLabel3, Me.tslServer, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 622)
        Me.StatusStrip1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(864, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblNet
        '
        Me.lblNet.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblNet.ForeColor = System.Drawing.Color.White
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(68, 17)
        Me.lblNet.Text = "Status veze:"
        '
        'tlsNet
        '
        Me.tlsNet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tlsNet.ForeColor = System.Drawing.Color.White
        Me.tlsNet.Name = "tlsNet"
        Me.tlsNet.Size = New System.Drawing.Size(53, 17)
        Me.tlsNet.Text = "Spojeno"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(59, 17)
        Me.lblUser.Text = "   Korisnik: "
        '
        'tslUser
        '
        Me.tslUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslUser.ForeColor = System.Drawing.Color.White
        Me.tslUser.Name = "tslUser"
        Me.tslUser.Size = New System.Drawing.Size(12, 17)
        Me.tslUser.Text = "-"
        Me.tslUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel3.Text = "server:"
        '
        'tslServer
        '
        Me.tslServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslServer.ForeColor = System.Drawing.Color.White
        Me.tslServer.Name = "tslServer"
        Me.tslServer.Size = New System.Drawing.Size(12, 17)
        Me.tslServer.Text = "-"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(431, 17)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Primjer Softver"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(72, 17)
        Me.ToolStripStatusLabel6.Text = "Copyright:"
        Me.ToolStripStatusLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripStatusLabel6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(98, 17)
        Me.ToolStripStatusLabel2.Text = "Primjer Softver"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_frm_Main_Toolbars_Dock_Area_Right
        '
        Me._frm_Main_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frm_Main_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(864, 0)
        Me._frm_Main_Toolbars_Dock_Area_Right.Name = "_frm_Main_Toolbars_Dock_Area_Right"
        Me._frm_Main_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 644)
        '
        '_frm_Main_Toolbars_Dock_Area_Left
        '
        Me._frm_Main_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frm_Main_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frm_Main_Toolbars_Dock_Area_Left.Name = "_frm_Main_Toolbars_Dock_Area_Left"
        Me._frm_Main_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 644)
        '
        '_frm_Main_Toolbars_Dock_Area_Bottom
        '
        Me._frm_Main_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frm_Main_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 644)
        Me._frm_Main_Toolbars_Dock_Area_Bottom.Name = "_frm_Main_Toolbars_Dock_Area_Bottom"
        Me._frm_Main_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(864, 0)
        '
        '_frm_Main_Toolbars_Dock_Area_Top
        '
        Me._frm_Main_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frm_Main_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frm_Main_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frm_Main_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frm_Main_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frm_Main_Toolbars_Dock_Area_Top.Name = "_frm_Main_Toolbars_Dock_Area_Top"
        Me._frm_Main_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(864, 0)
        '
        'exBar
        '
        Me.exBar.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[True]
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(104, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(202, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.exBar.Appearance = Appearance1
        Me.exBar.ColumnSpacing = 10
        Me.exBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.exBar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UltraExplorerBarItem1.Key = "SERVICE_ORDERS"
        Appearance2.Image = My.Resources.Resources.RadniNalozi
        UltraExplorerBarItem1.Settings.AppearancesSmall.Appearance = Appearance2
        UltraExplorerBarItem1.Text = "Nalozi"
        UltraExplorerBarItem1.ToolTipText = "Nalozi"
        UltraExplorerBarItem2.Key = "OPERATIONS"
        Appearance3.Image = My.Resources.Resources.OPERACIJE
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance3
        UltraExplorerBarItem2.Text = "Operacije"
        UltraExplorerBarItem3.Key = "CHECK_IN_OUT"
        Appearance4.Image = My.Resources.Resources.Ulaz_Izlaz_48x48
        UltraExplorerBarItem3.Settings.AppearancesSmall.Appearance = Appearance4
        UltraExplorerBarItem3.Text = "Prijave / Odjave"
        UltraExplorerBarItem4.Key = "UPITI"
        Appearance5.Image = My.Resources.Resources.BAR_UPITI
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance5
        UltraExplorerBarItem4.Text = "Upiti"
        UltraExplorerBarItem5.Key = "OFFER_LIST"
        Appearance6.Image = My.Resources.Resources.Ponude
        UltraExplorerBarItem5.Settings.AppearancesLarge.Appearance = Appearance6
        UltraExplorerBarItem5.Text = "Ponude"
        UltraExplorerBarItem5.ToolTipText = "Ponude"
        UltraExplorerBarItem6.Key = "BILLS"
        Appearance7.Image = My.Resources.Resources.Racuni
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance7
        UltraExplorerBarItem6.Text = "Računi"
        UltraExplorerBarItem6.ToolTipText = "Računi"
        UltraExplorerBarItem7.Key = "VOZILA"
        Appearance8.Image = My.Resources.Resources.CAR
        UltraExplorerBarItem7.Settings.AppearancesLarge.Appearance = Appearance8
        UltraExplorerBarItem7.Text = "Vozila"
        UltraExplorerBarItem7.Visible = False
        UltraExplorerBarItem8.Key = "ARTIKLI"
        Appearance9.Image = My.Resources.Resources.ARTICALS_TB
        UltraExplorerBarItem8.Settings.AppearancesSmall.Appearance = Appearance9
        UltraExplorerBarItem8.Text = "Artikli"
        UltraExplorerBarItem9.Key = "NEW_SERVICE_ORDER"
        Appearance10.Image = My.Resources.Resources.RadniNalg_NEW
        UltraExplorerBarItem9.Settings.AppearancesSmall.Appearance = Appearance10
        UltraExplorerBarItem9.Text = "Novi nalog"
        UltraExplorerBarItem9.ToolTipText = "Novi nalog"
        UltraExplorerBarItem10.Key = "NEW_BILL"
        Appearance11.Image = My.Resources.Resources.Racun_NEW
        UltraExplorerBarItem10.Settings.AppearancesSmall.Appearance = Appearance11
        UltraExplorerBarItem10.Text = "Novi račun"
        UltraExplorerBarItem10.ToolTipText = "Novi račun"
        UltraExplorerBarItem11.Key = "ALATI"
        Appearance12.Image = My.Resources.Resources.ALATI
        UltraExplorerBarItem11.Settings.AppearancesSmall.Appearance = Appearance12
        UltraExplorerBarItem11.Text = "Alati"
        UltraExplorerBarItem12.Key = "FIND"
        Appearance13.Image = My.Resources.Resources.Search_48x48
        UltraExplorerBarItem12.Settings.AppearancesSmall.Appearance = Appearance13
        UltraExplorerBarItem12.Text = "Brza pretraga"
        UltraExplorerBarItem12.ToolTipText = "Brza pretraga"
        UltraExplorerBarItem13.Key = "IZVJESTAJI"
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        UltraExplorerBarItem13.Settings.AppearancesSmall.Appearance = Appearance14
        UltraExplorerBarItem13.Text = "Izvještaji"
        UltraExplorerBarItem13.ToolTipText = "Izvještaji"
        UltraExplorerBarItem14.Key = "ADMIN"
        Appearance15.Image = My.Resources.Resources.ADMIN
        UltraExplorerBarItem14.Settings.AppearancesSmall.Appearance = Appearance15
        UltraExplorerBarItem14.Text = "Administracija"
        UltraExplorerBarItem15.Key = "IZLAZ"
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        UltraExplorerBarItem15.Settings.AppearancesSmall.Appearance = Appearance16
        UltraExplorerBarItem15.Text = "Izlaz"
        UltraExplorerBarItem15.ToolTipText = "Izlaz"
        UltraExplorerBarItem16.Key = "POMOC"
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        UltraExplorerBarItem16.Settings.AppearancesSmall.Appearance = Appearance17
        UltraExplorerBarItem16.Text = "Pomoć"
        UltraExplorerBarItem16.ToolTipText = "Pomoć"
        UltraExplorerBarItem17.Key = "O_PROGRAMU"
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        UltraExplorerBarItem17.Settings.AppearancesSmall.Appearance = Appearance18
        UltraExplorerBarItem17.Text = "O programu"
        UltraExplorerBarItem17.ToolTipText = "O programu"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3, UltraExplorerBarItem4, UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10, UltraExplorerBarItem11, UltraExplorerBarItem12, UltraExplorerBarItem13, UltraExplorerBarItem14, UltraExplorerBarItem15, UltraExplorerBarItem16, UltraExplorerBarItem17})
        UltraExplorerBarGroup1.Key = "ALATNATRAKA"
        UltraExplorerBarGroup1.Text = "ALATNA TRAKA"
        Me.exBar.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1})
        Me.exBar.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance19.ForeColor = System.Drawing.Color.White
        Me.exBar.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance19
        Me.exBar.GroupSettings.HeaderVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.exBar.GroupSettings.ItemAreaInnerMargins.Top = 2
        Me.exBar.GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.[True]
        Me.exBar.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ListView
        Me.exBar.GroupSpacing = 40
        Me.exBar.ImageSizeLarge = New System.Drawing.Size(48, 48)
        Me.exBar.ImageSizeSmall = New System.Drawing.Size(48, 48)
        Me.exBar.ItemSettings.AllowDragCopy = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.Disallow
        Me.exBar.ItemSettings.AllowDragMove = Infragistics.Win.UltraWinExplorerBar.ItemDragStyle.Disallow
        Me.exBar.ItemSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Appearance20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.exBar.ItemSettings.AppearancesLarge.HotTrackAppearance = Appearance20
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.exBar.ItemSettings.AppearancesSmall.Appearance = Appearance21
        Me.exBar.ItemSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.exBar.ItemSettings.HotTrackStyle = Infragistics.Win.UltraWinExplorerBar.ItemHotTrackStyle.Underline
        Me.exBar.Location = New System.Drawing.Point(0, 0)
        Me.exBar.Name = "exBar"
        UltraExplorerBar1_NavigationOverflowButtonAreaAppearance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.exBar.NavigationOverflowButtonAreaAppearance = UltraExplorerBar1_NavigationOverflowButtonAreaAppearance
        Me.exBar.Padding = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        UltraScrollBarLook1.Appearance = Appearance22
        Me.exBar.ScrollBarLook = UltraScrollBarLook1
        Me.exBar.ShowDefaultContextMenu = False
        Me.exBar.Size = New System.Drawing.Size(143, 622)
        Me.exBar.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.Listbar
        Me.exBar.TabIndex = 13
        Me.exBar.TabStop = False
        Me.exBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Main_RadniNaloziOperacije
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 644)
        Me.Controls.Add(Me.exBar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frm_Main_Toolbars_Dock_Area_Bottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(880, 680)
        Me.Name = "frm_Main_RadniNaloziOperacije"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRODUX - RADNI NALOZI"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.exBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tlsNet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frm_Main_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents exBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslServer As System.Windows.Forms.ToolStripStatusLabel
End Class
