Partial Class frm_POS_TOUCH_VERTIKAL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_POS_TOUCH_VERTIKAL))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab24 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab25 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab29 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab30 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab31 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab32 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab33 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab34 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab35 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_0 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_1 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_2 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_3 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_4 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_5 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_6 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_7 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_8 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_9 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_10 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_11 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_12 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl14 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_13 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl15 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_14 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl16 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_15 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl17 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_16 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl18 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_17 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl19 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_18 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl20 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_19 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl21 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_20 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl22 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_21 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl23 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_22 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl24 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_23 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl25 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_24 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl26 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_25 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl27 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_26 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl28 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_27 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl29 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_28 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl30 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_29 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl31 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_30 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl32 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_31 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl33 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_32 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl34 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_33 = New System.Windows.Forms.Panel()
        Me.UltraTabPageControl35 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Panel_UTC_34 = New System.Windows.Forms.Panel()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnSaveStavke = New Infragistics.Win.Misc.UltraButton()
        Me.panel_list_horizontal = New System.Windows.Forms.Panel()
        Me.btn_H1_Artikli = New Infragistics.Win.Misc.UltraButton()
        Me.btn_H2_DeleteAll = New Infragistics.Win.Misc.UltraButton()
        Me.btn_H3_R1 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_H4_Kontakt = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_H5_NP = New Infragistics.Win.Misc.UltraButton()
        Me.btn_H6_Napomena = New Infragistics.Win.Misc.UltraButton()
        Me.btn_H8_Membership = New Infragistics.Win.Misc.UltraButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnKontrolniCentar = New Infragistics.Win.Misc.UltraButton()
        Me.panel_list_vertical = New System.Windows.Forms.Panel()
        Me.btn_list_vertical_1 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_list_vertical_2 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_list_vertical_3 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_list_vertical_5 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_list_vertical_4 = New Infragistics.Win.Misc.UltraButton()
        Me.panIznosTotal = New System.Windows.Forms.Panel()
        Me.lbl_iznos_bez_popusta_static = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblPDV = New System.Windows.Forms.Label()
        Me.lbl_Price_BezPopusta = New System.Windows.Forms.Label()
        Me.lbl_discount = New System.Windows.Forms.Label()
        Me.lbl_discount_stat = New System.Windows.Forms.Label()
        Me.btn_Zakljucak = New Infragistics.Win.Misc.UltraButton()
        Me.panBillDetail = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPaymentType = New System.Windows.Forms.Label()
        Me.lbl_napomena = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.btnBlagajna = New Infragistics.Win.Misc.UltraButton()
        Me.btnGridSettings = New Infragistics.Win.Misc.UltraButton()
        Me.btnDiscount = New Infragistics.Win.Misc.UltraButton()
        Me.btnBillList = New Infragistics.Win.Misc.UltraButton()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton()
        Me.panTitle = New System.Windows.Forms.Panel()
        Me.lbl_fiskalizacija_settings = New System.Windows.Forms.Label()
        Me.lbl_Maloprodaja_Name = New System.Windows.Forms.Label()
        Me.lbl_certifikat_settings = New System.Windows.Forms.Label()
        Me.lbl_nap_uredaj_settings = New System.Windows.Forms.Label()
        Me.lbl_nap_posl_prostor_settings = New System.Windows.Forms.Label()
        Me.lblUnfiscal = New System.Windows.Forms.Label()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.UltraTabControl_Artikli = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.bwFileSave = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.bwUnsigned = New System.ComponentModel.BackgroundWorker()
        Me.btnNapojnice = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        Me.UltraTabPageControl11.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        Me.UltraTabPageControl13.SuspendLayout()
        Me.UltraTabPageControl14.SuspendLayout()
        Me.UltraTabPageControl15.SuspendLayout()
        Me.UltraTabPageControl16.SuspendLayout()
        Me.UltraTabPageControl17.SuspendLayout()
        Me.UltraTabPageControl18.SuspendLayout()
        Me.UltraTabPageControl19.SuspendLayout()
        Me.UltraTabPageControl20.SuspendLayout()
        Me.UltraTabPageControl21.SuspendLayout()
        Me.UltraTabPageControl22.SuspendLayout()
        Me.UltraTabPageControl23.SuspendLayout()
        Me.UltraTabPageControl24.SuspendLayout()
        Me.UltraTabPageControl25.SuspendLayout()
        Me.UltraTabPageControl26.SuspendLayout()
        Me.UltraTabPageControl27.SuspendLayout()
        Me.UltraTabPageControl28.SuspendLayout()
        Me.UltraTabPageControl29.SuspendLayout()
        Me.UltraTabPageControl30.SuspendLayout()
        Me.UltraTabPageControl31.SuspendLayout()
        Me.UltraTabPageControl32.SuspendLayout()
        Me.UltraTabPageControl33.SuspendLayout()
        Me.UltraTabPageControl34.SuspendLayout()
        Me.UltraTabPageControl35.SuspendLayout()
        Me.cmsCoppy.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.panel_list_horizontal.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_list_vertical.SuspendLayout()
        Me.panIznosTotal.SuspendLayout()
        Me.panBillDetail.SuspendLayout()
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTitle.SuspendLayout()
        Me.pan3.SuspendLayout()
        CType(Me.UltraTabControl_Artikli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl_Artikli.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Panel_UTC_0)
        Me.UltraTabPageControl1.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(124, 2)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_0
        '
        Me.Panel_UTC_0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_0.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_0.Name = "Panel_UTC_0"
        Me.Panel_UTC_0.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_0.TabIndex = 0
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Panel_UTC_1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_1
        '
        Me.Panel_UTC_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_1.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_1.Name = "Panel_UTC_1"
        Me.Panel_UTC_1.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_1.TabIndex = 1
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.Panel_UTC_2)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_2
        '
        Me.Panel_UTC_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_2.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_2.Name = "Panel_UTC_2"
        Me.Panel_UTC_2.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_2.TabIndex = 0
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.Panel_UTC_3)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_3
        '
        Me.Panel_UTC_3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_3.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_3.Name = "Panel_UTC_3"
        Me.Panel_UTC_3.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_3.TabIndex = 1
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Panel_UTC_4)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_4
        '
        Me.Panel_UTC_4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_4.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_4.Name = "Panel_UTC_4"
        Me.Panel_UTC_4.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_4.TabIndex = 1
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Panel_UTC_5)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_5
        '
        Me.Panel_UTC_5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_5.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_5.Name = "Panel_UTC_5"
        Me.Panel_UTC_5.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_5.TabIndex = 1
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.Panel_UTC_6)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_6
        '
        Me.Panel_UTC_6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_6.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_6.Name = "Panel_UTC_6"
        Me.Panel_UTC_6.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_6.TabIndex = 1
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.Panel_UTC_7)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_7
        '
        Me.Panel_UTC_7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_7.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_7.Name = "Panel_UTC_7"
        Me.Panel_UTC_7.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_7.TabIndex = 1
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Panel_UTC_8)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_8
        '
        Me.Panel_UTC_8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_8.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_8.Name = "Panel_UTC_8"
        Me.Panel_UTC_8.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_8.TabIndex = 1
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.Panel_UTC_9)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_9
        '
        Me.Panel_UTC_9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_9.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_9.Name = "Panel_UTC_9"
        Me.Panel_UTC_9.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_9.TabIndex = 1
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.Panel_UTC_10)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_10
        '
        Me.Panel_UTC_10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_10.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_10.Name = "Panel_UTC_10"
        Me.Panel_UTC_10.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_10.TabIndex = 1
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.Panel_UTC_11)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_11
        '
        Me.Panel_UTC_11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_11.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_11.Name = "Panel_UTC_11"
        Me.Panel_UTC_11.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_11.TabIndex = 1
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.Panel_UTC_12)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_12
        '
        Me.Panel_UTC_12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_12.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_12.Name = "Panel_UTC_12"
        Me.Panel_UTC_12.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_12.TabIndex = 1
        '
        'UltraTabPageControl14
        '
        Me.UltraTabPageControl14.Controls.Add(Me.Panel_UTC_13)
        Me.UltraTabPageControl14.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl14.Name = "UltraTabPageControl14"
        Me.UltraTabPageControl14.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_13
        '
        Me.Panel_UTC_13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_13.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_13.Name = "Panel_UTC_13"
        Me.Panel_UTC_13.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_13.TabIndex = 0
        '
        'UltraTabPageControl15
        '
        Me.UltraTabPageControl15.Controls.Add(Me.Panel_UTC_14)
        Me.UltraTabPageControl15.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl15.Name = "UltraTabPageControl15"
        Me.UltraTabPageControl15.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_14
        '
        Me.Panel_UTC_14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_14.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_14.Name = "Panel_UTC_14"
        Me.Panel_UTC_14.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_14.TabIndex = 1
        '
        'UltraTabPageControl16
        '
        Me.UltraTabPageControl16.Controls.Add(Me.Panel_UTC_15)
        Me.UltraTabPageControl16.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl16.Name = "UltraTabPageControl16"
        Me.UltraTabPageControl16.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_15
        '
        Me.Panel_UTC_15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_15.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_15.Name = "Panel_UTC_15"
        Me.Panel_UTC_15.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_15.TabIndex = 1
        '
        'UltraTabPageControl17
        '
        Me.UltraTabPageControl17.Controls.Add(Me.Panel_UTC_16)
        Me.UltraTabPageControl17.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl17.Name = "UltraTabPageControl17"
        Me.UltraTabPageControl17.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_16
        '
        Me.Panel_UTC_16.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_16.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_16.Name = "Panel_UTC_16"
        Me.Panel_UTC_16.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_16.TabIndex = 1
        '
        'UltraTabPageControl18
        '
        Me.UltraTabPageControl18.Controls.Add(Me.Panel_UTC_17)
        Me.UltraTabPageControl18.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl18.Name = "UltraTabPageControl18"
        Me.UltraTabPageControl18.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_17
        '
        Me.Panel_UTC_17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_17.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_17.Name = "Panel_UTC_17"
        Me.Panel_UTC_17.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_17.TabIndex = 1
        '
        'UltraTabPageControl19
        '
        Me.UltraTabPageControl19.Controls.Add(Me.Panel_UTC_18)
        Me.UltraTabPageControl19.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl19.Name = "UltraTabPageControl19"
        Me.UltraTabPageControl19.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_18
        '
        Me.Panel_UTC_18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_18.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_18.Name = "Panel_UTC_18"
        Me.Panel_UTC_18.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_18.TabIndex = 1
        '
        'UltraTabPageControl20
        '
        Me.UltraTabPageControl20.Controls.Add(Me.Panel_UTC_19)
        Me.UltraTabPageControl20.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl20.Name = "UltraTabPageControl20"
        Me.UltraTabPageControl20.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_19
        '
        Me.Panel_UTC_19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_19.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_19.Name = "Panel_UTC_19"
        Me.Panel_UTC_19.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_19.TabIndex = 1
        '
        'UltraTabPageControl21
        '
        Me.UltraTabPageControl21.Controls.Add(Me.Panel_UTC_20)
        Me.UltraTabPageControl21.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl21.Name = "UltraTabPageControl21"
        Me.UltraTabPageControl21.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_20
        '
        Me.Panel_UTC_20.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_20.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_20.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_20.Name = "Panel_UTC_20"
        Me.Panel_UTC_20.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_20.TabIndex = 2
        '
        'UltraTabPageControl22
        '
        Me.UltraTabPageControl22.Controls.Add(Me.Panel_UTC_21)
        Me.UltraTabPageControl22.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl22.Name = "UltraTabPageControl22"
        Me.UltraTabPageControl22.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_21
        '
        Me.Panel_UTC_21.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_21.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_21.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_21.Name = "Panel_UTC_21"
        Me.Panel_UTC_21.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_21.TabIndex = 2
        '
        'UltraTabPageControl23
        '
        Me.UltraTabPageControl23.Controls.Add(Me.Panel_UTC_22)
        Me.UltraTabPageControl23.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl23.Name = "UltraTabPageControl23"
        Me.UltraTabPageControl23.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_22
        '
        Me.Panel_UTC_22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_22.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_22.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_22.Name = "Panel_UTC_22"
        Me.Panel_UTC_22.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_22.TabIndex = 2
        '
        'UltraTabPageControl24
        '
        Me.UltraTabPageControl24.Controls.Add(Me.Panel_UTC_23)
        Me.UltraTabPageControl24.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl24.Name = "UltraTabPageControl24"
        Me.UltraTabPageControl24.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_23
        '
        Me.Panel_UTC_23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_23.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_23.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_23.Name = "Panel_UTC_23"
        Me.Panel_UTC_23.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_23.TabIndex = 2
        '
        'UltraTabPageControl25
        '
        Me.UltraTabPageControl25.Controls.Add(Me.Panel_UTC_24)
        Me.UltraTabPageControl25.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl25.Name = "UltraTabPageControl25"
        Me.UltraTabPageControl25.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_24
        '
        Me.Panel_UTC_24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_24.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_24.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_24.Name = "Panel_UTC_24"
        Me.Panel_UTC_24.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_24.TabIndex = 2
        '
        'UltraTabPageControl26
        '
        Me.UltraTabPageControl26.Controls.Add(Me.Panel_UTC_25)
        Me.UltraTabPageControl26.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl26.Name = "UltraTabPageControl26"
        Me.UltraTabPageControl26.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_25
        '
        Me.Panel_UTC_25.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_25.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_25.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_25.Name = "Panel_UTC_25"
        Me.Panel_UTC_25.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_25.TabIndex = 2
        '
        'UltraTabPageControl27
        '
        Me.UltraTabPageControl27.Controls.Add(Me.Panel_UTC_26)
        Me.UltraTabPageControl27.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl27.Name = "UltraTabPageControl27"
        Me.UltraTabPageControl27.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_26
        '
        Me.Panel_UTC_26.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_26.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_26.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_26.Name = "Panel_UTC_26"
        Me.Panel_UTC_26.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_26.TabIndex = 2
        '
        'UltraTabPageControl28
        '
        Me.UltraTabPageControl28.Controls.Add(Me.Panel_UTC_27)
        Me.UltraTabPageControl28.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl28.Name = "UltraTabPageControl28"
        Me.UltraTabPageControl28.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_27
        '
        Me.Panel_UTC_27.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_27.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_27.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_27.Name = "Panel_UTC_27"
        Me.Panel_UTC_27.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_27.TabIndex = 2
        '
        'UltraTabPageControl29
        '
        Me.UltraTabPageControl29.Controls.Add(Me.Panel_UTC_28)
        Me.UltraTabPageControl29.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl29.Name = "UltraTabPageControl29"
        Me.UltraTabPageControl29.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_28
        '
        Me.Panel_UTC_28.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_28.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_28.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_28.Name = "Panel_UTC_28"
        Me.Panel_UTC_28.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_28.TabIndex = 2
        '
        'UltraTabPageControl30
        '
        Me.UltraTabPageControl30.Controls.Add(Me.Panel_UTC_29)
        Me.UltraTabPageControl30.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl30.Name = "UltraTabPageControl30"
        Me.UltraTabPageControl30.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_29
        '
        Me.Panel_UTC_29.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_29.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_29.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_29.Name = "Panel_UTC_29"
        Me.Panel_UTC_29.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_29.TabIndex = 2
        '
        'UltraTabPageControl31
        '
        Me.UltraTabPageControl31.Controls.Add(Me.Panel_UTC_30)
        Me.UltraTabPageControl31.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl31.Name = "UltraTabPageControl31"
        Me.UltraTabPageControl31.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_30
        '
        Me.Panel_UTC_30.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_30.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_30.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_30.Name = "Panel_UTC_30"
        Me.Panel_UTC_30.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_30.TabIndex = 2
        '
        'UltraTabPageControl32
        '
        Me.UltraTabPageControl32.Controls.Add(Me.Panel_UTC_31)
        Me.UltraTabPageControl32.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl32.Name = "UltraTabPageControl32"
        Me.UltraTabPageControl32.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_31
        '
        Me.Panel_UTC_31.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_31.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_31.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_31.Name = "Panel_UTC_31"
        Me.Panel_UTC_31.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_31.TabIndex = 2
        '
        'UltraTabPageControl33
        '
        Me.UltraTabPageControl33.Controls.Add(Me.Panel_UTC_32)
        Me.UltraTabPageControl33.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl33.Name = "UltraTabPageControl33"
        Me.UltraTabPageControl33.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_32
        '
        Me.Panel_UTC_32.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_32.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_32.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_32.Name = "Panel_UTC_32"
        Me.Panel_UTC_32.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_32.TabIndex = 2
        '
        'UltraTabPageControl34
        '
        Me.UltraTabPageControl34.Controls.Add(Me.Panel_UTC_33)
        Me.UltraTabPageControl34.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl34.Name = "UltraTabPageControl34"
        Me.UltraTabPageControl34.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_33
        '
        Me.Panel_UTC_33.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_33.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_33.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_33.Name = "Panel_UTC_33"
        Me.Panel_UTC_33.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_33.TabIndex = 2
        '
        'UltraTabPageControl35
        '
        Me.UltraTabPageControl35.Controls.Add(Me.Panel_UTC_34)
        Me.UltraTabPageControl35.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl35.Name = "UltraTabPageControl35"
        Me.UltraTabPageControl35.Size = New System.Drawing.Size(385, 593)
        '
        'Panel_UTC_34
        '
        Me.Panel_UTC_34.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_UTC_34.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(28, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.Panel_UTC_34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_UTC_34.Location = New System.Drawing.Point(0, 0)
        Me.Panel_UTC_34.Name = "Panel_UTC_34"
        Me.Panel_UTC_34.Size = New System.Drawing.Size(385, 593)
        Me.Panel_UTC_34.TabIndex = 2
        '
        'cmsCoppy
        '
        Me.cmsCoppy.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem})
        Me.cmsCoppy.Name = "ContextMenuStrip1"
        Me.cmsCoppy.Size = New System.Drawing.Size(116, 30)
        Me.cmsCoppy.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(116, 56)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(115, 26)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(115, 26)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnSaveStavke)
        Me.pan1.Controls.Add(Me.panel_list_horizontal)
        Me.pan1.Controls.Add(Me.Panel1)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.txtSearch)
        Me.pan1.Controls.Add(Me.btnKontrolniCentar)
        Me.pan1.Controls.Add(Me.panel_list_vertical)
        Me.pan1.Controls.Add(Me.panIznosTotal)
        Me.pan1.Controls.Add(Me.btn_Zakljucak)
        Me.pan1.Controls.Add(Me.panBillDetail)
        Me.pan1.Controls.Add(Me.btnBlagajna)
        Me.pan1.Controls.Add(Me.btnGridSettings)
        Me.pan1.Controls.Add(Me.btnDiscount)
        Me.pan1.Controls.Add(Me.btnBillList)
        Me.pan1.Controls.Add(Me.grdStavke)
        Me.pan1.Controls.Add(Me.btnRUC)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(453, 597)
        Me.pan1.TabIndex = 1
        '
        'btnSaveStavke
        '
        Me.btnSaveStavke.AcceptsFocus = False
        Me.btnSaveStavke.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.Black
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor3DBase = System.Drawing.Color.White
        Appearance1.Image = My.Resources.Resources.btn_SAVE_ITEMS
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSaveStavke.Appearance = Appearance1
        Me.btnSaveStavke.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSaveStavke.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btnSaveStavke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveStavke.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSaveStavke.HotTrackAppearance = Appearance3
        Me.btnSaveStavke.Location = New System.Drawing.Point(298, 2)
        Me.btnSaveStavke.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSaveStavke.Name = "btnSaveStavke"
        Me.btnSaveStavke.ShowOutline = False
        Me.btnSaveStavke.Size = New System.Drawing.Size(35, 41)
        Me.btnSaveStavke.TabIndex = 340
        Me.btnSaveStavke.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSaveStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panel_list_horizontal
        '
        Me.panel_list_horizontal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_list_horizontal.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panel_list_horizontal.Controls.Add(Me.btn_H1_Artikli)
        Me.panel_list_horizontal.Controls.Add(Me.btn_H2_DeleteAll)
        Me.panel_list_horizontal.Controls.Add(Me.btn_H3_R1)
        Me.panel_list_horizontal.Controls.Add(Me.btn_H4_Kontakt)
        Me.panel_list_horizontal.Location = New System.Drawing.Point(3, 318)
        Me.panel_list_horizontal.Name = "panel_list_horizontal"
        Me.panel_list_horizontal.Size = New System.Drawing.Size(447, 49)
        Me.panel_list_horizontal.TabIndex = 335
        '
        'btn_H1_Artikli
        '
        Me.btn_H1_Artikli.AcceptsFocus = False
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance35.BackColor2 = System.Drawing.Color.Black
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.BorderColor3DBase = System.Drawing.Color.White
        Appearance35.ForeColor = System.Drawing.Color.White
        Me.btn_H1_Artikli.Appearance = Appearance35
        Me.btn_H1_Artikli.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_H1_Artikli.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_H1_Artikli.Location = New System.Drawing.Point(3, 3)
        Me.btn_H1_Artikli.Name = "btn_H1_Artikli"
        Me.btn_H1_Artikli.ShowOutline = False
        Me.btn_H1_Artikli.Size = New System.Drawing.Size(110, 43)
        Me.btn_H1_Artikli.TabIndex = 201
        Me.btn_H1_Artikli.Text = "ARTIKLI " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F3)"
        Me.btn_H1_Artikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_H2_DeleteAll
        '
        Me.btn_H2_DeleteAll.AcceptsFocus = False
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance34.BackColor2 = System.Drawing.Color.Black
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.BorderColor3DBase = System.Drawing.Color.White
        Appearance34.ForeColor = System.Drawing.Color.White
        Me.btn_H2_DeleteAll.Appearance = Appearance34
        Me.btn_H2_DeleteAll.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_H2_DeleteAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_H2_DeleteAll.Location = New System.Drawing.Point(114, 3)
        Me.btn_H2_DeleteAll.Name = "btn_H2_DeleteAll"
        Me.btn_H2_DeleteAll.ShowOutline = False
        Me.btn_H2_DeleteAll.Size = New System.Drawing.Size(110, 43)
        Me.btn_H2_DeleteAll.TabIndex = 208
        Me.btn_H2_DeleteAll.Text = "BRISANJE SVIH STAVKI (DEL)"
        Me.btn_H2_DeleteAll.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_H3_R1
        '
        Me.btn_H3_R1.AcceptsFocus = False
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.Black
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor3DBase = System.Drawing.Color.White
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.btn_H3_R1.Appearance = Appearance7
        Me.btn_H3_R1.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_H3_R1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_H3_R1.Location = New System.Drawing.Point(228, 3)
        Me.btn_H3_R1.Name = "btn_H3_R1"
        Me.btn_H3_R1.ShowOutline = False
        Me.btn_H3_R1.Size = New System.Drawing.Size(110, 43)
        Me.btn_H3_R1.TabIndex = 197
        Me.btn_H3_R1.Text = "FIRMA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F6)"
        Me.btn_H3_R1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_H4_Kontakt
        '
        Me.btn_H4_Kontakt.AcceptsFocus = False
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.Black
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor3DBase = System.Drawing.Color.White
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.btn_H4_Kontakt.Appearance = Appearance6
        Me.btn_H4_Kontakt.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_H4_Kontakt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_H4_Kontakt.Location = New System.Drawing.Point(340, 3)
        Me.btn_H4_Kontakt.Name = "btn_H4_Kontakt"
        Me.btn_H4_Kontakt.ShowOutline = False
        Me.btn_H4_Kontakt.Size = New System.Drawing.Size(110, 43)
        Me.btn_H4_Kontakt.TabIndex = 215
        Me.btn_H4_Kontakt.Text = "KONTAKT OSOBA (F7)"
        Me.btn_H4_Kontakt.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnNapojnice)
        Me.Panel1.Controls.Add(Me.btn_H5_NP)
        Me.Panel1.Controls.Add(Me.btn_H6_Napomena)
        Me.Panel1.Controls.Add(Me.btn_H8_Membership)
        Me.Panel1.Location = New System.Drawing.Point(2, 367)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(448, 49)
        Me.Panel1.TabIndex = 336
        '
        'btn_H5_NP
        '
        Me.btn_H5_NP.AcceptsFocus = False
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.Black
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor3DBase = System.Drawing.Color.White
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.btn_H5_NP.Appearance = Appearance4
        Me.btn_H5_NP.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_H5_NP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_H5_NP.Location = New System.Drawing.Point(3, 3)
        Me.btn_H5_NP.Name = "btn_H5_NP"
        Me.btn_H5_NP.ShowOutline = False
        Me.btn_H5_NP.Size = New System.Drawing.Size(110, 43)
        Me.btn_H5_NP.TabIndex = 198
        Me.btn_H5_NP.Text = "NAČIN PLAĆANJA (F8)"
        Me.btn_H5_NP.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_H6_Napomena
        '
        Me.btn_H6_Napomena.AcceptsFocus = False
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.Black
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.BorderColor3DBase = System.Drawing.Color.White
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.btn_H6_Napomena.Appearance = Appearance10
        Me.btn_H6_Napomena.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_H6_Napomena.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_H6_Napomena.Location = New System.Drawing.Point(115, 3)
        Me.btn_H6_Napomena.Name = "btn_H6_Napomena"
        Me.btn_H6_Napomena.ShowOutline = False
        Me.btn_H6_Napomena.Size = New System.Drawing.Size(110, 43)
        Me.btn_H6_Napomena.TabIndex = 211
        Me.btn_H6_Napomena.Text = "NAPOMENA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F9)"
        Me.btn_H6_Napomena.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_H8_Membership
        '
        Me.btn_H8_Membership.AcceptsFocus = False
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance46.BackColor2 = System.Drawing.Color.Black
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.BorderColor3DBase = System.Drawing.Color.White
        Appearance46.ForeColor = System.Drawing.Color.White
        Me.btn_H8_Membership.Appearance = Appearance46
        Me.btn_H8_Membership.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_H8_Membership.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_H8_Membership.Location = New System.Drawing.Point(335, 3)
        Me.btn_H8_Membership.Name = "btn_H8_Membership"
        Me.btn_H8_Membership.ShowOutline = False
        Me.btn_H8_Membership.Size = New System.Drawing.Size(110, 43)
        Me.btn_H8_Membership.TabIndex = 214
        Me.btn_H8_Membership.Text = "ČLANSKE ISKAZNICE"
        Me.btn_H8_Membership.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 338
        Me.Label3.Text = "Barkod:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSearch
        '
        Me.txtSearch.AcceptsTab = True
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(3, 22)
        Me.txtSearch.MaxLength = 70
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(140, 23)
        Me.txtSearch.TabIndex = 1
        '
        'btnKontrolniCentar
        '
        Me.btnKontrolniCentar.AcceptsFocus = False
        Me.btnKontrolniCentar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.BackColor = System.Drawing.Color.Yellow
        Appearance42.BackColor2 = System.Drawing.Color.LightGray
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance42.ForeColor = System.Drawing.Color.Black
        Me.btnKontrolniCentar.Appearance = Appearance42
        Me.btnKontrolniCentar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnKontrolniCentar.Location = New System.Drawing.Point(336, 2)
        Me.btnKontrolniCentar.Name = "btnKontrolniCentar"
        Me.btnKontrolniCentar.ShowOutline = False
        Me.btnKontrolniCentar.Size = New System.Drawing.Size(114, 41)
        Me.btnKontrolniCentar.TabIndex = 203
        Me.btnKontrolniCentar.Text = "KONTROLNI CENTAR (F10)"
        Me.btnKontrolniCentar.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panel_list_vertical
        '
        Me.panel_list_vertical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_list_vertical.Controls.Add(Me.btn_list_vertical_1)
        Me.panel_list_vertical.Controls.Add(Me.btn_list_vertical_2)
        Me.panel_list_vertical.Controls.Add(Me.btn_list_vertical_3)
        Me.panel_list_vertical.Controls.Add(Me.btn_list_vertical_5)
        Me.panel_list_vertical.Controls.Add(Me.btn_list_vertical_4)
        Me.panel_list_vertical.Location = New System.Drawing.Point(377, 46)
        Me.panel_list_vertical.Name = "panel_list_vertical"
        Me.panel_list_vertical.Size = New System.Drawing.Size(73, 269)
        Me.panel_list_vertical.TabIndex = 334
        '
        'btn_list_vertical_1
        '
        Me.btn_list_vertical_1.AcceptsFocus = False
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance41.BackColor2 = System.Drawing.Color.Black
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.BorderColor3DBase = System.Drawing.Color.White
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.Image = My.Resources.Resources.Izbaci
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_list_vertical_1.Appearance = Appearance41
        Me.btn_list_vertical_1.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_list_vertical_1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_list_vertical_1.ImageSize = New System.Drawing.Size(30, 30)
        Me.btn_list_vertical_1.Location = New System.Drawing.Point(3, 2)
        Me.btn_list_vertical_1.Name = "btn_list_vertical_1"
        Me.btn_list_vertical_1.ShowOutline = False
        Me.btn_list_vertical_1.Size = New System.Drawing.Size(67, 52)
        Me.btn_list_vertical_1.TabIndex = 0
        Me.btn_list_vertical_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_list_vertical_2
        '
        Me.btn_list_vertical_2.AcceptsFocus = False
        Appearance48.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance48.BackColor2 = System.Drawing.Color.Black
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.BorderColor3DBase = System.Drawing.Color.White
        Appearance48.ForeColor = System.Drawing.Color.White
        Appearance48.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance48.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_list_vertical_2.Appearance = Appearance48
        Me.btn_list_vertical_2.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_list_vertical_2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_list_vertical_2.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_list_vertical_2.Location = New System.Drawing.Point(3, 54)
        Me.btn_list_vertical_2.Name = "btn_list_vertical_2"
        Me.btn_list_vertical_2.ShowOutline = False
        Me.btn_list_vertical_2.Size = New System.Drawing.Size(67, 52)
        Me.btn_list_vertical_2.TabIndex = 1
        Me.btn_list_vertical_2.Text = "%"
        Me.btn_list_vertical_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_list_vertical_3
        '
        Me.btn_list_vertical_3.AcceptsFocus = False
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance33.BackColor2 = System.Drawing.Color.Black
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.BorderColor3DBase = System.Drawing.Color.White
        Appearance33.ForeColor = System.Drawing.Color.White
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance33.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_list_vertical_3.Appearance = Appearance33
        Me.btn_list_vertical_3.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_list_vertical_3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_list_vertical_3.ImageSize = New System.Drawing.Size(32, 32)
        Me.btn_list_vertical_3.Location = New System.Drawing.Point(3, 106)
        Me.btn_list_vertical_3.Name = "btn_list_vertical_3"
        Me.btn_list_vertical_3.ShowOutline = False
        Me.btn_list_vertical_3.Size = New System.Drawing.Size(67, 52)
        Me.btn_list_vertical_3.TabIndex = 2
        Me.btn_list_vertical_3.Text = "KOL."
        Me.btn_list_vertical_3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_list_vertical_5
        '
        Me.btn_list_vertical_5.AcceptsFocus = False
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.Black
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.BorderColor3DBase = System.Drawing.Color.White
        Appearance8.ForeColor = System.Drawing.Color.White
        Appearance8.Image = My.Resources.Resources.ARROW_DOWN_G
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_list_vertical_5.Appearance = Appearance8
        Me.btn_list_vertical_5.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_list_vertical_5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_list_vertical_5.ImageSize = New System.Drawing.Size(30, 30)
        Me.btn_list_vertical_5.Location = New System.Drawing.Point(3, 210)
        Me.btn_list_vertical_5.Name = "btn_list_vertical_5"
        Me.btn_list_vertical_5.Size = New System.Drawing.Size(67, 52)
        Me.btn_list_vertical_5.TabIndex = 4
        Me.btn_list_vertical_5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_list_vertical_4
        '
        Me.btn_list_vertical_4.AcceptsFocus = False
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance49.BackColor2 = System.Drawing.Color.Black
        Appearance49.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance49.BorderColor3DBase = System.Drawing.Color.White
        Appearance49.ForeColor = System.Drawing.Color.White
        Appearance49.Image = My.Resources.Resources.ARROW_UP_G
        Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_list_vertical_4.Appearance = Appearance49
        Me.btn_list_vertical_4.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btn_list_vertical_4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_list_vertical_4.ImageSize = New System.Drawing.Size(30, 30)
        Me.btn_list_vertical_4.Location = New System.Drawing.Point(3, 158)
        Me.btn_list_vertical_4.Name = "btn_list_vertical_4"
        Me.btn_list_vertical_4.ShowOutline = False
        Me.btn_list_vertical_4.Size = New System.Drawing.Size(67, 52)
        Me.btn_list_vertical_4.TabIndex = 3
        Me.btn_list_vertical_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panIznosTotal
        '
        Me.panIznosTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panIznosTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panIznosTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panIznosTotal.Controls.Add(Me.lbl_iznos_bez_popusta_static)
        Me.panIznosTotal.Controls.Add(Me.lblTotal)
        Me.panIznosTotal.Controls.Add(Me.lblPDV)
        Me.panIznosTotal.Controls.Add(Me.lbl_Price_BezPopusta)
        Me.panIznosTotal.Controls.Add(Me.lbl_discount)
        Me.panIznosTotal.Controls.Add(Me.lbl_discount_stat)
        Me.panIznosTotal.Location = New System.Drawing.Point(187, 419)
        Me.panIznosTotal.Name = "panIznosTotal"
        Me.panIznosTotal.Size = New System.Drawing.Size(263, 109)
        Me.panIznosTotal.TabIndex = 21
        '
        'lbl_iznos_bez_popusta_static
        '
        Me.lbl_iznos_bez_popusta_static.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_iznos_bez_popusta_static.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_iznos_bez_popusta_static.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_iznos_bez_popusta_static.Location = New System.Drawing.Point(1, 83)
        Me.lbl_iznos_bez_popusta_static.Name = "lbl_iznos_bez_popusta_static"
        Me.lbl_iznos_bez_popusta_static.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_iznos_bez_popusta_static.Size = New System.Drawing.Size(63, 22)
        Me.lbl_iznos_bez_popusta_static.TabIndex = 3
        Me.lbl_iznos_bez_popusta_static.Text = "Bez pop.:"
        Me.lbl_iznos_bez_popusta_static.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.AutoEllipsis = True
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(1, 0)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(256, 53)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "562.435,56"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblPDV
        '
        Me.lblPDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPDV.AutoEllipsis = True
        Me.lblPDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPDV.ForeColor = System.Drawing.Color.Black
        Me.lblPDV.Location = New System.Drawing.Point(6, 53)
        Me.lblPDV.Name = "lblPDV"
        Me.lblPDV.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPDV.Size = New System.Drawing.Size(82, 26)
        Me.lblPDV.TabIndex = 12
        Me.lblPDV.Text = "435,56"
        Me.lblPDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPDV.Visible = False
        '
        'lbl_Price_BezPopusta
        '
        Me.lbl_Price_BezPopusta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Price_BezPopusta.AutoEllipsis = True
        Me.lbl_Price_BezPopusta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Price_BezPopusta.ForeColor = System.Drawing.Color.Black
        Me.lbl_Price_BezPopusta.Location = New System.Drawing.Point(63, 83)
        Me.lbl_Price_BezPopusta.Name = "lbl_Price_BezPopusta"
        Me.lbl_Price_BezPopusta.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_Price_BezPopusta.Size = New System.Drawing.Size(85, 22)
        Me.lbl_Price_BezPopusta.TabIndex = 4
        Me.lbl_Price_BezPopusta.Text = "4.134,45"
        '
        'lbl_discount
        '
        Me.lbl_discount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_discount.AutoEllipsis = True
        Me.lbl_discount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_discount.ForeColor = System.Drawing.Color.Black
        Me.lbl_discount.Location = New System.Drawing.Point(201, 83)
        Me.lbl_discount.Name = "lbl_discount"
        Me.lbl_discount.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_discount.Size = New System.Drawing.Size(54, 22)
        Me.lbl_discount.TabIndex = 2
        Me.lbl_discount.Text = "x 34%"
        '
        'lbl_discount_stat
        '
        Me.lbl_discount_stat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_discount_stat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_discount_stat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_discount_stat.Location = New System.Drawing.Point(135, 83)
        Me.lbl_discount_stat.Name = "lbl_discount_stat"
        Me.lbl_discount_stat.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_discount_stat.Size = New System.Drawing.Size(60, 22)
        Me.lbl_discount_stat.TabIndex = 1
        Me.lbl_discount_stat.Text = "Popust:"
        Me.lbl_discount_stat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Zakljucak
        '
        Me.btn_Zakljucak.AcceptsFocus = False
        Me.btn_Zakljucak.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackColor = System.Drawing.Color.DarkGreen
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.btn_Zakljucak.Appearance = Appearance9
        Me.btn_Zakljucak.Font = New System.Drawing.Font("Tahoma", 17.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Zakljucak.Location = New System.Drawing.Point(4, 531)
        Me.btn_Zakljucak.Name = "btn_Zakljucak"
        Me.btn_Zakljucak.ShowOutline = False
        Me.btn_Zakljucak.Size = New System.Drawing.Size(446, 64)
        Me.btn_Zakljucak.TabIndex = 10
        Me.btn_Zakljucak.TabStop = False
        Me.btn_Zakljucak.Text = "ZAKLJUČAK (F5 / End)"
        Me.btn_Zakljucak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panBillDetail
        '
        Me.panBillDetail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panBillDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panBillDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panBillDetail.Controls.Add(Me.Label4)
        Me.panBillDetail.Controls.Add(Me.lblContact)
        Me.panBillDetail.Controls.Add(Me.Label2)
        Me.panBillDetail.Controls.Add(Me.Label1)
        Me.panBillDetail.Controls.Add(Me.lblPaymentType)
        Me.panBillDetail.Controls.Add(Me.lbl_napomena)
        Me.panBillDetail.Controls.Add(Me.lblCompany)
        Me.panBillDetail.Location = New System.Drawing.Point(4, 419)
        Me.panBillDetail.Name = "panBillDetail"
        Me.panBillDetail.Size = New System.Drawing.Size(180, 109)
        Me.panBillDetail.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(3, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(56, 22)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Kontakt:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContact.AutoEllipsis = True
        Me.lblContact.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblContact.ForeColor = System.Drawing.Color.Black
        Me.lblContact.Location = New System.Drawing.Point(59, 45)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblContact.Size = New System.Drawing.Size(119, 21)
        Me.lblContact.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(56, 22)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Firma:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(56, 22)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Plaćanje:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPaymentType
        '
        Me.lblPaymentType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPaymentType.AutoEllipsis = True
        Me.lblPaymentType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPaymentType.ForeColor = System.Drawing.Color.Black
        Me.lblPaymentType.Location = New System.Drawing.Point(59, 4)
        Me.lblPaymentType.Name = "lblPaymentType"
        Me.lblPaymentType.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPaymentType.Size = New System.Drawing.Size(114, 22)
        Me.lblPaymentType.TabIndex = 14
        Me.lblPaymentType.Text = "GOTOVINA"
        '
        'lbl_napomena
        '
        Me.lbl_napomena.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_napomena.AutoEllipsis = True
        Me.lbl_napomena.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lbl_napomena.ForeColor = System.Drawing.Color.Black
        Me.lbl_napomena.Location = New System.Drawing.Point(6, 66)
        Me.lbl_napomena.Name = "lbl_napomena"
        Me.lbl_napomena.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lbl_napomena.Size = New System.Drawing.Size(164, 39)
        Me.lbl_napomena.TabIndex = 6
        Me.lbl_napomena.Text = resources.GetString("lbl_napomena.Text")
        Me.lbl_napomena.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompany.AutoEllipsis = True
        Me.lblCompany.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Black
        Me.lblCompany.Location = New System.Drawing.Point(59, 24)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblCompany.Size = New System.Drawing.Size(116, 21)
        Me.lblCompany.TabIndex = 16
        Me.lblCompany.Text = "COMPANY D.O.O."
        '
        'btnBlagajna
        '
        Me.btnBlagajna.AcceptsFocus = False
        Me.btnBlagajna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance37.BackColor2 = System.Drawing.Color.Black
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.BorderColor3DBase = System.Drawing.Color.White
        Appearance37.ForeColor = System.Drawing.Color.White
        Appearance37.Image = My.Resources.Resources.BLAGAJNA
        Appearance37.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance37.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnBlagajna.Appearance = Appearance37
        Me.btnBlagajna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBlagajna.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btnBlagajna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBlagajna.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnBlagajna.HotTrackAppearance = Appearance36
        Me.btnBlagajna.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnBlagajna.Location = New System.Drawing.Point(146, 2)
        Me.btnBlagajna.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBlagajna.Name = "btnBlagajna"
        Me.btnBlagajna.ShowOutline = False
        Me.btnBlagajna.Size = New System.Drawing.Size(35, 41)
        Me.btnBlagajna.TabIndex = 220
        Me.btnBlagajna.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBlagajna.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGridSettings
        '
        Me.btnGridSettings.AcceptsFocus = False
        Me.btnGridSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance39.BackColor2 = System.Drawing.Color.Black
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.BorderColor3DBase = System.Drawing.Color.White
        Appearance39.ForeColor = System.Drawing.Color.White
        Appearance39.Image = My.Resources.Resources.Settings
        Appearance39.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance39.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnGridSettings.Appearance = Appearance39
        Me.btnGridSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGridSettings.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btnGridSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGridSettings.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnGridSettings.HotTrackAppearance = Appearance38
        Me.btnGridSettings.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnGridSettings.Location = New System.Drawing.Point(184, 2)
        Me.btnGridSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGridSettings.Name = "btnGridSettings"
        Me.btnGridSettings.ShowOutline = False
        Me.btnGridSettings.Size = New System.Drawing.Size(35, 41)
        Me.btnGridSettings.TabIndex = 219
        Me.btnGridSettings.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGridSettings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDiscount
        '
        Me.btnDiscount.AcceptsFocus = False
        Me.btnDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance30.BackColor2 = System.Drawing.Color.Black
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.BorderColor3DBase = System.Drawing.Color.White
        Appearance30.ForeColor = System.Drawing.Color.White
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDiscount.Appearance = Appearance30
        Me.btnDiscount.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDiscount.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btnDiscount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDiscount.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnDiscount.HotTrackAppearance = Appearance2
        Me.btnDiscount.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnDiscount.Location = New System.Drawing.Point(260, 2)
        Me.btnDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.ShowOutline = False
        Me.btnDiscount.Size = New System.Drawing.Size(35, 41)
        Me.btnDiscount.TabIndex = 217
        Me.btnDiscount.Text = "%"
        Me.btnDiscount.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDiscount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnBillList
        '
        Me.btnBillList.AcceptsFocus = False
        Me.btnBillList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.Black
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor3DBase = System.Drawing.Color.White
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = My.Resources.Resources.BILL_LAST
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnBillList.Appearance = Appearance5
        Me.btnBillList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBillList.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.btnBillList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBillList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnBillList.HotTrackAppearance = Appearance17
        Me.btnBillList.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnBillList.Location = New System.Drawing.Point(222, 2)
        Me.btnBillList.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBillList.Name = "btnBillList"
        Me.btnBillList.ShowOutline = False
        Me.btnBillList.Size = New System.Drawing.Size(35, 41)
        Me.btnBillList.TabIndex = 216
        Me.btnBillList.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnBillList.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdStavke
        '
        Me.grdStavke.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStavke.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdStavke.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonConnectorStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdStavke.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.grdStavke.DisplayLayout.AddNewBox.Prompt = "Dodaj stavku"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.grdStavke.DisplayLayout.Appearance = Appearance15
        Me.grdStavke.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdStavke.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdStavke.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.grdStavke.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdStavke.Location = New System.Drawing.Point(3, 46)
        Me.grdStavke.Name = "grdStavke"
        Me.grdStavke.Size = New System.Drawing.Size(369, 269)
        Me.grdStavke.TabIndex = 1
        '
        'btnRUC
        '
        Me.btnRUC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRUC.Appearance = Appearance14
        Me.btnRUC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnRUC.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnRUC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRUC.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnRUC.HotTrackAppearance = Appearance13
        Me.btnRUC.Location = New System.Drawing.Point(261, 2)
        Me.btnRUC.Margin = New System.Windows.Forms.Padding(0)
        Me.btnRUC.Name = "btnRUC"
        Me.btnRUC.ShowOutline = False
        Me.btnRUC.Size = New System.Drawing.Size(35, 41)
        Me.btnRUC.TabIndex = 333
        Me.btnRUC.Text = "RUC"
        Me.btnRUC.UseHotTracking = Infragistics.Win.DefaultableBoolean.[False]
        Me.btnRUC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panTitle
        '
        Me.panTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.panTitle.Controls.Add(Me.lbl_fiskalizacija_settings)
        Me.panTitle.Controls.Add(Me.lbl_Maloprodaja_Name)
        Me.panTitle.Controls.Add(Me.lbl_certifikat_settings)
        Me.panTitle.Controls.Add(Me.lbl_nap_uredaj_settings)
        Me.panTitle.Controls.Add(Me.lbl_nap_posl_prostor_settings)
        Me.panTitle.Controls.Add(Me.lblUnfiscal)
        Me.panTitle.Location = New System.Drawing.Point(1, 1)
        Me.panTitle.Name = "panTitle"
        Me.panTitle.Size = New System.Drawing.Size(967, 58)
        Me.panTitle.TabIndex = 336
        '
        'lbl_fiskalizacija_settings
        '
        Me.lbl_fiskalizacija_settings.AutoEllipsis = True
        Me.lbl_fiskalizacija_settings.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_fiskalizacija_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_fiskalizacija_settings.Location = New System.Drawing.Point(3, 5)
        Me.lbl_fiskalizacija_settings.Name = "lbl_fiskalizacija_settings"
        Me.lbl_fiskalizacija_settings.Size = New System.Drawing.Size(182, 16)
        Me.lbl_fiskalizacija_settings.TabIndex = 204
        Me.lbl_fiskalizacija_settings.Text = "X Fiskalizacija: DA  DEMO"
        Me.lbl_fiskalizacija_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Maloprodaja_Name
        '
        Me.lbl_Maloprodaja_Name.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Maloprodaja_Name.AutoEllipsis = True
        Me.lbl_Maloprodaja_Name.Font = New System.Drawing.Font("Tahoma", 23.35!, System.Drawing.FontStyle.Bold)
        Me.lbl_Maloprodaja_Name.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_Maloprodaja_Name.Location = New System.Drawing.Point(341, 0)
        Me.lbl_Maloprodaja_Name.Name = "lbl_Maloprodaja_Name"
        Me.lbl_Maloprodaja_Name.Size = New System.Drawing.Size(626, 58)
        Me.lbl_Maloprodaja_Name.TabIndex = 193
        Me.lbl_Maloprodaja_Name.Text = "COMPANY D.O.O."
        Me.lbl_Maloprodaja_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_certifikat_settings
        '
        Me.lbl_certifikat_settings.AutoEllipsis = True
        Me.lbl_certifikat_settings.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_certifikat_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_certifikat_settings.Location = New System.Drawing.Point(3, 22)
        Me.lbl_certifikat_settings.Name = "lbl_certifikat_settings"
        Me.lbl_certifikat_settings.Size = New System.Drawing.Size(182, 16)
        Me.lbl_certifikat_settings.TabIndex = 205
        Me.lbl_certifikat_settings.Text = "X Certifikat: Greška DEMO"
        Me.lbl_certifikat_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nap_uredaj_settings
        '
        Me.lbl_nap_uredaj_settings.AutoEllipsis = True
        Me.lbl_nap_uredaj_settings.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_nap_uredaj_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_nap_uredaj_settings.Location = New System.Drawing.Point(186, 5)
        Me.lbl_nap_uredaj_settings.Name = "lbl_nap_uredaj_settings"
        Me.lbl_nap_uredaj_settings.Size = New System.Drawing.Size(167, 16)
        Me.lbl_nap_uredaj_settings.TabIndex = 206
        Me.lbl_nap_uredaj_settings.Text = "X Nap.uređaj: 123     Slij: P"
        Me.lbl_nap_uredaj_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nap_posl_prostor_settings
        '
        Me.lbl_nap_posl_prostor_settings.AutoEllipsis = True
        Me.lbl_nap_posl_prostor_settings.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_nap_posl_prostor_settings.ForeColor = System.Drawing.Color.White
        Me.lbl_nap_posl_prostor_settings.Location = New System.Drawing.Point(186, 22)
        Me.lbl_nap_posl_prostor_settings.Name = "lbl_nap_posl_prostor_settings"
        Me.lbl_nap_posl_prostor_settings.Size = New System.Drawing.Size(167, 16)
        Me.lbl_nap_posl_prostor_settings.TabIndex = 207
        Me.lbl_nap_posl_prostor_settings.Text = "X Posl.Prostor: Poslovnica 1"
        Me.lbl_nap_posl_prostor_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnfiscal
        '
        Me.lblUnfiscal.AutoEllipsis = True
        Me.lblUnfiscal.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblUnfiscal.ForeColor = System.Drawing.Color.White
        Me.lblUnfiscal.Location = New System.Drawing.Point(3, 38)
        Me.lblUnfiscal.Name = "lblUnfiscal"
        Me.lblUnfiscal.Size = New System.Drawing.Size(340, 16)
        Me.lblUnfiscal.TabIndex = 221
        Me.lblUnfiscal.Text = "X Broj nefiskaliziranih računa:  - "
        Me.lblUnfiscal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan3
        '
        Me.pan3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan3.Controls.Add(Me.pan1)
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan3.Location = New System.Drawing.Point(0, 0)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(453, 597)
        Me.pan3.TabIndex = 2
        '
        'UltraTabControl_Artikli
        '
        Me.UltraTabControl_Artikli.AlphaBlendMode = Infragistics.Win.AlphaBlendMode.Disabled
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.FontData.BoldAsString = "True"
        Me.UltraTabControl_Artikli.Appearance = Appearance26
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl8)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl9)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl10)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl11)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl12)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl13)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl14)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl15)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl16)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl17)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl18)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl19)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl20)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl21)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl22)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl23)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl24)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl25)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl26)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl27)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl28)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl29)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl30)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl31)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl32)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl33)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl34)
        Me.UltraTabControl_Artikli.Controls.Add(Me.UltraTabPageControl35)
        Me.UltraTabControl_Artikli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl_Artikli.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTabControl_Artikli.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl_Artikli.MaxTabWidth = 100
        Me.UltraTabControl_Artikli.MinTabWidth = 70
        Me.UltraTabControl_Artikli.MultiRowSelectionStyle = Infragistics.Win.UltraWinTabs.MultiRowSelectionStyle.KeepSelectedTabInView
        Me.UltraTabControl_Artikli.Name = "UltraTabControl_Artikli"
        Me.UltraTabControl_Artikli.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl_Artikli.ShowToolTips = False
        Me.UltraTabControl_Artikli.Size = New System.Drawing.Size(511, 597)
        Appearance11.FontData.SizeInPoints = 11.0!
        Me.UltraTabControl_Artikli.TabHeaderAreaAppearance = Appearance11
        Me.UltraTabControl_Artikli.TabIndex = 215
        Me.UltraTabControl_Artikli.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowFixed
        Appearance16.TextHAlignAsString = "Left"
        Me.UltraTabControl_Artikli.TabListButtonAppearance = Appearance16
        Me.UltraTabControl_Artikli.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Me.UltraTabControl_Artikli.TabPageMargins.Left = 0
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tab0"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "tab1"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "tab2"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "tab3"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "tab4"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "tab5"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "tab6"
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "tab7"
        UltraTab9.TabPage = Me.UltraTabPageControl9
        UltraTab9.Text = "tab8"
        UltraTab10.TabPage = Me.UltraTabPageControl10
        UltraTab10.Text = "tab9"
        UltraTab11.TabPage = Me.UltraTabPageControl11
        UltraTab11.Text = "tab10"
        UltraTab12.TabPage = Me.UltraTabPageControl12
        UltraTab12.Text = "tab11"
        UltraTab13.TabPage = Me.UltraTabPageControl13
        UltraTab13.Text = "tab12"
        UltraTab14.TabPage = Me.UltraTabPageControl14
        UltraTab14.Text = "tab13"
        UltraTab15.TabPage = Me.UltraTabPageControl15
        UltraTab15.Text = "tab14"
        UltraTab16.TabPage = Me.UltraTabPageControl16
        UltraTab16.Text = "tab15"
        UltraTab17.TabPage = Me.UltraTabPageControl17
        UltraTab17.Text = "tab16"
        UltraTab18.TabPage = Me.UltraTabPageControl18
        UltraTab18.Text = "tab17"
        UltraTab19.TabPage = Me.UltraTabPageControl19
        UltraTab19.Text = "tab18"
        UltraTab20.TabPage = Me.UltraTabPageControl20
        UltraTab20.Text = "tab19"
        UltraTab21.TabPage = Me.UltraTabPageControl21
        UltraTab21.Text = "tab20"
        UltraTab22.TabPage = Me.UltraTabPageControl22
        UltraTab22.Text = "tab21"
        UltraTab23.TabPage = Me.UltraTabPageControl23
        UltraTab23.Text = "tab22"
        UltraTab24.TabPage = Me.UltraTabPageControl24
        UltraTab24.Text = "tab23"
        UltraTab25.TabPage = Me.UltraTabPageControl25
        UltraTab25.Text = "tab24"
        UltraTab26.TabPage = Me.UltraTabPageControl26
        UltraTab26.Text = "tab25"
        UltraTab27.TabPage = Me.UltraTabPageControl27
        UltraTab27.Text = "tab26"
        UltraTab28.TabPage = Me.UltraTabPageControl28
        UltraTab28.Text = "tab27"
        UltraTab29.TabPage = Me.UltraTabPageControl29
        UltraTab29.Text = "tab28"
        UltraTab30.TabPage = Me.UltraTabPageControl30
        UltraTab30.Text = "tab29"
        UltraTab31.TabPage = Me.UltraTabPageControl31
        UltraTab31.Text = "tab30"
        UltraTab32.TabPage = Me.UltraTabPageControl32
        UltraTab32.Text = "tab31"
        UltraTab33.TabPage = Me.UltraTabPageControl33
        UltraTab33.Text = "tab32"
        UltraTab34.TabPage = Me.UltraTabPageControl34
        UltraTab34.Text = "tab33"
        UltraTab35.TabPage = Me.UltraTabPageControl35
        UltraTab35.Text = "tab34"
        Me.UltraTabControl_Artikli.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10, UltraTab11, UltraTab12, UltraTab13, UltraTab14, UltraTab15, UltraTab16, UltraTab17, UltraTab18, UltraTab19, UltraTab20, UltraTab21, UltraTab22, UltraTab23, UltraTab24, UltraTab25, UltraTab26, UltraTab27, UltraTab28, UltraTab29, UltraTab30, UltraTab31, UltraTab32, UltraTab33, UltraTab34, UltraTab35})
        Me.UltraTabControl_Artikli.TabSize = New System.Drawing.Size(60, 120)
        Me.UltraTabControl_Artikli.TabsPerRow = 1
        Me.UltraTabControl_Artikli.TabStop = False
        Me.UltraTabControl_Artikli.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.Horizontal
        Me.UltraTabControl_Artikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(385, 593)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(906, 194)
        '
        'bwFileSave
        '
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 62)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.UltraTabControl_Artikli)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pan3)
        Me.SplitContainer1.Size = New System.Drawing.Size(968, 597)
        Me.SplitContainer1.SplitterDistance = 511
        Me.SplitContainer1.TabIndex = 322
        Me.SplitContainer1.TabStop = False
        '
        'panMain
        '
        Me.panMain.Controls.Add(Me.SplitContainer1)
        Me.panMain.Controls.Add(Me.panTitle)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 0)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(968, 662)
        Me.panMain.TabIndex = 324
        '
        'ttInfo
        '
        '
        'bwUnsigned
        '
        '
        'btnNapojnice
        '
        Me.btnNapojnice.AcceptsFocus = False
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(92, Byte), Integer))
        Appearance31.BackColor2 = System.Drawing.Color.Black
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.White
        Me.btnNapojnice.Appearance = Appearance31
        Me.btnNapojnice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnNapojnice.Location = New System.Drawing.Point(229, 3)
        Me.btnNapojnice.Name = "btnNapojnice"
        Me.btnNapojnice.ShowOutline = False
        Me.btnNapojnice.Size = New System.Drawing.Size(102, 43)
        Me.btnNapojnice.TabIndex = 217
        Me.btnNapojnice.Text = "NAPOJNICE"
        Me.btnNapojnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_POS_TOUCH_VERTIKAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(968, 662)
        Me.Controls.Add(Me.panMain)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_POS_TOUCH_VERTIKAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl11.ResumeLayout(False)
        Me.UltraTabPageControl12.ResumeLayout(False)
        Me.UltraTabPageControl13.ResumeLayout(False)
        Me.UltraTabPageControl14.ResumeLayout(False)
        Me.UltraTabPageControl15.ResumeLayout(False)
        Me.UltraTabPageControl16.ResumeLayout(False)
        Me.UltraTabPageControl17.ResumeLayout(False)
        Me.UltraTabPageControl18.ResumeLayout(False)
        Me.UltraTabPageControl19.ResumeLayout(False)
        Me.UltraTabPageControl20.ResumeLayout(False)
        Me.UltraTabPageControl21.ResumeLayout(False)
        Me.UltraTabPageControl22.ResumeLayout(False)
        Me.UltraTabPageControl23.ResumeLayout(False)
        Me.UltraTabPageControl24.ResumeLayout(False)
        Me.UltraTabPageControl25.ResumeLayout(False)
        Me.UltraTabPageControl26.ResumeLayout(False)
        Me.UltraTabPageControl27.ResumeLayout(False)
        Me.UltraTabPageControl28.ResumeLayout(False)
        Me.UltraTabPageControl29.ResumeLayout(False)
        Me.UltraTabPageControl30.ResumeLayout(False)
        Me.UltraTabPageControl31.ResumeLayout(False)
        Me.UltraTabPageControl32.ResumeLayout(False)
        Me.UltraTabPageControl33.ResumeLayout(False)
        Me.UltraTabPageControl34.ResumeLayout(False)
        Me.UltraTabPageControl35.ResumeLayout(False)
        Me.cmsCoppy.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.panel_list_horizontal.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_list_vertical.ResumeLayout(False)
        Me.panIznosTotal.ResumeLayout(False)
        Me.panBillDetail.ResumeLayout(False)
        CType(Me.grdStavke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTitle.ResumeLayout(False)
        Me.pan3.ResumeLayout(False)
        CType(Me.UltraTabControl_Artikli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl_Artikli.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
