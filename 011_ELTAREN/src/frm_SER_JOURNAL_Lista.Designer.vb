<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SER_JOURNAL_Lista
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SER_JOURNAL_Lista))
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
        Me.panArtical = New System.Windows.Forms.Panel()
        Me.lblArtikl = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListArtikli = New Infragistics.Win.Misc.UltraButton()
        Me.cbArtikal = New System.Windows.Forms.CheckBox()
        Me.panTehnologija = New System.Windows.Forms.Panel()
        Me.lblTehnologija = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListTehnologija = New Infragistics.Win.Misc.UltraButton()
        Me.cbTehnologija = New System.Windows.Forms.CheckBox()
        Me.cbOperacija = New System.Windows.Forms.CheckBox()
        Me.panOperacija = New System.Windows.Forms.Panel()
        Me.lblOperacija = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListOperacija = New Infragistics.Win.Misc.UltraButton()
        Me.cbNalog = New System.Windows.Forms.CheckBox()
        Me.panNalog = New System.Windows.Forms.Panel()
        Me.lblNalog = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListNalog = New Infragistics.Win.Misc.UltraButton()
        Me.panUser = New System.Windows.Forms.Panel()
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.cbUser = New System.Windows.Forms.CheckBox()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.panDate = New System.Windows.Forms.Panel()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbDate = New System.Windows.Forms.CheckBox()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnADD = New Infragistics.Win.Misc.UltraButton()
        Me.btnExcel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btnFilter = New Infragistics.Win.Misc.UltraButton()
        Me.btnColapse = New Infragistics.Win.Misc.UltraButton()
        Me.btnExpand = New Infragistics.Win.Misc.UltraButton()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbSO = New System.Windows.Forms.CheckBox()
        Me.panSO = New System.Windows.Forms.Panel()
        Me.lblSO = New Infragistics.Win.Misc.UltraLabel()
        Me.btnSO = New Infragistics.Win.Misc.UltraButton()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.statSearch = New System.Windows.Forms.Label()
        Me.pan1.SuspendLayout()
        Me.panArtical.SuspendLayout()
        Me.panTehnologija.SuspendLayout()
        Me.panOperacija.SuspendLayout()
        Me.panNalog.SuspendLayout()
        Me.panUser.SuspendLayout()
        Me.panDate.SuspendLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan4.SuspendLayout()
        Me.pan2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.panSO.SuspendLayout()
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Size = New System.Drawing.Size(972, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "Lista prijava / odjava"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan1.Controls.Add(Me.txtPartner)
        Me.pan1.Controls.Add(Me.statSearch)
        Me.pan1.Controls.Add(Me.cbSO)
        Me.pan1.Controls.Add(Me.panSO)
        Me.pan1.Controls.Add(Me.panArtical)
        Me.pan1.Controls.Add(Me.cbArtikal)
        Me.pan1.Controls.Add(Me.panTehnologija)
        Me.pan1.Controls.Add(Me.cbTehnologija)
        Me.pan1.Controls.Add(Me.cbOperacija)
        Me.pan1.Controls.Add(Me.panOperacija)
        Me.pan1.Controls.Add(Me.cbNalog)
        Me.pan1.Controls.Add(Me.panNalog)
        Me.pan1.Controls.Add(Me.panUser)
        Me.pan1.Controls.Add(Me.cbUser)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.cbDate)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(285, 550)
        Me.pan1.TabIndex = 0
        '
        'panArtical
        '
        Me.panArtical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panArtical.Controls.Add(Me.lblArtikl)
        Me.panArtical.Controls.Add(Me.btnListArtikli)
        Me.panArtical.Location = New System.Drawing.Point(102, 113)
        Me.panArtical.Name = "panArtical"
        Me.panArtical.Size = New System.Drawing.Size(177, 32)
        Me.panArtical.TabIndex = 378
        Me.panArtical.Visible = False
        '
        'lblArtikl
        '
        Me.lblArtikl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblArtikl.Appearance = Appearance1
        Me.lblArtikl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblArtikl.Location = New System.Drawing.Point(1, 1)
        Me.lblArtikl.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblArtikl.Name = "lblArtikl"
        Me.lblArtikl.Size = New System.Drawing.Size(137, 30)
        Me.lblArtikl.TabIndex = 340
        '
        'btnListArtikli
        '
        Me.btnListArtikli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = My.Resources.Resources.find2
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListArtikli.Appearance = Appearance2
        Me.btnListArtikli.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListArtikli.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListArtikli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListArtikli.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListArtikli.HotTrackAppearance = Appearance3
        Me.btnListArtikli.Location = New System.Drawing.Point(141, 1)
        Me.btnListArtikli.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListArtikli.Name = "btnListArtikli"
        Me.btnListArtikli.ShowOutline = False
        Me.btnListArtikli.Size = New System.Drawing.Size(35, 30)
        Me.btnListArtikli.TabIndex = 0
        Me.btnListArtikli.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListArtikli.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbArtikal
        '
        Me.cbArtikal.AutoEllipsis = True
        Me.cbArtikal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbArtikal.ForeColor = System.Drawing.Color.Black
        Me.cbArtikal.Location = New System.Drawing.Point(7, 116)
        Me.cbArtikal.Name = "cbArtikal"
        Me.cbArtikal.Size = New System.Drawing.Size(94, 31)
        Me.cbArtikal.TabIndex = 377
        Me.cbArtikal.Text = "Artikal - predmet nal."
        Me.cbArtikal.UseVisualStyleBackColor = True
        '
        'panTehnologija
        '
        Me.panTehnologija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panTehnologija.Controls.Add(Me.lblTehnologija)
        Me.panTehnologija.Controls.Add(Me.btnListTehnologija)
        Me.panTehnologija.Location = New System.Drawing.Point(102, 147)
        Me.panTehnologija.Name = "panTehnologija"
        Me.panTehnologija.Size = New System.Drawing.Size(177, 32)
        Me.panTehnologija.TabIndex = 375
        Me.panTehnologija.Visible = False
        '
        'lblTehnologija
        '
        Me.lblTehnologija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblTehnologija.Appearance = Appearance4
        Me.lblTehnologija.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTehnologija.Location = New System.Drawing.Point(1, 1)
        Me.lblTehnologija.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblTehnologija.Name = "lblTehnologija"
        Me.lblTehnologija.Size = New System.Drawing.Size(137, 30)
        Me.lblTehnologija.TabIndex = 364
        '
        'btnListTehnologija
        '
        Me.btnListTehnologija.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.Image = My.Resources.Resources.find2
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListTehnologija.Appearance = Appearance5
        Me.btnListTehnologija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListTehnologija.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListTehnologija.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListTehnologija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListTehnologija.HotTrackAppearance = Appearance6
        Me.btnListTehnologija.Location = New System.Drawing.Point(141, 1)
        Me.btnListTehnologija.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListTehnologija.Name = "btnListTehnologija"
        Me.btnListTehnologija.ShowOutline = False
        Me.btnListTehnologija.Size = New System.Drawing.Size(35, 30)
        Me.btnListTehnologija.TabIndex = 0
        Me.btnListTehnologija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListTehnologija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbTehnologija
        '
        Me.cbTehnologija.AutoEllipsis = True
        Me.cbTehnologija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbTehnologija.Location = New System.Drawing.Point(7, 150)
        Me.cbTehnologija.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbTehnologija.Name = "cbTehnologija"
        Me.cbTehnologija.Size = New System.Drawing.Size(94, 28)
        Me.cbTehnologija.TabIndex = 376
        Me.cbTehnologija.Text = "Tehnologija"
        Me.cbTehnologija.UseVisualStyleBackColor = True
        '
        'cbOperacija
        '
        Me.cbOperacija.AutoEllipsis = True
        Me.cbOperacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOperacija.Location = New System.Drawing.Point(7, 216)
        Me.cbOperacija.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbOperacija.Name = "cbOperacija"
        Me.cbOperacija.Size = New System.Drawing.Size(94, 28)
        Me.cbOperacija.TabIndex = 374
        Me.cbOperacija.Text = "Operacija"
        Me.cbOperacija.UseVisualStyleBackColor = True
        '
        'panOperacija
        '
        Me.panOperacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panOperacija.Controls.Add(Me.lblOperacija)
        Me.panOperacija.Controls.Add(Me.btnListOperacija)
        Me.panOperacija.Location = New System.Drawing.Point(102, 215)
        Me.panOperacija.Name = "panOperacija"
        Me.panOperacija.Size = New System.Drawing.Size(177, 32)
        Me.panOperacija.TabIndex = 373
        Me.panOperacija.Visible = False
        '
        'lblOperacija
        '
        Me.lblOperacija.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblOperacija.Appearance = Appearance7
        Me.lblOperacija.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOperacija.Location = New System.Drawing.Point(1, 1)
        Me.lblOperacija.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblOperacija.Name = "lblOperacija"
        Me.lblOperacija.Size = New System.Drawing.Size(137, 30)
        Me.lblOperacija.TabIndex = 364
        '
        'btnListOperacija
        '
        Me.btnListOperacija.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.Image = My.Resources.Resources.find2
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListOperacija.Appearance = Appearance8
        Me.btnListOperacija.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListOperacija.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListOperacija.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListOperacija.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListOperacija.HotTrackAppearance = Appearance9
        Me.btnListOperacija.Location = New System.Drawing.Point(141, 1)
        Me.btnListOperacija.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListOperacija.Name = "btnListOperacija"
        Me.btnListOperacija.ShowOutline = False
        Me.btnListOperacija.Size = New System.Drawing.Size(35, 30)
        Me.btnListOperacija.TabIndex = 0
        Me.btnListOperacija.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListOperacija.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbNalog
        '
        Me.cbNalog.AutoEllipsis = True
        Me.cbNalog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbNalog.Location = New System.Drawing.Point(7, 183)
        Me.cbNalog.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbNalog.Name = "cbNalog"
        Me.cbNalog.Size = New System.Drawing.Size(94, 28)
        Me.cbNalog.TabIndex = 372
        Me.cbNalog.Text = "Radni nalog"
        Me.cbNalog.UseVisualStyleBackColor = True
        '
        'panNalog
        '
        Me.panNalog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panNalog.Controls.Add(Me.lblNalog)
        Me.panNalog.Controls.Add(Me.btnListNalog)
        Me.panNalog.Location = New System.Drawing.Point(102, 181)
        Me.panNalog.Name = "panNalog"
        Me.panNalog.Size = New System.Drawing.Size(177, 32)
        Me.panNalog.TabIndex = 371
        Me.panNalog.Visible = False
        '
        'lblNalog
        '
        Me.lblNalog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblNalog.Appearance = Appearance10
        Me.lblNalog.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNalog.Location = New System.Drawing.Point(1, 1)
        Me.lblNalog.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalog.Name = "lblNalog"
        Me.lblNalog.Size = New System.Drawing.Size(137, 30)
        Me.lblNalog.TabIndex = 364
        '
        'btnListNalog
        '
        Me.btnListNalog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = My.Resources.Resources.find2
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalog.Appearance = Appearance11
        Me.btnListNalog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalog.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListNalog.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalog.HotTrackAppearance = Appearance12
        Me.btnListNalog.Location = New System.Drawing.Point(141, 1)
        Me.btnListNalog.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNalog.Name = "btnListNalog"
        Me.btnListNalog.ShowOutline = False
        Me.btnListNalog.Size = New System.Drawing.Size(35, 30)
        Me.btnListNalog.TabIndex = 0
        Me.btnListNalog.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalog.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panUser
        '
        Me.panUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panUser.Controls.Add(Me.lblUserAssign)
        Me.panUser.Controls.Add(Me.btnListUsers)
        Me.panUser.Location = New System.Drawing.Point(102, 78)
        Me.panUser.Name = "panUser"
        Me.panUser.Size = New System.Drawing.Size(177, 32)
        Me.panUser.TabIndex = 369
        '
        'lblUserAssign
        '
        Me.lblUserAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance13.TextVAlignAsString = "Middle"
        Me.lblUserAssign.Appearance = Appearance13
        Me.lblUserAssign.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUserAssign.Location = New System.Drawing.Point(1, 1)
        Me.lblUserAssign.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserAssign.Name = "lblUserAssign"
        Me.lblUserAssign.Size = New System.Drawing.Size(137, 30)
        Me.lblUserAssign.TabIndex = 364
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.Image = My.Resources.Resources.find2
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance14.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance14
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance15
        Me.btnListUsers.Location = New System.Drawing.Point(141, 1)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = False
        Me.btnListUsers.Size = New System.Drawing.Size(35, 30)
        Me.btnListUsers.TabIndex = 0
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbUser
        '
        Me.cbUser.AutoEllipsis = True
        Me.cbUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbUser.Location = New System.Drawing.Point(7, 82)
        Me.cbUser.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbUser.Name = "cbUser"
        Me.cbUser.Size = New System.Drawing.Size(94, 28)
        Me.cbUser.TabIndex = 370
        Me.cbUser.Text = "Korisnik"
        Me.cbUser.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance16.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance16
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(7, 425)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(272, 117)
        Me.lblResult.TabIndex = 363
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label8)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.Location = New System.Drawing.Point(102, 292)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(178, 50)
        Me.panDate.TabIndex = 9
        Me.panDate.Visible = False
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
        Me.dtEnd.Size = New System.Drawing.Size(140, 20)
        Me.dtEnd.TabIndex = 3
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
        Me.dtStart.Size = New System.Drawing.Size(140, 20)
        Me.dtStart.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Do:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Od:"
        '
        'cbDate
        '
        Me.cbDate.AutoEllipsis = True
        Me.cbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDate.Location = New System.Drawing.Point(7, 293)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.Size = New System.Drawing.Size(94, 33)
        Me.cbDate.TabIndex = 8
        Me.cbDate.Text = "Razdoblje"
        Me.cbDate.UseVisualStyleBackColor = True
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = True
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(7, 393)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(272, 20)
        Me.lblTitle1.TabIndex = 326
        Me.lblTitle1.Text = "REZULTATI"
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
        Me.lblTitle2.Location = New System.Drawing.Point(7, 6)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(274, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFind
        '
        Appearance17.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance17.BackColor2 = System.Drawing.Color.Silver
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance17.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance17
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance18.BackColor = System.Drawing.Color.Silver
        Appearance18.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance18
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(7, 354)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 10
        Me.btnFind.Text = "&Traži"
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
        Me.grdItems.Location = New System.Drawing.Point(2, 29)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(584, 518)
        Me.grdItems.TabIndex = 0
        Me.grdItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Pan4
        '
        Me.Pan4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pan4.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Pan4.Controls.Add(Me.btnDelete)
        Me.Pan4.Controls.Add(Me.btnDetail)
        Me.Pan4.Controls.Add(Me.btnADD)
        Me.Pan4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pan4.Location = New System.Drawing.Point(589, 3)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(94, 550)
        Me.Pan4.TabIndex = 1
        '
        'btnDelete
        '
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.Image = My.Resources.Resources.Cancel
        Me.btnDelete.Appearance = Appearance19
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.HotTrackAppearance = Appearance20
        Me.btnDelete.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDelete.Location = New System.Drawing.Point(4, 74)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDelete.Name = "btnDelete"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDelete.PressedAppearance = Appearance21
        Me.btnDelete.Size = New System.Drawing.Size(86, 33)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Briši "
        Me.btnDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDelete.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDetail
        '
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.Image = My.Resources.Resources.detalji
        Me.btnDetail.Appearance = Appearance22
        Me.btnDetail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDetail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnDetail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDetail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.HotTrackAppearance = Appearance23
        Me.btnDetail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDetail.Location = New System.Drawing.Point(4, 40)
        Me.btnDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDetail.Name = "btnDetail"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDetail.PressedAppearance = Appearance24
        Me.btnDetail.Size = New System.Drawing.Size(86, 33)
        Me.btnDetail.TabIndex = 1
        Me.btnDetail.Text = "Detalji  "
        Me.btnDetail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDetail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnADD
        '
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.Image = My.Resources.Resources.add
        Me.btnADD.Appearance = Appearance25
        Me.btnADD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnADD.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnADD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnADD.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.HotTrackAppearance = Appearance26
        Me.btnADD.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnADD.Location = New System.Drawing.Point(4, 6)
        Me.btnADD.Margin = New System.Windows.Forms.Padding(0)
        Me.btnADD.Name = "btnADD"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnADD.PressedAppearance = Appearance27
        Me.btnADD.Size = New System.Drawing.Size(86, 33)
        Me.btnADD.TabIndex = 0
        Me.btnADD.Text = "Novi unos"
        Me.btnADD.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnADD.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.Image = My.Resources.Resources.EXCEL_ICON
        Me.btnExcel.Appearance = Appearance28
        Me.btnExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.HotTrackAppearance = Appearance29
        Me.btnExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExcel.Location = New System.Drawing.Point(745, 8)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExcel.Name = "btnExcel"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnExcel.PressedAppearance = Appearance30
        Me.btnExcel.Size = New System.Drawing.Size(125, 30)
        Me.btnExcel.TabIndex = 3
        Me.btnExcel.Text = "Izvoz  u excel"
        Me.btnExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnExcel)
        Me.pan2.Location = New System.Drawing.Point(5, 616)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(972, 45)
        Me.pan2.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = My.Resources.Resources.Izlaz
        Me.btnClose.Appearance = Appearance31
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.HotTrackAppearance = Appearance32
        Me.btnClose.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnClose.Location = New System.Drawing.Point(873, 8)
        Me.btnClose.Name = "btnClose"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnClose.PressedAppearance = Appearance33
        Me.btnClose.Size = New System.Drawing.Size(94, 30)
        Me.btnClose.TabIndex = 323
        Me.btnClose.Text = "&Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnFilter)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnColapse)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnExpand)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pan4)
        Me.SplitContainer1.Panel2MinSize = 200
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 550)
        Me.SplitContainer1.SplitterDistance = 285
        Me.SplitContainer1.TabIndex = 0
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.Image = My.Resources.Resources.BTN_FILTER
        Appearance34.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance34.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnFilter.Appearance = Appearance34
        Me.btnFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnFilter.HotTrackAppearance = Appearance35
        Me.btnFilter.Location = New System.Drawing.Point(507, 2)
        Me.btnFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.ShowOutline = False
        Me.btnFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnFilter.TabIndex = 323
        Me.btnFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnColapse
        '
        Me.btnColapse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.Image = My.Resources.Resources.COLLAPSE
        Appearance36.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnColapse.Appearance = Appearance36
        Me.btnColapse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnColapse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnColapse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnColapse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnColapse.HotTrackAppearance = Appearance37
        Me.btnColapse.Location = New System.Drawing.Point(535, 2)
        Me.btnColapse.Margin = New System.Windows.Forms.Padding(0)
        Me.btnColapse.Name = "btnColapse"
        Me.btnColapse.ShowOutline = False
        Me.btnColapse.Size = New System.Drawing.Size(26, 24)
        Me.btnColapse.TabIndex = 321
        Me.btnColapse.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnColapse.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExpand
        '
        Me.btnExpand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance38.Image = My.Resources.Resources.EXPAND
        Appearance38.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance38.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnExpand.Appearance = Appearance38
        Me.btnExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExpand.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnExpand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExpand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnExpand.HotTrackAppearance = Appearance39
        Me.btnExpand.Location = New System.Drawing.Point(563, 2)
        Me.btnExpand.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.ShowOutline = False
        Me.btnExpand.Size = New System.Drawing.Size(26, 24)
        Me.btnExpand.TabIndex = 322
        Me.btnExpand.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExpand.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbSO
        '
        Me.cbSO.AutoEllipsis = True
        Me.cbSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSO.Location = New System.Drawing.Point(7, 251)
        Me.cbSO.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbSO.Name = "cbSO"
        Me.cbSO.Size = New System.Drawing.Size(94, 28)
        Me.cbSO.TabIndex = 380
        Me.cbSO.Text = "Prodajni nalog"
        Me.cbSO.UseVisualStyleBackColor = True
        '
        'panSO
        '
        Me.panSO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panSO.Controls.Add(Me.lblSO)
        Me.panSO.Controls.Add(Me.btnSO)
        Me.panSO.Location = New System.Drawing.Point(102, 249)
        Me.panSO.Name = "panSO"
        Me.panSO.Size = New System.Drawing.Size(177, 32)
        Me.panSO.TabIndex = 379
        Me.panSO.Visible = False
        '
        'lblSO
        '
        Me.lblSO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance40.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance40.TextVAlignAsString = "Middle"
        Me.lblSO.Appearance = Appearance40
        Me.lblSO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSO.Location = New System.Drawing.Point(1, 1)
        Me.lblSO.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSO.Name = "lblSO"
        Me.lblSO.Size = New System.Drawing.Size(137, 30)
        Me.lblSO.TabIndex = 364
        '
        'btnSO
        '
        Me.btnSO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.Image = My.Resources.Resources.find2
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSO.Appearance = Appearance41
        Me.btnSO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSO.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnSO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnSO.HotTrackAppearance = Appearance42
        Me.btnSO.Location = New System.Drawing.Point(141, 1)
        Me.btnSO.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSO.Name = "btnSO"
        Me.btnSO.ShowOutline = False
        Me.btnSO.Size = New System.Drawing.Size(35, 30)
        Me.btnSO.TabIndex = 0
        Me.btnSO.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnSO.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txtPartner
        '
        Me.txtPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartner.Location = New System.Drawing.Point(133, 47)
        Me.txtPartner.MaxLength = 50
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(141, 21)
        Me.txtPartner.TabIndex = 382
        Me.txtPartner.TabStop = False
        '
        'statSearch
        '
        Me.statSearch.AutoEllipsis = True
        Me.statSearch.Location = New System.Drawing.Point(7, 36)
        Me.statSearch.Name = "statSearch"
        Me.statSearch.Size = New System.Drawing.Size(123, 39)
        Me.statSearch.TabIndex = 381
        Me.statSearch.Text = "Partner:"
        Me.statSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_SER_JOURNAL_Lista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(984, 666)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_SER_JOURNAL_Lista"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.panArtical.ResumeLayout(False)
        Me.panTehnologija.ResumeLayout(False)
        Me.panOperacija.ResumeLayout(False)
        Me.panNalog.ResumeLayout(False)
        Me.panUser.ResumeLayout(False)
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan4.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.panSO.ResumeLayout(False)
        CType(Me.txtPartner, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Pan4 As System.Windows.Forms.Panel
    Friend WithEvents btnExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnADD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cbNalog As System.Windows.Forms.CheckBox
    Friend WithEvents panNalog As System.Windows.Forms.Panel
    Friend WithEvents lblNalog As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListNalog As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbUser As System.Windows.Forms.CheckBox
    Friend WithEvents cbOperacija As System.Windows.Forms.CheckBox
    Friend WithEvents panOperacija As System.Windows.Forms.Panel
    Friend WithEvents lblOperacija As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListOperacija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panTehnologija As System.Windows.Forms.Panel
    Friend WithEvents lblTehnologija As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListTehnologija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbTehnologija As System.Windows.Forms.CheckBox
    Friend WithEvents panArtical As System.Windows.Forms.Panel
    Friend WithEvents lblArtikl As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListArtikli As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbArtikal As System.Windows.Forms.CheckBox
    Friend WithEvents btnColapse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExpand As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFilter As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbSO As System.Windows.Forms.CheckBox
    Friend WithEvents panSO As System.Windows.Forms.Panel
    Friend WithEvents lblSO As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSO As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents statSearch As System.Windows.Forms.Label
End Class
