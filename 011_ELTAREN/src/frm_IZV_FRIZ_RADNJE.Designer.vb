<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IZV_FRIZ_RADNJE
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing as Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose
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
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_IZV_FRIZ_RADNJE))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel()
        Me.cbRacuniBezNaloga = New System.Windows.Forms.CheckBox()
        Me.panUser = New System.Windows.Forms.Panel()
        Me.lblUserAssign = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListUsers = New Infragistics.Win.Misc.UltraButton()
        Me.cbUser = New System.Windows.Forms.CheckBox()
        Me.panKontakt = New System.Windows.Forms.Panel()
        Me.lblContact = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListContacts = New Infragistics.Win.Misc.UltraButton()
        Me.cbKontakt = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbComplete = New System.Windows.Forms.ComboBox()
        Me.panStatus = New System.Windows.Forms.Panel()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListStatusi = New Infragistics.Win.Misc.UltraButton()
        Me.cbStatus = New System.Windows.Forms.CheckBox()
        Me.panDate = New System.Windows.Forms.Panel()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbDate = New System.Windows.Forms.CheckBox()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.panSelect = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan2.SuspendLayout
        Me.pan1.SuspendLayout
        CType(Me.txtPartner,System.ComponentModel.ISupportInitialize).BeginInit
        Me.panUser.SuspendLayout
        Me.panKontakt.SuspendLayout
        Me.panStatus.SuspendLayout
        Me.panDate.SuspendLayout
        CType(Me.grdItems,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.SplitContainer1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SplitContainer1.Panel1.SuspendLayout
        Me.SplitContainer1.Panel2.SuspendLayout
        Me.SplitContainer1.SuspendLayout
        Me.panSelect.SuspendLayout
        Me.SuspendLayout
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = true
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(77,Byte),Integer), CType(CType(113,Byte),Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 24!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(972, 50)
        Me.lblTitle.TabIndex = 320
        Me.lblTitle.Text = "Nalozi"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(190,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(235,Byte),Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Controls.Add(Me.btnExportExcel)
        Me.pan2.Location = New System.Drawing.Point(5, 561)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(971, 45)
        Me.pan2.TabIndex = 322
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        Me.btnClose.Appearance = Appearance4
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnClose.HotTrackAppearance = Appearance5
        Me.btnClose.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(872, 8)
        Me.btnClose.Name = "btnClose"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnClose.PressedAppearance = Appearance6
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 34
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExportExcel
        '
        Me.btnExportExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.Image = My.Resources.Resources.EXCEL_ICON
        Me.btnExportExcel.Appearance = Appearance7
        Me.btnExportExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExportExcel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnExportExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnExportExcel.HotTrackAppearance = Appearance8
        Me.btnExportExcel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnExportExcel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExportExcel.Location = New System.Drawing.Point(753, 8)
        Me.btnExportExcel.Name = "btnExportExcel"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnExportExcel.PressedAppearance = Appearance9
        Me.btnExportExcel.Size = New System.Drawing.Size(113, 28)
        Me.btnExportExcel.TabIndex = 340
        Me.btnExportExcel.Text = "Izvoz u excel"
        Me.btnExportExcel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExportExcel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(190,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(235,Byte),Integer))
        Me.pan1.Controls.Add(Me.txtPartner)
        Me.pan1.Controls.Add(Me.lblResult)
        Me.pan1.Controls.Add(Me.cbRacuniBezNaloga)
        Me.pan1.Controls.Add(Me.panUser)
        Me.pan1.Controls.Add(Me.cbUser)
        Me.pan1.Controls.Add(Me.panKontakt)
        Me.pan1.Controls.Add(Me.cbKontakt)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.cmbComplete)
        Me.pan1.Controls.Add(Me.panStatus)
        Me.pan1.Controls.Add(Me.cbStatus)
        Me.pan1.Controls.Add(Me.panDate)
        Me.pan1.Controls.Add(Me.cbDate)
        Me.pan1.Controls.Add(Me.lblTitle1)
        Me.pan1.Controls.Add(Me.lblTitle2)
        Me.pan1.Controls.Add(Me.btnFind)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(295, 496)
        Me.pan1.TabIndex = 0
        '
        'txtPartner
        '
        Me.txtPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtPartner.Location = New System.Drawing.Point(129, 38)
        Me.txtPartner.MaxLength = 50
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(156, 21)
        Me.txtPartner.TabIndex = 365
        Me.txtPartner.TabStop = false
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblResult.Appearance = Appearance10
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblResult.Location = New System.Drawing.Point(7, 349)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(280, 141)
        Me.lblResult.TabIndex = 364
        '
        'cbRacuniBezNaloga
        '
        Me.cbRacuniBezNaloga.AutoEllipsis = true
        Me.cbRacuniBezNaloga.Checked = true
        Me.cbRacuniBezNaloga.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRacuniBezNaloga.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cbRacuniBezNaloga.Location = New System.Drawing.Point(7, 254)
        Me.cbRacuniBezNaloga.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbRacuniBezNaloga.Name = "cbRacuniBezNaloga"
        Me.cbRacuniBezNaloga.Size = New System.Drawing.Size(283, 20)
        Me.cbRacuniBezNaloga.TabIndex = 345
        Me.cbRacuniBezNaloga.Text = "Uključi i račune kreirane bez servisnog naloga"
        Me.cbRacuniBezNaloga.UseVisualStyleBackColor = true
        '
        'panUser
        '
        Me.panUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.panUser.Controls.Add(Me.lblUserAssign)
        Me.panUser.Controls.Add(Me.btnListUsers)
        Me.panUser.Location = New System.Drawing.Point(132, 133)
        Me.panUser.Name = "panUser"
        Me.panUser.Size = New System.Drawing.Size(154, 32)
        Me.panUser.TabIndex = 335
        Me.panUser.Visible = false
        '
        'lblUserAssign
        '
        Me.lblUserAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance11.TextVAlignAsString = "Middle"
        Me.lblUserAssign.Appearance = Appearance11
        Me.lblUserAssign.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblUserAssign.Location = New System.Drawing.Point(1, 5)
        Me.lblUserAssign.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUserAssign.Name = "lblUserAssign"
        Me.lblUserAssign.Size = New System.Drawing.Size(123, 23)
        Me.lblUserAssign.TabIndex = 364
        '
        'btnListUsers
        '
        Me.btnListUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance116.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance116.Image = My.Resources.Resources.find2
        Appearance116.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance116.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListUsers.Appearance = Appearance116
        Me.btnListUsers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListUsers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnListUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance117.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(156,Byte),Integer), CType(CType(206,Byte),Integer))
        Me.btnListUsers.HotTrackAppearance = Appearance117
        Me.btnListUsers.Location = New System.Drawing.Point(127, 4)
        Me.btnListUsers.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListUsers.Name = "btnListUsers"
        Me.btnListUsers.ShowOutline = false
        Me.btnListUsers.Size = New System.Drawing.Size(26, 24)
        Me.btnListUsers.TabIndex = 0
        Me.btnListUsers.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListUsers.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbUser
        '
        Me.cbUser.AutoEllipsis = true
        Me.cbUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cbUser.Location = New System.Drawing.Point(7, 137)
        Me.cbUser.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbUser.Name = "cbUser"
        Me.cbUser.Size = New System.Drawing.Size(118, 28)
        Me.cbUser.TabIndex = 336
        Me.cbUser.Text = "Djelatnik"
        Me.cbUser.UseVisualStyleBackColor = true
        '
        'panKontakt
        '
        Me.panKontakt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.panKontakt.Controls.Add(Me.lblContact)
        Me.panKontakt.Controls.Add(Me.btnListContacts)
        Me.panKontakt.Location = New System.Drawing.Point(132, 100)
        Me.panKontakt.Name = "panKontakt"
        Me.panKontakt.Size = New System.Drawing.Size(154, 32)
        Me.panKontakt.TabIndex = 3
        Me.panKontakt.Visible = false
        '
        'lblContact
        '
        Me.lblContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance118.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
        Appearance118.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance118.TextVAlignAsString = "Middle"
        Me.lblContact.Appearance = Appearance118
        Me.lblContact.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblContact.Location = New System.Drawing.Point(1, 5)
        Me.lblContact.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(123, 23)
        Me.lblContact.TabIndex = 363
        '
        'btnListContacts
        '
        Me.btnListContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance119.Image = My.Resources.Resources.find2
        Appearance119.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance119.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListContacts.Appearance = Appearance119
        Me.btnListContacts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListContacts.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnListContacts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListContacts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance120.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(156,Byte),Integer), CType(CType(206,Byte),Integer))
        Me.btnListContacts.HotTrackAppearance = Appearance120
        Me.btnListContacts.Location = New System.Drawing.Point(127, 4)
        Me.btnListContacts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListContacts.Name = "btnListContacts"
        Me.btnListContacts.ShowOutline = false
        Me.btnListContacts.Size = New System.Drawing.Size(26, 24)
        Me.btnListContacts.TabIndex = 0
        Me.btnListContacts.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListContacts.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbKontakt
        '
        Me.cbKontakt.AutoEllipsis = true
        Me.cbKontakt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cbKontakt.Location = New System.Drawing.Point(7, 105)
        Me.cbKontakt.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbKontakt.Name = "cbKontakt"
        Me.cbKontakt.Size = New System.Drawing.Size(118, 28)
        Me.cbKontakt.TabIndex = 333
        Me.cbKontakt.Text = "Stranka"
        Me.cbKontakt.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = true
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 34)
        Me.Label1.TabIndex = 340
        Me.Label1.Text = "Aktivnost"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbComplete
        '
        Me.cmbComplete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbComplete.BackColor = System.Drawing.Color.LemonChiffon
        Me.cmbComplete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComplete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cmbComplete.ForeColor = System.Drawing.Color.Black
        Me.cmbComplete.FormattingEnabled = true
        Me.cmbComplete.Items.AddRange(New Object() {"Otvoreni", "Zatvoreni", "Svi"})
        Me.cmbComplete.Location = New System.Drawing.Point(131, 73)
        Me.cmbComplete.Name = "cmbComplete"
        Me.cmbComplete.Size = New System.Drawing.Size(154, 21)
        Me.cmbComplete.TabIndex = 1
        '
        'panStatus
        '
        Me.panStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.panStatus.Controls.Add(Me.lblStatus)
        Me.panStatus.Controls.Add(Me.btnListStatusi)
        Me.panStatus.Location = New System.Drawing.Point(132, 166)
        Me.panStatus.Name = "panStatus"
        Me.panStatus.Size = New System.Drawing.Size(154, 32)
        Me.panStatus.TabIndex = 5
        Me.panStatus.Visible = false
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance121.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(232,Byte),Integer), CType(CType(242,Byte),Integer))
        Appearance121.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance121.TextVAlignAsString = "Middle"
        Me.lblStatus.Appearance = Appearance121
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblStatus.Location = New System.Drawing.Point(1, 5)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(123, 23)
        Me.lblStatus.TabIndex = 364
        '
        'btnListStatusi
        '
        Me.btnListStatusi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance122.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance122.Image = My.Resources.Resources.find2
        Appearance122.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance122.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListStatusi.Appearance = Appearance122
        Me.btnListStatusi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListStatusi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnListStatusi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListStatusi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance123.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(156,Byte),Integer), CType(CType(206,Byte),Integer))
        Me.btnListStatusi.HotTrackAppearance = Appearance123
        Me.btnListStatusi.Location = New System.Drawing.Point(127, 4)
        Me.btnListStatusi.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListStatusi.Name = "btnListStatusi"
        Me.btnListStatusi.ShowOutline = false
        Me.btnListStatusi.Size = New System.Drawing.Size(26, 24)
        Me.btnListStatusi.TabIndex = 0
        Me.btnListStatusi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListStatusi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbStatus
        '
        Me.cbStatus.AutoEllipsis = true
        Me.cbStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cbStatus.Location = New System.Drawing.Point(7, 171)
        Me.cbStatus.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(118, 28)
        Me.cbStatus.TabIndex = 338
        Me.cbStatus.Text = "Status"
        Me.cbStatus.UseVisualStyleBackColor = true
        '
        'panDate
        '
        Me.panDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.panDate.Controls.Add(Me.dtEnd)
        Me.panDate.Controls.Add(Me.dtStart)
        Me.panDate.Controls.Add(Me.Label8)
        Me.panDate.Controls.Add(Me.Label6)
        Me.panDate.Location = New System.Drawing.Point(132, 202)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(160, 50)
        Me.panDate.TabIndex = 328
        '
        'dtEnd
        '
        Me.dtEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dtEnd.CalendarForeColor = System.Drawing.Color.Black
        Me.dtEnd.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtEnd.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.dtEnd.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtEnd.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEnd.Location = New System.Drawing.Point(35, 26)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(120, 20)
        Me.dtEnd.TabIndex = 1
        '
        'dtStart
        '
        Me.dtStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dtStart.CalendarForeColor = System.Drawing.Color.Black
        Me.dtStart.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtStart.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.dtStart.CalendarTitleForeColor = System.Drawing.Color.White
        Me.dtStart.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStart.Location = New System.Drawing.Point(34, 3)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(121, 20)
        Me.dtStart.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Do:"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Od:"
        '
        'cbDate
        '
        Me.cbDate.AutoEllipsis = true
        Me.cbDate.Checked = true
        Me.cbDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.cbDate.Location = New System.Drawing.Point(7, 201)
        Me.cbDate.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.Size = New System.Drawing.Size(118, 28)
        Me.cbDate.TabIndex = 327
        Me.cbDate.Text = "Razdoblje"
        Me.cbDate.UseVisualStyleBackColor = true
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblTitle1.AutoEllipsis = true
        Me.lblTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(77,Byte),Integer), CType(CType(113,Byte),Integer))
        Me.lblTitle1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.White
        Me.lblTitle1.Location = New System.Drawing.Point(7, 323)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(280, 20)
        Me.lblTitle1.TabIndex = 326
        Me.lblTitle1.Text = "REZULTATI"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblTitle2.AutoEllipsis = true
        Me.lblTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(36,Byte),Integer), CType(CType(77,Byte),Integer), CType(CType(113,Byte),Integer))
        Me.lblTitle2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.White
        Me.lblTitle2.Location = New System.Drawing.Point(7, 6)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(280, 20)
        Me.lblTitle2.TabIndex = 312
        Me.lblTitle2.Text = "POSTAVKE PRETRAGE"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFind
        '
        Appearance124.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance124.BackColor2 = System.Drawing.Color.Silver
        Appearance124.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance124.Image = resources.GetObject("Appearance16.Image")
        Appearance124.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnFind.Appearance = Appearance124
        Me.btnFind.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance125.BackColor = System.Drawing.Color.Silver
        Appearance125.BackColor2 = System.Drawing.Color.WhiteSmoke
        Me.btnFind.HotTrackAppearance = Appearance125
        Me.btnFind.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnFind.Location = New System.Drawing.Point(7, 283)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 34)
        Me.btnFind.TabIndex = 8
        Me.btnFind.Text = "&Traži"
        Me.btnFind.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFind.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = true
        Me.Label2.Location = New System.Drawing.Point(7, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 39)
        Me.Label2.TabIndex = 344
        Me.Label2.Text = "Stranka / br. naloga :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdItems
        '
        Me.grdItems.AccessibleDescription = ""
        Me.grdItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grdItems.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdItems.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.grdItems.Location = New System.Drawing.Point(2, 3)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Size = New System.Drawing.Size(671, 490)
        Me.grdItems.TabIndex = 333
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 60)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.pan1)
        Me.SplitContainer1.Panel1MinSize = 100
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdItems)
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 496)
        Me.SplitContainer1.SplitterDistance = 295
        Me.SplitContainer1.TabIndex = 0
        '
        'panSelect
        '
        Me.panSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.panSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(190,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(235,Byte),Integer))
        Me.panSelect.Controls.Add(Me.btnOK)
        Me.panSelect.Controls.Add(Me.btnCancel)
        Me.panSelect.Location = New System.Drawing.Point(5, 561)
        Me.panSelect.Name = "panSelect"
        Me.panSelect.Size = New System.Drawing.Size(972, 45)
        Me.panSelect.TabIndex = 334
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance126.BackColor = System.Drawing.Color.White
        Appearance126.BackColor2 = System.Drawing.Color.DarkGray
        Appearance126.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance126.ForeColor = System.Drawing.Color.Black
        Appearance126.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance126
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance127.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnOK.HotTrackAppearance = Appearance127
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(769, 8)
        Me.btnOK.Name = "btnOK"
        Appearance128.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnOK.PressedAppearance = Appearance128
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance129.BackColor = System.Drawing.Color.White
        Appearance129.BackColor2 = System.Drawing.Color.DarkGray
        Appearance129.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance129.ForeColor = System.Drawing.Color.Black
        Appearance129.Image = My.Resources.Resources.Cancel
        Me.btnCancel.Appearance = Appearance129
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Auto
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance130.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnCancel.HotTrackAppearance = Appearance130
        Me.btnCancel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(869, 8)
        Me.btnCancel.Name = "btnCancel"
        Appearance131.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnCancel.PressedAppearance = Appearance131
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraGridExcelExporter1
        '
        '
        'frm_IZV_FRIZ_RADNJE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101,Byte),Integer), CType(CType(157,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(984, 611)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.panSelect)
        Me.KeyPreview = true
        Me.Name = "frm_IZV_FRIZ_RADNJE"
        Me.ShowIcon = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pan2.ResumeLayout(false)
        Me.pan1.ResumeLayout(false)
        Me.pan1.PerformLayout
        CType(Me.txtPartner,System.ComponentModel.ISupportInitialize).EndInit
        Me.panUser.ResumeLayout(false)
        Me.panKontakt.ResumeLayout(false)
        Me.panStatus.ResumeLayout(false)
        Me.panDate.ResumeLayout(false)
        Me.panDate.PerformLayout
        CType(Me.grdItems,System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainer1.Panel1.ResumeLayout(false)
        Me.SplitContainer1.Panel2.ResumeLayout(false)
        CType(Me.SplitContainer1,System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainer1.ResumeLayout(false)
        Me.panSelect.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panSelect As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panStatus As System.Windows.Forms.Panel
    Friend WithEvents btnListStatusi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbStatus As System.Windows.Forms.CheckBox
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbComplete As System.Windows.Forms.ComboBox
    Friend WithEvents panKontakt As System.Windows.Forms.Panel
    Friend WithEvents btnListContacts As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbKontakt As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents panUser As System.Windows.Forms.Panel
    Friend WithEvents btnListUsers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbUser As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbRacuniBezNaloga As System.Windows.Forms.CheckBox
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserAssign As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblContact As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
