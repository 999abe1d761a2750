<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MEM_ZaduzenjaLista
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MEM_ZaduzenjaLista))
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.panCompany = New System.Windows.Forms.Panel()
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton()
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel()
        Me.cbCompany = New System.Windows.Forms.CheckBox()
        Me.panVrsta = New System.Windows.Forms.Panel()
        Me.btnListaClanarinaTip = New Infragistics.Win.Misc.UltraButton()
        Me.lblClanarinaTip = New Infragistics.Win.Misc.UltraLabel()
        Me.cbVrsta = New System.Windows.Forms.CheckBox()
        Me.cbOtvoreneZatvorene = New System.Windows.Forms.CheckBox()
        Me.cmbOtvoreneZatvorene = New System.Windows.Forms.ComboBox()
        Me.panCLANSKA_ISKAZNICA = New System.Windows.Forms.Panel()
        Me.lblCLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraLabel()
        Me.btnList_CLANSKA_ISKAZNICA = New Infragistics.Win.Misc.UltraButton()
        Me.cbClanskaIskaznica = New System.Windows.Forms.CheckBox()
        Me.txtSearch = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.statSearchZaduzenja = New System.Windows.Forms.Label()
        Me.panDate = New System.Windows.Forms.Panel()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbDateZaduzenja = New System.Windows.Forms.CheckBox()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.btnSendMail = New Infragistics.Win.Misc.UltraButton()
        Me.btnAutoZaduzenja = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspis = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnADD = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.panSelect = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan1.SuspendLayout()
        Me.panCompany.SuspendLayout()
        Me.panVrsta.SuspendLayout()
        Me.panCLANSKA_ISKAZNICA.SuspendLayout()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDate.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan4.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.panSelect.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(877, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "xZaduženja "
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.panCompany)
        Me.pan1.Controls.Add(Me.cbCompany)
        Me.pan1.Controls.Add(Me.panVrsta)
        Me.pan1.Controls.Add(Me.cbVrsta)
        Me.pan1.Controls.Add(Me.cbOtvoreneZatvorene)
        Me.pan1.Controls.Add(Me.cmbOtvoreneZatvorene)
        Me.pan1.Controls.Add(Me.panCLANSKA_ISKAZNICA)
        Me.pan1.Controls.Add(Me.cbClanskaIskaznica)
        Me.pan1.Controls.Add(Me.txtSearch)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.statSearchZaduzenja)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.cbDateZaduzenja)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(246, 483)
        Me.pan1.TabIndex = 0
        '
        'panCompany
        '
        Me.panCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCompany.Controls.Add(Me.btnListComp)
        Me.panCompany.Controls.Add(Me.lblCompany)
        Me.panCompany.Location = New System.Drawing.Point(92, 143)
        Me.panCompany.Name = "panCompany"
        Me.panCompany.Size = New System.Drawing.Size(148, 32)
        Me.panCompany.TabIndex = 6
        Me.panCompany.Visible = False
        '
        'btnListComp
        '
        Me.btnListComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = My.Resources.Resources.find2
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListComp.Appearance = Appearance1
        Me.btnListComp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListComp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListComp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListComp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListComp.HotTrackAppearance = Appearance2
        Me.btnListComp.Location = New System.Drawing.Point(112, 1)
        Me.btnListComp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListComp.Name = "btnListComp"
        Me.btnListComp.ShowOutline = False
        Me.btnListComp.Size = New System.Drawing.Size(35, 30)
        Me.btnListComp.TabIndex = 0
        Me.btnListComp.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblCompany.Appearance = Appearance3
        Me.lblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(1, 5)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(109, 23)
        Me.lblCompany.TabIndex = 351
        '
        'cbCompany
        '
        Me.cbCompany.AutoEllipsis = True
        Me.cbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbCompany.Location = New System.Drawing.Point(12, 144)
        Me.cbCompany.Name = "cbCompany"
        Me.cbCompany.Size = New System.Drawing.Size(75, 34)
        Me.cbCompany.TabIndex = 5
        Me.cbCompany.Text = "xFirma"
        Me.cbCompany.UseVisualStyleBackColor = False
        '
        'panVrsta
        '
        Me.panVrsta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panVrsta.Controls.Add(Me.btnListaClanarinaTip)
        Me.panVrsta.Controls.Add(Me.lblClanarinaTip)
        Me.panVrsta.Location = New System.Drawing.Point(92, 66)
        Me.panVrsta.Name = "panVrsta"
        Me.panVrsta.Size = New System.Drawing.Size(148, 32)
        Me.panVrsta.TabIndex = 2
        Me.panVrsta.Visible = False
        '
        'btnListaClanarinaTip
        '
        Me.btnListaClanarinaTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.Image = My.Resources.Resources.find2
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListaClanarinaTip.Appearance = Appearance4
        Me.btnListaClanarinaTip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListaClanarinaTip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnListaClanarinaTip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListaClanarinaTip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListaClanarinaTip.HotTrackAppearance = Appearance5
        Me.btnListaClanarinaTip.Location = New System.Drawing.Point(113, 0)
        Me.btnListaClanarinaTip.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListaClanarinaTip.Name = "btnListaClanarinaTip"
        Me.btnListaClanarinaTip.ShowOutline = False
        Me.btnListaClanarinaTip.Size = New System.Drawing.Size(35, 30)
        Me.btnListaClanarinaTip.TabIndex = 0
        Me.btnListaClanarinaTip.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblClanarinaTip
        '
        Me.lblClanarinaTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblClanarinaTip.Appearance = Appearance6
        Me.lblClanarinaTip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblClanarinaTip.Location = New System.Drawing.Point(1, 5)
        Me.lblClanarinaTip.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblClanarinaTip.Name = "lblClanarinaTip"
        Me.lblClanarinaTip.Size = New System.Drawing.Size(109, 23)
        Me.lblClanarinaTip.TabIndex = 339
        '
        'cbVrsta
        '
        Me.cbVrsta.AutoEllipsis = True
        Me.cbVrsta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbVrsta.Location = New System.Drawing.Point(12, 65)
        Me.cbVrsta.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbVrsta.Name = "cbVrsta"
        Me.cbVrsta.Size = New System.Drawing.Size(80, 39)
        Me.cbVrsta.TabIndex = 1
        Me.cbVrsta.Text = "Vrsta"
        Me.cbVrsta.UseVisualStyleBackColor = True
        '
        'cbOtvoreneZatvorene
        '
        Me.cbOtvoreneZatvorene.AutoEllipsis = True
        Me.cbOtvoreneZatvorene.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOtvoreneZatvorene.Location = New System.Drawing.Point(12, 182)
        Me.cbOtvoreneZatvorene.Name = "cbOtvoreneZatvorene"
        Me.cbOtvoreneZatvorene.Size = New System.Drawing.Size(80, 39)
        Me.cbOtvoreneZatvorene.TabIndex = 7
        Me.cbOtvoreneZatvorene.Text = "xOtvoren / Zatvoren"
        Me.cbOtvoreneZatvorene.UseVisualStyleBackColor = True
        '
        'cmbOtvoreneZatvorene
        '
        Me.cmbOtvoreneZatvorene.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOtvoreneZatvorene.BackColor = System.Drawing.Color.White
        Me.cmbOtvoreneZatvorene.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOtvoreneZatvorene.ForeColor = System.Drawing.Color.Black
        Me.cmbOtvoreneZatvorene.FormattingEnabled = True
        Me.cmbOtvoreneZatvorene.Items.AddRange(New Object() {"Otvorene", "Zatvorene"})
        Me.cmbOtvoreneZatvorene.Location = New System.Drawing.Point(92, 191)
        Me.cmbOtvoreneZatvorene.Name = "cmbOtvoreneZatvorene"
        Me.cmbOtvoreneZatvorene.Size = New System.Drawing.Size(148, 21)
        Me.cmbOtvoreneZatvorene.TabIndex = 8
        '
        'panCLANSKA_ISKAZNICA
        '
        Me.panCLANSKA_ISKAZNICA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panCLANSKA_ISKAZNICA.Controls.Add(Me.lblCLANSKA_ISKAZNICA)
        Me.panCLANSKA_ISKAZNICA.Controls.Add(Me.btnList_CLANSKA_ISKAZNICA)
        Me.panCLANSKA_ISKAZNICA.Location = New System.Drawing.Point(92, 105)
        Me.panCLANSKA_ISKAZNICA.Name = "panCLANSKA_ISKAZNICA"
        Me.panCLANSKA_ISKAZNICA.Size = New System.Drawing.Size(149, 32)
        Me.panCLANSKA_ISKAZNICA.TabIndex = 4
        Me.panCLANSKA_ISKAZNICA.Visible = False
        '
        'lblCLANSKA_ISKAZNICA
        '
        Me.lblCLANSKA_ISKAZNICA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.Navy
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblCLANSKA_ISKAZNICA.Appearance = Appearance7
        Me.lblCLANSKA_ISKAZNICA.Location = New System.Drawing.Point(2, 4)
        Me.lblCLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblCLANSKA_ISKAZNICA.Name = "lblCLANSKA_ISKAZNICA"
        Me.lblCLANSKA_ISKAZNICA.Size = New System.Drawing.Size(109, 23)
        Me.lblCLANSKA_ISKAZNICA.TabIndex = 369
        '
        'btnList_CLANSKA_ISKAZNICA
        '
        Me.btnList_CLANSKA_ISKAZNICA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = My.Resources.Resources.find2
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnList_CLANSKA_ISKAZNICA.Appearance = Appearance8
        Me.btnList_CLANSKA_ISKAZNICA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnList_CLANSKA_ISKAZNICA.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnList_CLANSKA_ISKAZNICA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnList_CLANSKA_ISKAZNICA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnList_CLANSKA_ISKAZNICA.HotTrackAppearance = Appearance9
        Me.btnList_CLANSKA_ISKAZNICA.Location = New System.Drawing.Point(114, 1)
        Me.btnList_CLANSKA_ISKAZNICA.Margin = New System.Windows.Forms.Padding(0)
        Me.btnList_CLANSKA_ISKAZNICA.Name = "btnList_CLANSKA_ISKAZNICA"
        Me.btnList_CLANSKA_ISKAZNICA.ShowOutline = False
        Me.btnList_CLANSKA_ISKAZNICA.Size = New System.Drawing.Size(35, 30)
        Me.btnList_CLANSKA_ISKAZNICA.TabIndex = 0
        Me.btnList_CLANSKA_ISKAZNICA.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cbClanskaIskaznica
        '
        Me.cbClanskaIskaznica.AutoEllipsis = True
        Me.cbClanskaIskaznica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbClanskaIskaznica.Location = New System.Drawing.Point(12, 109)
        Me.cbClanskaIskaznica.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbClanskaIskaznica.Name = "cbClanskaIskaznica"
        Me.cbClanskaIskaznica.Size = New System.Drawing.Size(80, 39)
        Me.cbClanskaIskaznica.TabIndex = 3
        Me.cbClanskaIskaznica.Text = "xČlanska iskaznica"
        Me.cbClanskaIskaznica.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(94, 34)
        Me.txtSearch.MaxLength = 70
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(148, 21)
        Me.txtSearch.TabIndex = 0
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance10
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(7, 367)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(232, 108)
        Me.lblResult.TabIndex = 358
        '
        'statSearchZaduzenja
        '
        Me.statSearchZaduzenja.AutoEllipsis = True
        Me.statSearchZaduzenja.Location = New System.Drawing.Point(15, 34)
        Me.statSearchZaduzenja.Name = "statSearchZaduzenja"
        Me.statSearchZaduzenja.Size = New System.Drawing.Size(77, 27)
        Me.statSearchZaduzenja.TabIndex = 355
        Me.statSearchZaduzenja.Text = "xČlan / Broj iskaznice:"
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label8)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.Location = New System.Drawing.Point(92, 230)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(149, 53)
        Me.panDate.TabIndex = 10
        '
        'dtEnd
        '
        Me.dtEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtEnd.CalendarForeColor = System.Drawing.Color.Black
        Me.dtEnd.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtEnd.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtEnd.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtEnd.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEnd.Location = New System.Drawing.Point(35, 26)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(115, 20)
        Me.dtEnd.TabIndex = 1
        '
        'dtStart
        '
        Me.dtStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtStart.CalendarForeColor = System.Drawing.Color.Black
        Me.dtStart.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtStart.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtStart.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtStart.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStart.Location = New System.Drawing.Point(34, 3)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(115, 20)
        Me.dtStart.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Do:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Od:"
        '
        'cbDateZaduzenja
        '
        Me.cbDateZaduzenja.AutoEllipsis = True
        Me.cbDateZaduzenja.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDateZaduzenja.Location = New System.Drawing.Point(12, 228)
        Me.cbDateZaduzenja.Name = "cbDateZaduzenja"
        Me.cbDateZaduzenja.Size = New System.Drawing.Size(80, 33)
        Me.cbDateZaduzenja.TabIndex = 9
        Me.cbDateZaduzenja.Text = "xDatum zaduženja"
        Me.cbDateZaduzenja.UseVisualStyleBackColor = True
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(6, 340)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(233, 20)
        Me.lblTitle1.TabIndex = 326
        Me.lblTitle1.Text = "xREZULTATI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = True
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(6, 6)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(235, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "xPOSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFind
        '
        Appearance11.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance11.BackColor2 = System.Drawing.Color.Silver
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance11
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance12.BackColor = System.Drawing.Color.Silver
        Appearance12.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance12
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(7, 295)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 11
        Me.btnFind.Text = "xTraži"
        Me.btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'grdItems
        '
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.InterBandSpacing = 18
        Me.grdItems.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[True]
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdItems.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdItems.DisplayLayout.Override.RowSpacingAfter = 4
        Me.grdItems.DisplayLayout.Override.RowSpacingBefore = 2
        Me.grdItems.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.ExtendedAutoDrag
        Me.grdItems.DisplayLayout.RowConnectorColor = System.Drawing.Color.Black
        Me.grdItems.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Solid
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.Location = New System.Drawing.Point(3, 0)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(527, 480)
        Me.grdItems.TabIndex = 0
        Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnSendMail)
        Me.Pan4.Controls.Add(Me.btnAutoZaduzenja)
        Me.Pan4.Controls.Add(Me.btnDelete)
        Me.Pan4.Controls.Add(Me.btnIspis)
        Me.Pan4.Controls.Add(Me.btnExcel)
        Me.Pan4.Controls.Add(Me.btnDetail)
        Me.Pan4.Controls.Add(Me.btnADD)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(533, 3)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 483)
        Me.Pan4.TabIndex = 1
        '
        'btnSendMail
        '
        Me.btnSendMail.AcceptsFocus = False
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSendMail.Appearance = Appearance13
        Me.btnSendMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSendMail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnSendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnSendMail.HotTrackAppearance = Appearance14
        Me.btnSendMail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnSendMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSendMail.Location = New System.Drawing.Point(3, 216)
        Me.btnSendMail.Name = "btnSendMail"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSendMail.PressedAppearance = Appearance15
        Me.btnSendMail.Size = New System.Drawing.Size(88, 42)
        Me.btnSendMail.TabIndex = 342
        Me.btnSendMail.Text = "Slanje zaduženja eMail-om"
        Me.btnSendMail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSendMail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnAutoZaduzenja
        '
        Me.btnAutoZaduzenja.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.Image = My.Resources.Resources.ACTIONS
        Appearance16.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnAutoZaduzenja.Appearance = Appearance16
        Me.btnAutoZaduzenja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAutoZaduzenja.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnAutoZaduzenja.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoZaduzenja.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAutoZaduzenja.HotTrackAppearance = Appearance17
        Me.btnAutoZaduzenja.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnAutoZaduzenja.Location = New System.Drawing.Point(4, 180)
        Me.btnAutoZaduzenja.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAutoZaduzenja.Name = "btnAutoZaduzenja"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAutoZaduzenja.PressedAppearance = Appearance18
        Me.btnAutoZaduzenja.Size = New System.Drawing.Size(86, 33)
        Me.btnAutoZaduzenja.TabIndex = 341
        Me.btnAutoZaduzenja.Text = "Auto zaduženja"
        Me.btnAutoZaduzenja.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnAutoZaduzenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDelete
        '
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.Image = My.Resources.Resources.Cancel
        Me.btnDelete.Appearance = Appearance19
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance20
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.Location = New System.Drawing.Point(4, 76)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDelete.Name = "btnDelete"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance21
        Me.btnDelete.Size = New System.Drawing.Size(86, 33)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "xBriši "
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspis
        '
        Me.btnIspis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance22.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnIspis.Appearance = Appearance22
        Me.btnIspis.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspis.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnIspis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspis.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnIspis.HotTrackAppearance = Appearance23
        Me.btnIspis.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIspis.Location = New System.Drawing.Point(4, 146)
        Me.btnIspis.Margin = New System.Windows.Forms.Padding(0)
        Me.btnIspis.Name = "btnIspis"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnIspis.PressedAppearance = Appearance24
        Me.btnIspis.Size = New System.Drawing.Size(86, 33)
        Me.btnIspis.TabIndex = 4
        Me.btnIspis.Text = "xUplatnica HUB 3A"
        Me.btnIspis.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspis.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.Image = My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = Appearance25
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance26
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(4, 111)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance27
        Me.btnExcel.Size = New System.Drawing.Size(86, 33)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Text = "xIzvoz  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.Image = My.Resources.Resources.detalji
        Me.btnDetail.Appearance = Appearance28
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance29
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.Location = New System.Drawing.Point(4, 41)
        Me.btnDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDetail.Name = "btnDetail"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance30
        Me.btnDetail.Size = New System.Drawing.Size(86, 33)
        Me.btnDetail.TabIndex = 1
        Me.btnDetail.Text = "xDetalji  "
        Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnADD
        '
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = My.Resources.Resources.add
        Me.btnADD.Appearance = Appearance31
        Me.btnADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnADD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnADD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnADD.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.HotTrackAppearance = Appearance32
        Me.btnADD.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnADD.Location = New System.Drawing.Point(4, 6)
        Me.btnADD.Margin = New System.Windows.Forms.Padding(0)
        Me.btnADD.Name = "btnADD"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.PressedAppearance = Appearance33
        Me.btnADD.Size = New System.Drawing.Size(86, 33)
        Me.btnADD.TabIndex = 0
        Me.btnADD.Text = "xNovo zaduženje"
        Me.btnADD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnADD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Location = New System.Drawing.Point(5, 549)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(877, 45)
        Me.pan2.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor2 = System.Drawing.Color.DarkGray
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance34.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance34
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance35
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(778, 8)
        Me.btnClose.Name = "btnClose"
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance36
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panSelect
        '
        Me.panSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panSelect.Controls.Add(Me.btnOK)
        Me.panSelect.Controls.Add(Me.btnCancel)
        Me.panSelect.Location = New System.Drawing.Point(5, 548)
        Me.panSelect.Name = "panSelect"
        Me.panSelect.Size = New System.Drawing.Size(877, 45)
        Me.panSelect.TabIndex = 335
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.DarkGray
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance37
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance38
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(674, 8)
        Me.btnOK.Name = "btnOK"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance39
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.White
        Appearance40.BackColor2 = System.Drawing.Color.DarkGray
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.ForeColor = System.Drawing.Color.Black
        Appearance40.Image = My.Resources.Resources.Cancel
        Me.btnCancel.Appearance = Appearance40
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance41.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance41
        Me.btnCancel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(774, 8)
        Me.btnCancel.Name = "btnCancel"
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance42
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 60)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        Me.SplitContainer1.Panel1MinSize = 200
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pan4)
        Me.SplitContainer1.Panel2MinSize = 200
        Me.SplitContainer1.Size = New System.Drawing.Size(877, 483)
        Me.SplitContainer1.SplitterDistance = 246
        Me.SplitContainer1.TabIndex = 0
        '
        'frm_MEM_ZaduzenjaLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(889, 599)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.panSelect)
        Me.KeyPreview = True
        Me.Name = "frm_MEM_ZaduzenjaLista"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.panCompany.ResumeLayout(False)
        Me.panVrsta.ResumeLayout(False)
        Me.panCLANSKA_ISKAZNICA.ResumeLayout(False)
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan4.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.panSelect.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDateZaduzenja As System.Windows.Forms.CheckBox
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents btnIspis As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnADD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents statSearchZaduzenja As System.Windows.Forms.Label
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSearch As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents panCLANSKA_ISKAZNICA As System.Windows.Forms.Panel
    Friend WithEvents lblCLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnList_CLANSKA_ISKAZNICA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbClanskaIskaznica As System.Windows.Forms.CheckBox
    Friend WithEvents cbOtvoreneZatvorene As System.Windows.Forms.CheckBox
    Friend WithEvents cmbOtvoreneZatvorene As System.Windows.Forms.ComboBox
    Friend WithEvents panSelect As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAutoZaduzenja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panVrsta As System.Windows.Forms.Panel
    Friend WithEvents btnListaClanarinaTip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblClanarinaTip As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbVrsta As System.Windows.Forms.CheckBox
    Friend WithEvents panCompany As System.Windows.Forms.Panel
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbCompany As System.Windows.Forms.CheckBox
    Friend WithEvents btnSendMail As Infragistics.Win.Misc.UltraButton
End Class
