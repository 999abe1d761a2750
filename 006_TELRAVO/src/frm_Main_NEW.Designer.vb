Partial Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance181 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance182 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance183 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance184 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance186 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance189 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance190 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance191 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance192 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance193 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance194 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MAIN")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CALCULATOR")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LINKS")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALARM")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRETRAGA")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ADMIN")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EXIT")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("CALCULATOR")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("LINKS")
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ALARM")
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PRETRAGA")
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ADMIN")
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EXIT")
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main_NEW))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem36 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem37 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem38 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem39 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem40 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem41 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem42 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraDesktopAlertButton1 As Infragistics.Win.Misc.UltraDesktopAlertButton = New Infragistics.Win.Misc.UltraDesktopAlertButton
        Me.panMain = New System.Windows.Forms.Panel()
        Me.panWork = New System.Windows.Forms.Panel()
        Me.panWork_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.Panel_Toolba = New System.Windows.Forms.Panel()
        Me.lblArhiva = New System.Windows.Forms.Label()
        Me.Panel_Toolba_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.pan_MOD_All = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.btn_M1_SALON = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_MP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_SERV = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_BL = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_OM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_CRM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_SER = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_KAMP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_CLAN = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_PUT = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_ROB = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_PROJ = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_VP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M1_REZ = New Infragistics.Win.Misc.UltraButton()
        Me.btnProizvodnja = New Infragistics.Win.Misc.UltraButton()
        Me.pan_MOD_Frizeri = New System.Windows.Forms.Panel()
        Me.btn_M4_REZ = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M4_MP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M4_ROB = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M4_SALON = New Infragistics.Win.Misc.UltraButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.btn_M4_CRM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M4_OM = New Infragistics.Win.Misc.UltraButton()
        Me.pan_MOD_Maloprodaja = New System.Windows.Forms.Panel()
        Me.btn_M3_BL = New Infragistics.Win.Misc.UltraButton()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.btn_M3_MP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M3_OM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M3_CRM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M3_ROB = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M3_REZ = New Infragistics.Win.Misc.UltraButton()
        Me.pan_MOD_Servis = New System.Windows.Forms.Panel()
        Me.btn_M2_VP = New Infragistics.Win.Misc.UltraButton()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.btn_M2_MP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M2_OM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M2_CRM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M2_ROB = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M2_REZ = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M2_SERV = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M2_SER = New Infragistics.Win.Misc.UltraButton()
        Me.pan_MOD_Prodaja = New System.Windows.Forms.Panel()
        Me.btn_M5_PROIZVODNJA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_REZ = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_BL = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_CLAN = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_PUT = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_PROJ = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_VP = New Infragistics.Win.Misc.UltraButton()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.btn_M5_MP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_OM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_CRM = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_ROB = New Infragistics.Win.Misc.UltraButton()
        Me.btn_M5_KAMP = New Infragistics.Win.Misc.UltraButton()
        Me.pan_MOD_ACTIVE_MODULES = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me._Panel_Buttons_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel_Buttons_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel_Toolba_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel_Toolba_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel_Toolba_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblFiskal2 = New System.Windows.Forms.Label()
        Me.lblFiskal1 = New System.Windows.Forms.Label()
        Me.lblValuta = New System.Windows.Forms.Label()
        Me.lblLogOff = New System.Windows.Forms.LinkLabel()
        Me.lblProgram = New System.Windows.Forms.LinkLabel()
        Me.lblUpute = New System.Windows.Forms.LinkLabel()
        Me.panLogin = New System.Windows.Forms.Panel()
        Me.panLoginStripe = New Infragistics.Win.Misc.UltraPanel()
        Me.panLoginCenter = New Infragistics.Win.Misc.UltraPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtUserName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chk_savePassword = New System.Windows.Forms.CheckBox()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.panTest = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbDisplayMode = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.bwReminder = New System.ComponentModel.BackgroundWorker()
        Me.desktopAlert = New Infragistics.Win.Misc.UltraDesktopAlert(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bwWORK = New System.ComponentModel.BackgroundWorker()
        Me.panMain.SuspendLayout()
        Me.panWork.SuspendLayout()
        Me.panWork_Fill_Panel.ClientArea.SuspendLayout()
        Me.panWork_Fill_Panel.SuspendLayout()
        Me.Panel_Toolba.SuspendLayout()
        Me.Panel_Toolba_Fill_Panel.ClientArea.SuspendLayout()
        Me.Panel_Toolba_Fill_Panel.SuspendLayout()
        Me.pan_MOD_All.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_MOD_Frizeri.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_MOD_Maloprodaja.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_MOD_Servis.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_MOD_Prodaja.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_MOD_ACTIVE_MODULES.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.panLogin.SuspendLayout()
        Me.panLoginStripe.ClientArea.SuspendLayout()
        Me.panLoginStripe.SuspendLayout()
        Me.panLoginCenter.ClientArea.SuspendLayout()
        Me.panLoginCenter.SuspendLayout()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTest.SuspendLayout()
        CType(Me.cmbDisplayMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.desktopAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panMain
        '
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.Controls.Add(Me.panWork)
        Me.panMain.Controls.Add(Me.panLogin)
        Me.panMain.Location = New System.Drawing.Point(0, 109)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(994, 580)
        Me.panMain.TabIndex = 0
        '
        'panWork
        '
        Me.panWork.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panWork.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panWork.Controls.Add(Me.panWork_Fill_Panel)
        Me.panWork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panWork.Location = New System.Drawing.Point(0, 0)
        Me.panWork.Name = "panWork"
        Me.panWork.Size = New System.Drawing.Size(994, 580)
        Me.panWork.TabIndex = 9
        '
        'panWork_Fill_Panel
        '
        '
        'panWork_Fill_Panel.ClientArea
        '
        Me.panWork_Fill_Panel.ClientArea.Controls.Add(Me.Panel_Toolba)
        Me.panWork_Fill_Panel.ClientArea.Controls.Add(Me.Panel1)
        Me.panWork_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.panWork_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panWork_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.panWork_Fill_Panel.Name = "panWork_Fill_Panel"
        Me.panWork_Fill_Panel.Size = New System.Drawing.Size(990, 576)
        Me.panWork_Fill_Panel.TabIndex = 0
        '
        'Panel_Toolba
        '
        Me.Panel_Toolba.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Toolba.Controls.Add(Me.lblArhiva)
        Me.Panel_Toolba.Controls.Add(Me.Panel_Toolba_Fill_Panel)
        Me.Panel_Toolba.Controls.Add(Me._Panel_Buttons_Toolbars_Dock_Area_Left)
        Me.Panel_Toolba.Controls.Add(Me._Panel_Buttons_Toolbars_Dock_Area_Right)
        Me.Panel_Toolba.Controls.Add(Me._Panel_Toolba_Toolbars_Dock_Area_Left)
        Me.Panel_Toolba.Controls.Add(Me._Panel_Toolba_Toolbars_Dock_Area_Right)
        Me.Panel_Toolba.Controls.Add(Me._Panel_Buttons_Toolbars_Dock_Area_Bottom)
        Me.Panel_Toolba.Controls.Add(Me._Panel_Toolba_Toolbars_Dock_Area_Bottom)
        Me.Panel_Toolba.Controls.Add(Me._Panel_Toolba_Toolbars_Dock_Area_Top)
        Me.Panel_Toolba.Location = New System.Drawing.Point(0, 25)
        Me.Panel_Toolba.Name = "Panel_Toolba"
        Me.Panel_Toolba.Size = New System.Drawing.Size(990, 553)
        Me.Panel_Toolba.TabIndex = 9
        '
        'lblArhiva
        '
        Me.lblArhiva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblArhiva.Font = New System.Drawing.Font("Tahoma", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblArhiva.ForeColor = System.Drawing.Color.Red
        Me.lblArhiva.Location = New System.Drawing.Point(708, 4)
        Me.lblArhiva.Name = "lblArhiva"
        Me.lblArhiva.Size = New System.Drawing.Size(297, 36)
        Me.lblArhiva.TabIndex = 71
        Me.lblArhiva.Text = "ARHIVA"
        Me.lblArhiva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblArhiva.Visible = False
        '
        'Panel_Toolba_Fill_Panel
        '
        '
        'Panel_Toolba_Fill_Panel.ClientArea
        '
        Me.Panel_Toolba_Fill_Panel.ClientArea.Controls.Add(Me.pan_MOD_All)
        Me.Panel_Toolba_Fill_Panel.ClientArea.Controls.Add(Me.pan_MOD_Frizeri)
        Me.Panel_Toolba_Fill_Panel.ClientArea.Controls.Add(Me.pan_MOD_Maloprodaja)
        Me.Panel_Toolba_Fill_Panel.ClientArea.Controls.Add(Me.pan_MOD_Servis)
        Me.Panel_Toolba_Fill_Panel.ClientArea.Controls.Add(Me.pan_MOD_Prodaja)
        Me.Panel_Toolba_Fill_Panel.ClientArea.Controls.Add(Me.pan_MOD_ACTIVE_MODULES)
        Me.Panel_Toolba_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel_Toolba_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Toolba_Fill_Panel.Location = New System.Drawing.Point(0, 43)
        Me.Panel_Toolba_Fill_Panel.Name = "Panel_Toolba_Fill_Panel"
        Me.Panel_Toolba_Fill_Panel.Size = New System.Drawing.Size(990, 510)
        Me.Panel_Toolba_Fill_Panel.TabIndex = 63
        '
        'pan_MOD_All
        '
        Me.pan_MOD_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_MOD_All.Controls.Add(Me.PictureBox9)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_SALON)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_MP)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_SERV)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_BL)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_OM)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_CRM)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_SER)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_KAMP)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_CLAN)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_PUT)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_ROB)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_PROJ)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_VP)
        Me.pan_MOD_All.Controls.Add(Me.btn_M1_REZ)
        Me.pan_MOD_All.Controls.Add(Me.btnProizvodnja)
        Me.pan_MOD_All.Location = New System.Drawing.Point(3, 43)
        Me.pan_MOD_All.Name = "pan_MOD_All"
        Me.pan_MOD_All.Size = New System.Drawing.Size(981, 378)
        Me.pan_MOD_All.TabIndex = 51
        Me.pan_MOD_All.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.Image = My.Resources.Resources.FrontImage_PRODUX
        Me.PictureBox9.Location = New System.Drawing.Point(350, 9)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(459, 363)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 55
        Me.PictureBox9.TabStop = False
        '
        'btn_M1_SALON
        '
        Me.btn_M1_SALON.AcceptsFocus = False
        Me.btn_M1_SALON.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_SALON.Appearance = Appearance1
        Me.btn_M1_SALON.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_SALON.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_SALON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_SALON.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_SALON.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_SALON.Location = New System.Drawing.Point(810, 159)
        Me.btn_M1_SALON.Name = "btn_M1_SALON"
        Me.btn_M1_SALON.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_SALON.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_SALON.TabIndex = 54
        Me.btn_M1_SALON.Text = "Salon ljepote"
        Me.btn_M1_SALON.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_SALON.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_MP
        '
        Me.btn_M1_MP.AcceptsFocus = False
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_MP.Appearance = Appearance2
        Me.btn_M1_MP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_MP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_MP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_MP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_MP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_MP.Location = New System.Drawing.Point(3, 83)
        Me.btn_M1_MP.Name = "btn_M1_MP"
        Me.btn_M1_MP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_MP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_MP.TabIndex = 53
        Me.btn_M1_MP.Text = "Maloprodaja"
        Me.btn_M1_MP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_MP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_SERV
        '
        Me.btn_M1_SERV.AcceptsFocus = False
        Me.btn_M1_SERV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_SERV.Appearance = Appearance3
        Me.btn_M1_SERV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_SERV.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_SERV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_SERV.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_SERV.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_SERV.Location = New System.Drawing.Point(810, 83)
        Me.btn_M1_SERV.Name = "btn_M1_SERV"
        Me.btn_M1_SERV.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_SERV.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_SERV.TabIndex = 52
        Me.btn_M1_SERV.Text = "Servis vozila"
        Me.btn_M1_SERV.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_SERV.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_BL
        '
        Me.btn_M1_BL.AcceptsFocus = False
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_BL.Appearance = Appearance4
        Me.btn_M1_BL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_BL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_BL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_BL.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_BL.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_BL.Location = New System.Drawing.Point(3, 159)
        Me.btn_M1_BL.Name = "btn_M1_BL"
        Me.btn_M1_BL.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_BL.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_BL.TabIndex = 51
        Me.btn_M1_BL.Text = "Blagajna"
        Me.btn_M1_BL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_BL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_OM
        '
        Me.btn_M1_OM.AcceptsFocus = False
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_OM.Appearance = Appearance5
        Me.btn_M1_OM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_OM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_OM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_OM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_OM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_OM.Location = New System.Drawing.Point(176, 308)
        Me.btn_M1_OM.Name = "btn_M1_OM"
        Me.btn_M1_OM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_OM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_OM.TabIndex = 2
        Me.btn_M1_OM.Text = "Osnovni modul"
        Me.btn_M1_OM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_OM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_CRM
        '
        Me.btn_M1_CRM.AcceptsFocus = False
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_CRM.Appearance = Appearance6
        Me.btn_M1_CRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_CRM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_CRM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_CRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_CRM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_CRM.Location = New System.Drawing.Point(176, 159)
        Me.btn_M1_CRM.Name = "btn_M1_CRM"
        Me.btn_M1_CRM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_CRM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_CRM.TabIndex = 9
        Me.btn_M1_CRM.Text = "CRM modul"
        Me.btn_M1_CRM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_CRM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_SER
        '
        Me.btn_M1_SER.AcceptsFocus = False
        Me.btn_M1_SER.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_SER.Appearance = Appearance7
        Me.btn_M1_SER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_SER.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_SER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_SER.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_SER.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_SER.Location = New System.Drawing.Point(810, 9)
        Me.btn_M1_SER.Name = "btn_M1_SER"
        Me.btn_M1_SER.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_SER.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_SER.TabIndex = 49
        Me.btn_M1_SER.Text = "Servis"
        Me.btn_M1_SER.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_SER.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_KAMP
        '
        Me.btn_M1_KAMP.AcceptsFocus = False
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_KAMP.Appearance = Appearance8
        Me.btn_M1_KAMP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_KAMP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_KAMP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_KAMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_KAMP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_KAMP.Location = New System.Drawing.Point(176, 83)
        Me.btn_M1_KAMP.Name = "btn_M1_KAMP"
        Me.btn_M1_KAMP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_KAMP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_KAMP.TabIndex = 11
        Me.btn_M1_KAMP.Text = "Kampanje"
        Me.btn_M1_KAMP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_KAMP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_CLAN
        '
        Me.btn_M1_CLAN.AcceptsFocus = False
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_CLAN.Appearance = Appearance10
        Me.btn_M1_CLAN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_CLAN.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_CLAN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_CLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_CLAN.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_CLAN.Location = New System.Drawing.Point(3, 234)
        Me.btn_M1_CLAN.Name = "btn_M1_CLAN"
        Me.btn_M1_CLAN.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_CLAN.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_CLAN.TabIndex = 48
        Me.btn_M1_CLAN.Text = "Članarine"
        Me.btn_M1_CLAN.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_CLAN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_PUT
        '
        Me.btn_M1_PUT.AcceptsFocus = False
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_PUT.Appearance = Appearance12
        Me.btn_M1_PUT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_PUT.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_PUT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_PUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_PUT.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_PUT.Location = New System.Drawing.Point(176, 234)
        Me.btn_M1_PUT.Name = "btn_M1_PUT"
        Me.btn_M1_PUT.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_PUT.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_PUT.TabIndex = 19
        Me.btn_M1_PUT.Text = "Putni nalozi"
        Me.btn_M1_PUT.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_PUT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_ROB
        '
        Me.btn_M1_ROB.AcceptsFocus = False
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_ROB.Appearance = Appearance13
        Me.btn_M1_ROB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_ROB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_ROB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_ROB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_ROB.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_ROB.Location = New System.Drawing.Point(3, 308)
        Me.btn_M1_ROB.Name = "btn_M1_ROB"
        Me.btn_M1_ROB.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_ROB.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_ROB.TabIndex = 47
        Me.btn_M1_ROB.Text = "Robno"
        Me.btn_M1_ROB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_ROB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_PROJ
        '
        Me.btn_M1_PROJ.AcceptsFocus = False
        Appearance159.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_PROJ.Appearance = Appearance159
        Me.btn_M1_PROJ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_PROJ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_PROJ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_PROJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_PROJ.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_PROJ.Location = New System.Drawing.Point(176, 9)
        Me.btn_M1_PROJ.Name = "btn_M1_PROJ"
        Me.btn_M1_PROJ.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_PROJ.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_PROJ.TabIndex = 50
        Me.btn_M1_PROJ.Text = "Modul za vođenje projekata"
        Me.btn_M1_PROJ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_PROJ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_VP
        '
        Me.btn_M1_VP.AcceptsFocus = False
        Appearance160.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_VP.Appearance = Appearance160
        Me.btn_M1_VP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_VP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_VP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_VP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_VP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_VP.Location = New System.Drawing.Point(3, 9)
        Me.btn_M1_VP.Name = "btn_M1_VP"
        Me.btn_M1_VP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_VP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_VP.TabIndex = 37
        Me.btn_M1_VP.Text = "Modul prodaje"
        Me.btn_M1_VP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_VP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M1_REZ
        '
        Me.btn_M1_REZ.AcceptsFocus = False
        Me.btn_M1_REZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance161.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M1_REZ.Appearance = Appearance161
        Me.btn_M1_REZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M1_REZ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M1_REZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M1_REZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M1_REZ.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M1_REZ.Location = New System.Drawing.Point(810, 232)
        Me.btn_M1_REZ.Name = "btn_M1_REZ"
        Me.btn_M1_REZ.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M1_REZ.Size = New System.Drawing.Size(168, 64)
        Me.btn_M1_REZ.TabIndex = 56
        Me.btn_M1_REZ.Text = "Rezervacije resursa"
        Me.btn_M1_REZ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M1_REZ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnProizvodnja
        '
        Me.btnProizvodnja.AcceptsFocus = False
        Me.btnProizvodnja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance162.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnProizvodnja.Appearance = Appearance162
        Me.btnProizvodnja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProizvodnja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnProizvodnja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProizvodnja.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnProizvodnja.ImageSize = New System.Drawing.Size(140, 64)
        Me.btnProizvodnja.Location = New System.Drawing.Point(810, 304)
        Me.btnProizvodnja.Name = "btnProizvodnja"
        Me.btnProizvodnja.Padding = New System.Drawing.Size(20, 0)
        Me.btnProizvodnja.Size = New System.Drawing.Size(168, 64)
        Me.btnProizvodnja.TabIndex = 46
        Me.btnProizvodnja.Text = "Proizvodnja"
        Me.btnProizvodnja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnProizvodnja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan_MOD_Frizeri
        '
        Me.pan_MOD_Frizeri.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_MOD_Frizeri.Controls.Add(Me.btn_M4_REZ)
        Me.pan_MOD_Frizeri.Controls.Add(Me.btn_M4_MP)
        Me.pan_MOD_Frizeri.Controls.Add(Me.btn_M4_ROB)
        Me.pan_MOD_Frizeri.Controls.Add(Me.btn_M4_SALON)
        Me.pan_MOD_Frizeri.Controls.Add(Me.PictureBox7)
        Me.pan_MOD_Frizeri.Controls.Add(Me.btn_M4_CRM)
        Me.pan_MOD_Frizeri.Controls.Add(Me.btn_M4_OM)
        Me.pan_MOD_Frizeri.Location = New System.Drawing.Point(3, 34)
        Me.pan_MOD_Frizeri.Name = "pan_MOD_Frizeri"
        Me.pan_MOD_Frizeri.Size = New System.Drawing.Size(973, 414)
        Me.pan_MOD_Frizeri.TabIndex = 56
        Me.pan_MOD_Frizeri.Visible = False
        '
        'btn_M4_REZ
        '
        Me.btn_M4_REZ.AcceptsFocus = False
        Appearance163.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M4_REZ.Appearance = Appearance163
        Me.btn_M4_REZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M4_REZ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M4_REZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M4_REZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M4_REZ.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M4_REZ.Location = New System.Drawing.Point(7, 277)
        Me.btn_M4_REZ.Name = "btn_M4_REZ"
        Me.btn_M4_REZ.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M4_REZ.Size = New System.Drawing.Size(168, 64)
        Me.btn_M4_REZ.TabIndex = 55
        Me.btn_M4_REZ.Text = "Rezervacije resursa"
        Me.btn_M4_REZ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M4_REZ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M4_MP
        '
        Me.btn_M4_MP.AcceptsFocus = False
        Appearance164.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M4_MP.Appearance = Appearance164
        Me.btn_M4_MP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M4_MP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M4_MP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M4_MP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M4_MP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M4_MP.Location = New System.Drawing.Point(7, 81)
        Me.btn_M4_MP.Name = "btn_M4_MP"
        Me.btn_M4_MP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M4_MP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M4_MP.TabIndex = 53
        Me.btn_M4_MP.Text = "Maloprodaja"
        Me.btn_M4_MP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M4_MP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M4_ROB
        '
        Me.btn_M4_ROB.AcceptsFocus = False
        Appearance165.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M4_ROB.Appearance = Appearance165
        Me.btn_M4_ROB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M4_ROB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M4_ROB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M4_ROB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M4_ROB.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M4_ROB.Location = New System.Drawing.Point(7, 146)
        Me.btn_M4_ROB.Name = "btn_M4_ROB"
        Me.btn_M4_ROB.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M4_ROB.Size = New System.Drawing.Size(168, 64)
        Me.btn_M4_ROB.TabIndex = 47
        Me.btn_M4_ROB.Text = "Robno"
        Me.btn_M4_ROB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M4_ROB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M4_SALON
        '
        Me.btn_M4_SALON.AcceptsFocus = False
        Appearance166.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M4_SALON.Appearance = Appearance166
        Me.btn_M4_SALON.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M4_SALON.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M4_SALON.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M4_SALON.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M4_SALON.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M4_SALON.Location = New System.Drawing.Point(7, 16)
        Me.btn_M4_SALON.Name = "btn_M4_SALON"
        Me.btn_M4_SALON.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M4_SALON.Size = New System.Drawing.Size(168, 64)
        Me.btn_M4_SALON.TabIndex = 52
        Me.btn_M4_SALON.Text = "Salon"
        Me.btn_M4_SALON.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M4_SALON.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.Image = My.Resources.Resources.SalonLjepote
        Me.PictureBox7.Location = New System.Drawing.Point(183, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(777, 396)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 54
        Me.PictureBox7.TabStop = False
        '
        'btn_M4_CRM
        '
        Me.btn_M4_CRM.AcceptsFocus = False
        Appearance167.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M4_CRM.Appearance = Appearance167
        Me.btn_M4_CRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M4_CRM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M4_CRM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M4_CRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M4_CRM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M4_CRM.Location = New System.Drawing.Point(7, 343)
        Me.btn_M4_CRM.Name = "btn_M4_CRM"
        Me.btn_M4_CRM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M4_CRM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M4_CRM.TabIndex = 9
        Me.btn_M4_CRM.Text = "CRM modul"
        Me.btn_M4_CRM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M4_CRM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M4_OM
        '
        Me.btn_M4_OM.AcceptsFocus = False
        Appearance168.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M4_OM.Appearance = Appearance168
        Me.btn_M4_OM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M4_OM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M4_OM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M4_OM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M4_OM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M4_OM.Location = New System.Drawing.Point(7, 211)
        Me.btn_M4_OM.Name = "btn_M4_OM"
        Me.btn_M4_OM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M4_OM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M4_OM.TabIndex = 2
        Me.btn_M4_OM.Text = "Osnovni modul"
        Me.btn_M4_OM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M4_OM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan_MOD_Maloprodaja
        '
        Me.pan_MOD_Maloprodaja.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_MOD_Maloprodaja.Controls.Add(Me.btn_M3_BL)
        Me.pan_MOD_Maloprodaja.Controls.Add(Me.PictureBox5)
        Me.pan_MOD_Maloprodaja.Controls.Add(Me.btn_M3_MP)
        Me.pan_MOD_Maloprodaja.Controls.Add(Me.btn_M3_OM)
        Me.pan_MOD_Maloprodaja.Controls.Add(Me.btn_M3_CRM)
        Me.pan_MOD_Maloprodaja.Controls.Add(Me.btn_M3_ROB)
        Me.pan_MOD_Maloprodaja.Controls.Add(Me.btn_M3_REZ)
        Me.pan_MOD_Maloprodaja.Location = New System.Drawing.Point(3, 30)
        Me.pan_MOD_Maloprodaja.Name = "pan_MOD_Maloprodaja"
        Me.pan_MOD_Maloprodaja.Size = New System.Drawing.Size(987, 420)
        Me.pan_MOD_Maloprodaja.TabIndex = 56
        Me.pan_MOD_Maloprodaja.Visible = False
        '
        'btn_M3_BL
        '
        Me.btn_M3_BL.AcceptsFocus = False
        Appearance169.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M3_BL.Appearance = Appearance169
        Me.btn_M3_BL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M3_BL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M3_BL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M3_BL.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M3_BL.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M3_BL.Location = New System.Drawing.Point(13, 279)
        Me.btn_M3_BL.Name = "btn_M3_BL"
        Me.btn_M3_BL.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M3_BL.Size = New System.Drawing.Size(168, 64)
        Me.btn_M3_BL.TabIndex = 57
        Me.btn_M3_BL.Text = "Blagajna"
        Me.btn_M3_BL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M3_BL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.FrontImage_Maloprodaja
        Me.PictureBox5.Location = New System.Drawing.Point(197, 14)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(786, 400)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 12
        Me.PictureBox5.TabStop = False
        '
        'btn_M3_MP
        '
        Me.btn_M3_MP.AcceptsFocus = False
        Appearance170.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M3_MP.Appearance = Appearance170
        Me.btn_M3_MP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M3_MP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M3_MP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M3_MP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M3_MP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M3_MP.Location = New System.Drawing.Point(13, 11)
        Me.btn_M3_MP.Name = "btn_M3_MP"
        Me.btn_M3_MP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M3_MP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M3_MP.TabIndex = 53
        Me.btn_M3_MP.Text = "Maloprodaja"
        Me.btn_M3_MP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M3_MP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M3_OM
        '
        Me.btn_M3_OM.AcceptsFocus = False
        Appearance171.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M3_OM.Appearance = Appearance171
        Me.btn_M3_OM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M3_OM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M3_OM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M3_OM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M3_OM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M3_OM.Location = New System.Drawing.Point(13, 346)
        Me.btn_M3_OM.Name = "btn_M3_OM"
        Me.btn_M3_OM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M3_OM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M3_OM.TabIndex = 2
        Me.btn_M3_OM.Text = "Osnovni modul"
        Me.btn_M3_OM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M3_OM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M3_CRM
        '
        Me.btn_M3_CRM.AcceptsFocus = False
        Appearance172.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M3_CRM.Appearance = Appearance172
        Me.btn_M3_CRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M3_CRM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M3_CRM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M3_CRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M3_CRM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M3_CRM.Location = New System.Drawing.Point(13, 212)
        Me.btn_M3_CRM.Name = "btn_M3_CRM"
        Me.btn_M3_CRM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M3_CRM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M3_CRM.TabIndex = 9
        Me.btn_M3_CRM.Text = "CRM modul"
        Me.btn_M3_CRM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M3_CRM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M3_ROB
        '
        Me.btn_M3_ROB.AcceptsFocus = False
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M3_ROB.Appearance = Appearance14
        Me.btn_M3_ROB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M3_ROB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M3_ROB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M3_ROB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M3_ROB.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M3_ROB.Location = New System.Drawing.Point(13, 78)
        Me.btn_M3_ROB.Name = "btn_M3_ROB"
        Me.btn_M3_ROB.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M3_ROB.Size = New System.Drawing.Size(168, 64)
        Me.btn_M3_ROB.TabIndex = 47
        Me.btn_M3_ROB.Text = "Robno"
        Me.btn_M3_ROB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M3_ROB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M3_REZ
        '
        Me.btn_M3_REZ.AcceptsFocus = False
        Appearance174.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M3_REZ.Appearance = Appearance174
        Me.btn_M3_REZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M3_REZ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M3_REZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M3_REZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M3_REZ.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M3_REZ.Location = New System.Drawing.Point(13, 145)
        Me.btn_M3_REZ.Name = "btn_M3_REZ"
        Me.btn_M3_REZ.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M3_REZ.Size = New System.Drawing.Size(168, 64)
        Me.btn_M3_REZ.TabIndex = 56
        Me.btn_M3_REZ.Text = "Rezervacije resursa"
        Me.btn_M3_REZ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M3_REZ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan_MOD_Servis
        '
        Me.pan_MOD_Servis.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_VP)
        Me.pan_MOD_Servis.Controls.Add(Me.PictureBox4)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_MP)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_OM)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_CRM)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_ROB)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_REZ)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_SERV)
        Me.pan_MOD_Servis.Controls.Add(Me.btn_M2_SER)
        Me.pan_MOD_Servis.Location = New System.Drawing.Point(8, 27)
        Me.pan_MOD_Servis.Name = "pan_MOD_Servis"
        Me.pan_MOD_Servis.Size = New System.Drawing.Size(979, 413)
        Me.pan_MOD_Servis.TabIndex = 54
        Me.pan_MOD_Servis.Visible = False
        '
        'btn_M2_VP
        '
        Me.btn_M2_VP.AcceptsFocus = False
        Appearance180.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_VP.Appearance = Appearance180
        Me.btn_M2_VP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_VP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_VP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_VP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_VP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_VP.Location = New System.Drawing.Point(10, 142)
        Me.btn_M2_VP.Name = "btn_M2_VP"
        Me.btn_M2_VP.Padding = New System.Drawing.Size(20, 0)
        Appearance181.ForeColor = System.Drawing.Color.White
        Me.btn_M2_VP.PressedAppearance = Appearance181
        Me.btn_M2_VP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_VP.TabIndex = 54
        Me.btn_M2_VP.Text = "Modul prodaje"
        Me.btn_M2_VP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_VP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = My.Resources.Resources.FrontImage_Servis
        Me.PictureBox4.Location = New System.Drawing.Point(184, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(620, 397)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 12
        Me.PictureBox4.TabStop = False
        '
        'btn_M2_MP
        '
        Me.btn_M2_MP.AcceptsFocus = False
        Appearance182.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_MP.Appearance = Appearance182
        Me.btn_M2_MP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_MP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_MP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_MP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_MP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_MP.Location = New System.Drawing.Point(10, 75)
        Me.btn_M2_MP.Name = "btn_M2_MP"
        Me.btn_M2_MP.Padding = New System.Drawing.Size(20, 0)
        Appearance83.ForeColor = System.Drawing.Color.White
        Me.btn_M2_MP.PressedAppearance = Appearance83
        Me.btn_M2_MP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_MP.TabIndex = 53
        Me.btn_M2_MP.Text = "Maloprodaja"
        Me.btn_M2_MP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_MP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M2_OM
        '
        Me.btn_M2_OM.AcceptsFocus = False
        Appearance84.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_OM.Appearance = Appearance84
        Me.btn_M2_OM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_OM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_OM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_OM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_OM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_OM.Location = New System.Drawing.Point(10, 276)
        Me.btn_M2_OM.Name = "btn_M2_OM"
        Me.btn_M2_OM.Padding = New System.Drawing.Size(20, 0)
        Appearance85.ForeColor = System.Drawing.Color.White
        Me.btn_M2_OM.PressedAppearance = Appearance85
        Me.btn_M2_OM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_OM.TabIndex = 2
        Me.btn_M2_OM.Text = "Osnovni modul"
        Me.btn_M2_OM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_OM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M2_CRM
        '
        Me.btn_M2_CRM.AcceptsFocus = False
        Me.btn_M2_CRM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance86.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_CRM.Appearance = Appearance86
        Me.btn_M2_CRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_CRM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_CRM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_CRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_CRM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_CRM.Location = New System.Drawing.Point(810, 8)
        Me.btn_M2_CRM.Name = "btn_M2_CRM"
        Me.btn_M2_CRM.Padding = New System.Drawing.Size(20, 0)
        Appearance87.ForeColor = System.Drawing.Color.White
        Me.btn_M2_CRM.PressedAppearance = Appearance87
        Me.btn_M2_CRM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_CRM.TabIndex = 9
        Me.btn_M2_CRM.Text = "CRM modul"
        Me.btn_M2_CRM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_CRM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M2_ROB
        '
        Me.btn_M2_ROB.AcceptsFocus = False
        Appearance88.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_ROB.Appearance = Appearance88
        Me.btn_M2_ROB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_ROB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_ROB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_ROB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_ROB.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_ROB.Location = New System.Drawing.Point(10, 209)
        Me.btn_M2_ROB.Name = "btn_M2_ROB"
        Me.btn_M2_ROB.Padding = New System.Drawing.Size(20, 0)
        Appearance97.ForeColor = System.Drawing.Color.White
        Me.btn_M2_ROB.PressedAppearance = Appearance97
        Me.btn_M2_ROB.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_ROB.TabIndex = 47
        Me.btn_M2_ROB.Text = "Robno"
        Me.btn_M2_ROB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_ROB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M2_REZ
        '
        Me.btn_M2_REZ.AcceptsFocus = False
        Me.btn_M2_REZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance98.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_REZ.Appearance = Appearance98
        Me.btn_M2_REZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_REZ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_REZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_REZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_REZ.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_REZ.Location = New System.Drawing.Point(810, 75)
        Me.btn_M2_REZ.Name = "btn_M2_REZ"
        Me.btn_M2_REZ.Padding = New System.Drawing.Size(20, 0)
        Appearance99.ForeColor = System.Drawing.Color.White
        Me.btn_M2_REZ.PressedAppearance = Appearance99
        Me.btn_M2_REZ.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_REZ.TabIndex = 56
        Me.btn_M2_REZ.Text = "Rezervacije resursa"
        Me.btn_M2_REZ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_REZ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M2_SERV
        '
        Me.btn_M2_SERV.AcceptsFocus = False
        Appearance100.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_SERV.Appearance = Appearance100
        Me.btn_M2_SERV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_SERV.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_SERV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_SERV.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_SERV.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_SERV.Location = New System.Drawing.Point(10, 8)
        Me.btn_M2_SERV.Name = "btn_M2_SERV"
        Me.btn_M2_SERV.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M2_SERV.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_SERV.TabIndex = 52
        Me.btn_M2_SERV.Text = "Servis vozila"
        Me.btn_M2_SERV.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_SERV.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M2_SER
        '
        Me.btn_M2_SER.AcceptsFocus = False
        Appearance101.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M2_SER.Appearance = Appearance101
        Me.btn_M2_SER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M2_SER.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M2_SER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M2_SER.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M2_SER.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M2_SER.Location = New System.Drawing.Point(10, 8)
        Me.btn_M2_SER.Name = "btn_M2_SER"
        Me.btn_M2_SER.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M2_SER.Size = New System.Drawing.Size(168, 64)
        Me.btn_M2_SER.TabIndex = 55
        Me.btn_M2_SER.Text = "Servis"
        Me.btn_M2_SER.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M2_SER.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan_MOD_Prodaja
        '
        Me.pan_MOD_Prodaja.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_PROIZVODNJA)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_REZ)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_BL)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_CLAN)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_PUT)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_PROJ)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_VP)
        Me.pan_MOD_Prodaja.Controls.Add(Me.PictureBox10)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_MP)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_OM)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_CRM)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_ROB)
        Me.pan_MOD_Prodaja.Controls.Add(Me.btn_M5_KAMP)
        Me.pan_MOD_Prodaja.Location = New System.Drawing.Point(4, 34)
        Me.pan_MOD_Prodaja.Name = "pan_MOD_Prodaja"
        Me.pan_MOD_Prodaja.Size = New System.Drawing.Size(983, 418)
        Me.pan_MOD_Prodaja.TabIndex = 57
        Me.pan_MOD_Prodaja.Visible = False
        '
        'btn_M5_PROIZVODNJA
        '
        Me.btn_M5_PROIZVODNJA.AcceptsFocus = False
        Appearance183.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_PROIZVODNJA.Appearance = Appearance183
        Me.btn_M5_PROIZVODNJA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_PROIZVODNJA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_PROIZVODNJA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_PROIZVODNJA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_PROIZVODNJA.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_PROIZVODNJA.Location = New System.Drawing.Point(5, 277)
        Me.btn_M5_PROIZVODNJA.Name = "btn_M5_PROIZVODNJA"
        Me.btn_M5_PROIZVODNJA.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_PROIZVODNJA.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_PROIZVODNJA.TabIndex = 62
        Me.btn_M5_PROIZVODNJA.Text = "Proizvodnja"
        Me.btn_M5_PROIZVODNJA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_PROIZVODNJA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_REZ
        '
        Me.btn_M5_REZ.AcceptsFocus = False
        Me.btn_M5_REZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance184.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_REZ.Appearance = Appearance184
        Me.btn_M5_REZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_REZ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_REZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_REZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_REZ.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_REZ.Location = New System.Drawing.Point(806, 344)
        Me.btn_M5_REZ.Name = "btn_M5_REZ"
        Me.btn_M5_REZ.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_REZ.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_REZ.TabIndex = 61
        Me.btn_M5_REZ.Text = "Rezervacije resursa"
        Me.btn_M5_REZ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_REZ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_BL
        '
        Me.btn_M5_BL.AcceptsFocus = False
        Appearance185.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_BL.Appearance = Appearance185
        Me.btn_M5_BL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_BL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_BL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_BL.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_BL.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_BL.Location = New System.Drawing.Point(5, 143)
        Me.btn_M5_BL.Name = "btn_M5_BL"
        Me.btn_M5_BL.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_BL.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_BL.TabIndex = 60
        Me.btn_M5_BL.Text = "Blagajna"
        Me.btn_M5_BL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_BL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_CLAN
        '
        Me.btn_M5_CLAN.AcceptsFocus = False
        Me.btn_M5_CLAN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance186.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_CLAN.Appearance = Appearance186
        Me.btn_M5_CLAN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_CLAN.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_CLAN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_CLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_CLAN.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_CLAN.Location = New System.Drawing.Point(806, 277)
        Me.btn_M5_CLAN.Name = "btn_M5_CLAN"
        Me.btn_M5_CLAN.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_CLAN.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_CLAN.TabIndex = 58
        Me.btn_M5_CLAN.Text = "Članarine"
        Me.btn_M5_CLAN.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_CLAN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_PUT
        '
        Me.btn_M5_PUT.AcceptsFocus = False
        Me.btn_M5_PUT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance187.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_PUT.Appearance = Appearance187
        Me.btn_M5_PUT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_PUT.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_PUT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_PUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_PUT.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_PUT.Location = New System.Drawing.Point(806, 209)
        Me.btn_M5_PUT.Name = "btn_M5_PUT"
        Me.btn_M5_PUT.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_PUT.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_PUT.TabIndex = 56
        Me.btn_M5_PUT.Text = "Putni nalozi"
        Me.btn_M5_PUT.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_PUT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_PROJ
        '
        Me.btn_M5_PROJ.AcceptsFocus = False
        Me.btn_M5_PROJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance188.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_PROJ.Appearance = Appearance188
        Me.btn_M5_PROJ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_PROJ.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_PROJ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_PROJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_PROJ.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_PROJ.Location = New System.Drawing.Point(806, 76)
        Me.btn_M5_PROJ.Name = "btn_M5_PROJ"
        Me.btn_M5_PROJ.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_PROJ.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_PROJ.TabIndex = 59
        Me.btn_M5_PROJ.Text = "Modul za vođenje projekata"
        Me.btn_M5_PROJ.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_PROJ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_VP
        '
        Me.btn_M5_VP.AcceptsFocus = False
        Appearance189.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_VP.Appearance = Appearance189
        Me.btn_M5_VP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_VP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_VP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_VP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_VP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_VP.Location = New System.Drawing.Point(5, 10)
        Me.btn_M5_VP.Name = "btn_M5_VP"
        Me.btn_M5_VP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_VP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_VP.TabIndex = 57
        Me.btn_M5_VP.Text = "Modul prodaje"
        Me.btn_M5_VP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_VP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.Image = My.Resources.Resources.FrontImage_Prodaja
        Me.PictureBox10.Location = New System.Drawing.Point(177, 7)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(619, 400)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 12
        Me.PictureBox10.TabStop = False
        '
        'btn_M5_MP
        '
        Me.btn_M5_MP.AcceptsFocus = False
        Appearance190.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_MP.Appearance = Appearance190
        Me.btn_M5_MP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_MP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_MP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_MP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_MP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_MP.Location = New System.Drawing.Point(5, 77)
        Me.btn_M5_MP.Name = "btn_M5_MP"
        Me.btn_M5_MP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_MP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_MP.TabIndex = 53
        Me.btn_M5_MP.Text = "Maloprodaja"
        Me.btn_M5_MP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_MP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_OM
        '
        Me.btn_M5_OM.AcceptsFocus = False
        Appearance191.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_OM.Appearance = Appearance191
        Me.btn_M5_OM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_OM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_OM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_OM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_OM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_OM.Location = New System.Drawing.Point(5, 344)
        Me.btn_M5_OM.Name = "btn_M5_OM"
        Me.btn_M5_OM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_OM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_OM.TabIndex = 2
        Me.btn_M5_OM.Text = "Osnovni modul"
        Me.btn_M5_OM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_OM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_CRM
        '
        Me.btn_M5_CRM.AcceptsFocus = False
        Me.btn_M5_CRM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance192.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_CRM.Appearance = Appearance192
        Me.btn_M5_CRM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_CRM.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_CRM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_CRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_CRM.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_CRM.Location = New System.Drawing.Point(806, 10)
        Me.btn_M5_CRM.Name = "btn_M5_CRM"
        Me.btn_M5_CRM.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_CRM.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_CRM.TabIndex = 9
        Me.btn_M5_CRM.Text = "CRM modul"
        Me.btn_M5_CRM.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_CRM.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_ROB
        '
        Me.btn_M5_ROB.AcceptsFocus = False
        Appearance193.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_ROB.Appearance = Appearance193
        Me.btn_M5_ROB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_ROB.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_ROB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_ROB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_ROB.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_ROB.Location = New System.Drawing.Point(5, 210)
        Me.btn_M5_ROB.Name = "btn_M5_ROB"
        Me.btn_M5_ROB.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_ROB.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_ROB.TabIndex = 47
        Me.btn_M5_ROB.Text = "Robno"
        Me.btn_M5_ROB.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_ROB.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_M5_KAMP
        '
        Me.btn_M5_KAMP.AcceptsFocus = False
        Me.btn_M5_KAMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance194.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn_M5_KAMP.Appearance = Appearance194
        Me.btn_M5_KAMP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_M5_KAMP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btn_M5_KAMP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_M5_KAMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_M5_KAMP.ImageSize = New System.Drawing.Size(140, 64)
        Me.btn_M5_KAMP.Location = New System.Drawing.Point(806, 142)
        Me.btn_M5_KAMP.Name = "btn_M5_KAMP"
        Me.btn_M5_KAMP.Padding = New System.Drawing.Size(20, 0)
        Me.btn_M5_KAMP.Size = New System.Drawing.Size(168, 64)
        Me.btn_M5_KAMP.TabIndex = 55
        Me.btn_M5_KAMP.Text = "Kampanje"
        Me.btn_M5_KAMP.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btn_M5_KAMP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan_MOD_ACTIVE_MODULES
        '
        Me.pan_MOD_ACTIVE_MODULES.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_MOD_ACTIVE_MODULES.Controls.Add(Me.PictureBox3)
        Me.pan_MOD_ACTIVE_MODULES.Location = New System.Drawing.Point(0, 66)
        Me.pan_MOD_ACTIVE_MODULES.Name = "pan_MOD_ACTIVE_MODULES"
        Me.pan_MOD_ACTIVE_MODULES.Size = New System.Drawing.Size(986, 410)
        Me.pan_MOD_ACTIVE_MODULES.TabIndex = 63
        Me.pan_MOD_ACTIVE_MODULES.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = My.Resources.Resources.FrontImage_PRODUX
        Me.PictureBox3.Location = New System.Drawing.Point(455, 1)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(529, 409)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = False
        '
        '_Panel_Buttons_Toolbars_Dock_Area_Left
        '
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 43)
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.Name = "_Panel_Buttons_Toolbars_Dock_Area_Left"
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 510)
        Me._Panel_Buttons_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.AlwaysShowMenusExpanded = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me.Panel_Toolba
        Me.UltraToolbarsManager1.LockToolbars = True
        Appearance176.ForeColor = System.Drawing.Color.Black
        Me.UltraToolbarsManager1.MenuSettings.HotTrackAppearance = Appearance176
        Appearance175.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.UltraToolbarsManager1.MenuSettings.IconAreaAppearance = Appearance175
        Me.UltraToolbarsManager1.RuntimeCustomizationOptions = Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions.None
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(343, 275)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(377, 66)
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool19, ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        UltraToolbar1.Text = "MAIN"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Appearance45.Image = My.Resources.Resources.Calculator_24x24
        ButtonTool21.SharedPropsInternal.AppearancesSmall.Appearance = Appearance45
        ButtonTool21.SharedPropsInternal.Caption = "Kalkulator"
        ButtonTool21.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance46.Image = My.Resources.Resources.LINKOVI
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance46
        ButtonTool7.SharedPropsInternal.Caption = "Linkovi"
        ButtonTool7.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance47.Image = My.Resources.Resources.BELL
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance47
        ButtonTool14.SharedPropsInternal.Caption = "Podsjetnici"
        ButtonTool14.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance173.Image = My.Resources.Resources.Search_48x48
        ButtonTool16.SharedPropsInternal.AppearancesSmall.Appearance = Appearance173
        ButtonTool16.SharedPropsInternal.Caption = "Pretraga"
        ButtonTool16.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance48.Image = My.Resources.Resources.Administration
        ButtonTool6.SharedPropsInternal.AppearancesSmall.Appearance = Appearance48
        ButtonTool6.SharedPropsInternal.Caption = "Administracija"
        ButtonTool6.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance49.Image = My.Resources.Resources.Izlaz
        ButtonTool8.SharedPropsInternal.AppearancesSmall.Appearance = Appearance49
        ButtonTool8.SharedPropsInternal.Caption = "Izlaz"
        ButtonTool8.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool21, ButtonTool7, ButtonTool14, ButtonTool16, ButtonTool6, ButtonTool8})
        Me.UltraToolbarsManager1.UseLargeImagesOnToolbar = True
        Me.UltraToolbarsManager1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        '_Panel_Buttons_Toolbars_Dock_Area_Right
        '
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(990, 43)
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.Name = "_Panel_Buttons_Toolbars_Dock_Area_Right"
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 510)
        Me._Panel_Buttons_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel_Toolba_Toolbars_Dock_Area_Left
        '
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 43)
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.Name = "_Panel_Toolba_Toolbars_Dock_Area_Left"
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 510)
        Me._Panel_Toolba_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel_Toolba_Toolbars_Dock_Area_Right
        '
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(990, 43)
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.Name = "_Panel_Toolba_Toolbars_Dock_Area_Right"
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 510)
        Me._Panel_Toolba_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel_Buttons_Toolbars_Dock_Area_Bottom
        '
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 553)
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.Name = "_Panel_Buttons_Toolbars_Dock_Area_Bottom"
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(990, 0)
        Me._Panel_Buttons_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel_Toolba_Toolbars_Dock_Area_Bottom
        '
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 553)
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.Name = "_Panel_Toolba_Toolbars_Dock_Area_Bottom"
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(990, 0)
        Me._Panel_Toolba_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_Panel_Toolba_Toolbars_Dock_Area_Top
        '
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.Name = "_Panel_Toolba_Toolbars_Dock_Area_Top"
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(990, 43)
        Me._Panel_Toolba_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.lblFiskal2)
        Me.Panel1.Controls.Add(Me.lblFiskal1)
        Me.Panel1.Controls.Add(Me.lblValuta)
        Me.Panel1.Controls.Add(Me.lblLogOff)
        Me.Panel1.Controls.Add(Me.lblProgram)
        Me.Panel1.Controls.Add(Me.lblUpute)
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(990, 26)
        Me.Panel1.TabIndex = 11
        '
        'lblFiskal2
        '
        Me.lblFiskal2.AutoSize = True
        Me.lblFiskal2.ForeColor = System.Drawing.Color.White
        Me.lblFiskal2.Location = New System.Drawing.Point(176, 5)
        Me.lblFiskal2.Name = "lblFiskal2"
        Me.lblFiskal2.Size = New System.Drawing.Size(137, 17)
        Me.lblFiskal2.TabIndex = 5
        Me.lblFiskal2.Text = "xFISKALIZACIJA2"
        '
        'lblFiskal1
        '
        Me.lblFiskal1.AutoSize = True
        Me.lblFiskal1.ForeColor = System.Drawing.Color.White
        Me.lblFiskal1.Location = New System.Drawing.Point(7, 3)
        Me.lblFiskal1.Name = "lblFiskal1"
        Me.lblFiskal1.Size = New System.Drawing.Size(137, 17)
        Me.lblFiskal1.TabIndex = 4
        Me.lblFiskal1.Text = "xFISKALIZACIJA1"
        '
        'lblValuta
        '
        Me.lblValuta.AutoSize = True
        Me.lblValuta.ForeColor = System.Drawing.Color.White
        Me.lblValuta.Location = New System.Drawing.Point(361, 3)
        Me.lblValuta.Name = "lblValuta"
        Me.lblValuta.Size = New System.Drawing.Size(60, 17)
        Me.lblValuta.TabIndex = 3
        Me.lblValuta.Text = "xValuta"
        '
        'lblLogOff
        '
        Me.lblLogOff.ActiveLinkColor = System.Drawing.Color.Khaki
        Me.lblLogOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLogOff.AutoSize = True
        Me.lblLogOff.LinkColor = System.Drawing.Color.White
        Me.lblLogOff.Location = New System.Drawing.Point(904, 3)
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
        Me.lblProgram.Location = New System.Drawing.Point(795, 3)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(92, 17)
        Me.lblProgram.TabIndex = 1
        Me.lblProgram.TabStop = True
        Me.lblProgram.Text = "O programu"
        '
        'lblUpute
        '
        Me.lblUpute.ActiveLinkColor = System.Drawing.Color.Khaki
        Me.lblUpute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpute.AutoSize = True
        Me.lblUpute.LinkColor = System.Drawing.Color.White
        Me.lblUpute.Location = New System.Drawing.Point(666, 3)
        Me.lblUpute.Name = "lblUpute"
        Me.lblUpute.Size = New System.Drawing.Size(123, 17)
        Me.lblUpute.TabIndex = 0
        Me.lblUpute.TabStop = True
        Me.lblUpute.Text = "Korisničke upute"
        '
        'panLogin
        '
        Me.panLogin.Controls.Add(Me.panLoginStripe)
        Me.panLogin.Controls.Add(Me.panTest)
        Me.panLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLogin.Location = New System.Drawing.Point(0, 0)
        Me.panLogin.Name = "panLogin"
        Me.panLogin.Size = New System.Drawing.Size(994, 580)
        Me.panLogin.TabIndex = 0
        '
        'panLoginStripe
        '
        Me.panLoginStripe.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'panLoginStripe.ClientArea
        '
        Me.panLoginStripe.ClientArea.Controls.Add(Me.panLoginCenter)
        Me.panLoginStripe.Location = New System.Drawing.Point(0, 182)
        Me.panLoginStripe.Name = "panLoginStripe"
        Me.panLoginStripe.Size = New System.Drawing.Size(994, 266)
        Me.panLoginStripe.TabIndex = 0
        '
        'panLoginCenter
        '
        '
        'panLoginCenter.ClientArea
        '
        Me.panLoginCenter.ClientArea.Controls.Add(Me.Label2)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.Label1)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.txtPassword)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.txtUserName)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.Label3)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.PictureBox1)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.chk_savePassword)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.btnOK)
        Me.panLoginCenter.ClientArea.Controls.Add(Me.btnCancel)
        Me.panLoginCenter.Location = New System.Drawing.Point(198, 14)
        Me.panLoginCenter.Name = "panLoginCenter"
        Me.panLoginCenter.Size = New System.Drawing.Size(617, 246)
        Me.panLoginCenter.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Location = New System.Drawing.Point(27, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 21)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Zaporka:"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Location = New System.Drawing.Point(27, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 21)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Korisničko ime:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(136, 115)
        Me.txtPassword.MaxLength = 100
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(286, 23)
        Me.txtPassword.TabIndex = 1
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(136, 83)
        Me.txtUserName.MaxLength = 100
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(286, 23)
        Me.txtUserName.TabIndex = 0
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
        Me.chk_savePassword.Location = New System.Drawing.Point(136, 144)
        Me.chk_savePassword.Name = "chk_savePassword"
        Me.chk_savePassword.Size = New System.Drawing.Size(113, 18)
        Me.chk_savePassword.TabIndex = 2
        Me.chk_savePassword.Text = "Sačuvaj zaporku"
        Me.chk_savePassword.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Appearance9.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnOK.Appearance = Appearance9
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarItem
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance11
        Me.btnOK.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnOK.Location = New System.Drawing.Point(182, 202)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(117, 37)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Prijava"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'btnCancel
        '
        Appearance39.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnCancel.Appearance = Appearance39
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaToolbarItem
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Abort
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance38
        Me.btnCancel.ImageSize = New System.Drawing.Size(26, 26)
        Me.btnCancel.Location = New System.Drawing.Point(305, 202)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(117, 37)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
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
        Me.cmbDisplayMode.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem36.DataValue = "ValueListItem0"
        ValueListItem36.DisplayText = "SVI MODULI"
        ValueListItem37.DataValue = "ValueListItem1"
        ValueListItem37.DisplayText = "SERVIS OPCENITO"
        ValueListItem38.DataValue = "ValueListItem2"
        ValueListItem38.DisplayText = "AUTO_SERVIS"
        ValueListItem39.DataValue = "PRODAJA"
        ValueListItem40.DataValue = "ValueListItem4"
        ValueListItem40.DisplayText = "SALON LJEPOTE"
        ValueListItem41.DataValue = "ValueListItem5"
        ValueListItem41.DisplayText = "MALOPRODAJA"
        ValueListItem42.DataValue = "ValueListItem6"
        ValueListItem42.DisplayText = "AKTIVNI MODULI"
        Me.cmbDisplayMode.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem36, ValueListItem37, ValueListItem38, ValueListItem39, ValueListItem40, ValueListItem41, ValueListItem42})
        Me.cmbDisplayMode.Location = New System.Drawing.Point(90, 56)
        Me.cmbDisplayMode.Name = "cmbDisplayMode"
        Me.cmbDisplayMode.Size = New System.Drawing.Size(164, 23)
        Me.cmbDisplayMode.TabIndex = 598
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AllowMerge = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.Black
        Me.StatusStrip1.GripMargin = New System.Windows.Forms.Padding(22)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblUser, Me.tslUser, Me.ToolStripStatusLabel3, Me.tslServer, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 690)
        Me.StatusStrip1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(994, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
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
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(682, 17)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Example Software Ltd."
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
        Me.ToolStripStatusLabel2.Text = "Example Software Ltd."
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bwReminder
        '
        '
        'desktopAlert
        '
        Me.desktopAlert.AlertButtons.AddRange(New Infragistics.Win.Misc.UltraDesktopAlertButton() {UltraDesktopAlertButton1})
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 111)
        Me.Panel2.TabIndex = 57
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = My.Resources.Resources.Produx_Header_Left470x110
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(620, 110)
        Me.PictureBox8.TabIndex = 10
        Me.PictureBox8.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.Produx_Header_Right_340x110
        Me.PictureBox2.Location = New System.Drawing.Point(645, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(349, 108)
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'bwWORK
        '
        '
        'frm_Main_NEW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(994, 712)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(500, 662)
        Me.Name = "frm_Main_NEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRODUX"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panMain.ResumeLayout(False)
        Me.panWork.ResumeLayout(False)
        Me.panWork_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.panWork_Fill_Panel.ResumeLayout(False)
        Me.Panel_Toolba.ResumeLayout(False)
        Me.Panel_Toolba_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.Panel_Toolba_Fill_Panel.ResumeLayout(False)
        Me.pan_MOD_All.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_MOD_Frizeri.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_MOD_Maloprodaja.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_MOD_Servis.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_MOD_Prodaja.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_MOD_ACTIVE_MODULES.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panLogin.ResumeLayout(False)
        Me.panLoginStripe.ClientArea.ResumeLayout(False)
        Me.panLoginStripe.ResumeLayout(False)
        Me.panLoginCenter.ClientArea.ResumeLayout(False)
        Me.panLoginCenter.ClientArea.PerformLayout()
        Me.panLoginCenter.ResumeLayout(False)
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTest.ResumeLayout(False)
        Me.panTest.PerformLayout()
        CType(Me.cmbDisplayMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.desktopAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
