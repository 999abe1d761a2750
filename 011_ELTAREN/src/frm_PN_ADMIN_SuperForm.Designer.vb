<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PN_ADMIN_SuperForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PN_ADMIN_SuperForm))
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnAppDir = New Infragistics.Win.Misc.UltraButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lbl_app_SYSTEM = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblLicenca = New System.Windows.Forms.Label()
        Me.cbLong_ERROR_Desc = New System.Windows.Forms.CheckBox()
        Me.cbShowReportPreview = New System.Windows.Forms.CheckBox()
        Me.cbWriteToLog = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbPrinter = New System.Windows.Forms.ComboBox()
        Me.btnLogFolder = New Infragistics.Win.Misc.UltraButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblLogDirectory = New System.Windows.Forms.Label()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnEditConnectionString = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblConnectionStringTest = New System.Windows.Forms.Label()
        Me.txt_pswd = New System.Windows.Forms.TextBox()
        Me.btn_test = New System.Windows.Forms.Button()
        Me.txt_user = New System.Windows.Forms.TextBox()
        Me.txt_dbase = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_server = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblConnectionString = New System.Windows.Forms.Label()
        Me.panLogin = New System.Windows.Forms.Panel()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.MaskedTextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.UltraTabControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage5 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage6 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.UltraTabSharedControlsPage7 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsCoppy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.panLogin.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMain.SuspendLayout()
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl2.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        Me.cmsCoppy.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.pan1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(2, 26)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(483, 352)
        '
        'pan1
        '
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnAppDir)
        Me.pan1.Controls.Add(Me.Label22)
        Me.pan1.Controls.Add(Me.lbl_app_SYSTEM)
        Me.pan1.Controls.Add(Me.Label38)
        Me.pan1.Controls.Add(Me.Label7)
        Me.pan1.Controls.Add(Me.lblLicenca)
        Me.pan1.Controls.Add(Me.cbLong_ERROR_Desc)
        Me.pan1.Controls.Add(Me.cbShowReportPreview)
        Me.pan1.Controls.Add(Me.cbWriteToLog)
        Me.pan1.Controls.Add(Me.Label15)
        Me.pan1.Controls.Add(Me.cmbPrinter)
        Me.pan1.Controls.Add(Me.btnLogFolder)
        Me.pan1.Controls.Add(Me.Label14)
        Me.pan1.Controls.Add(Me.lblLogDirectory)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Location = New System.Drawing.Point(0, 0)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(483, 352)
        Me.pan1.TabIndex = 32
        '
        'btnAppDir
        '
        Appearance1.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnAppDir.Appearance = Appearance1
        Me.btnAppDir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAppDir.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnAppDir.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnAppDir.HotTrackAppearance = Appearance2
        Me.btnAppDir.Location = New System.Drawing.Point(370, 166)
        Me.btnAppDir.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAppDir.Name = "btnAppDir"
        Me.btnAppDir.Size = New System.Drawing.Size(30, 23)
        Me.btnAppDir.TabIndex = 82
        Me.btnAppDir.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(5, 201)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(185, 21)
        Me.Label22.TabIndex = 81
        Me.Label22.Text = "SYS APP"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_app_SYSTEM
        '
        Me.lbl_app_SYSTEM.AutoEllipsis = True
        Me.lbl_app_SYSTEM.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lbl_app_SYSTEM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_app_SYSTEM.ForeColor = System.Drawing.Color.Black
        Me.lbl_app_SYSTEM.Location = New System.Drawing.Point(173, 200)
        Me.lbl_app_SYSTEM.Name = "lbl_app_SYSTEM"
        Me.lbl_app_SYSTEM.Size = New System.Drawing.Size(301, 21)
        Me.lbl_app_SYSTEM.TabIndex = 80
        Me.lbl_app_SYSTEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(112, 26)
        Me.ContextMenuStrip1.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem
        '
        Me.KopirajToolStripMenuItem.AutoToolTip = True
        Me.KopirajToolStripMenuItem.Image = CType(resources.GetObject("KopirajToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem.Name = "KopirajToolStripMenuItem"
        Me.KopirajToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem.Text = "Kopiraj"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label38.Location = New System.Drawing.Point(4, 168)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(185, 21)
        Me.Label38.TabIndex = 78
        Me.Label38.Text = "DRATATO.G_ApplicationPath (log,lic,postavke):"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 18)
        Me.Label7.TabIndex = 68
        Me.Label7.Text = "Licenca:"
        '
        'lblLicenca
        '
        Me.lblLicenca.AutoEllipsis = True
        Me.lblLicenca.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblLicenca.ForeColor = System.Drawing.Color.Black
        Me.lblLicenca.Location = New System.Drawing.Point(125, 125)
        Me.lblLicenca.Name = "lblLicenca"
        Me.lblLicenca.Size = New System.Drawing.Size(232, 24)
        Me.lblLicenca.TabIndex = 67
        Me.lblLicenca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbLong_ERROR_Desc
        '
        Me.cbLong_ERROR_Desc.AutoSize = True
        Me.cbLong_ERROR_Desc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbLong_ERROR_Desc.Location = New System.Drawing.Point(14, 60)
        Me.cbLong_ERROR_Desc.Name = "cbLong_ERROR_Desc"
        Me.cbLong_ERROR_Desc.Size = New System.Drawing.Size(168, 17)
        Me.cbLong_ERROR_Desc.TabIndex = 66
        Me.cbLong_ERROR_Desc.Text = "Dugački  ptikaz poruke greške"
        Me.cbLong_ERROR_Desc.UseVisualStyleBackColor = True
        '
        'cbShowReportPreview
        '
        Me.cbShowReportPreview.AutoSize = True
        Me.cbShowReportPreview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbShowReportPreview.Location = New System.Drawing.Point(15, 111)
        Me.cbShowReportPreview.Name = "cbShowReportPreview"
        Me.cbShowReportPreview.Size = New System.Drawing.Size(169, 17)
        Me.cbShowReportPreview.TabIndex = 40
        Me.cbShowReportPreview.Text = "Prikazati report prije printanja"
        Me.cbShowReportPreview.UseVisualStyleBackColor = True
        '
        'cbWriteToLog
        '
        Me.cbWriteToLog.AutoSize = True
        Me.cbWriteToLog.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbWriteToLog.Location = New System.Drawing.Point(14, 13)
        Me.cbWriteToLog.Name = "cbWriteToLog"
        Me.cbWriteToLog.Size = New System.Drawing.Size(123, 17)
        Me.cbWriteToLog.TabIndex = 43
        Me.cbWriteToLog.Text = "Pisati u log datoteku"
        Me.cbWriteToLog.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(17, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 18)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Printer:"
        '
        'cmbPrinter
        '
        Me.cmbPrinter.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cmbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinter.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.cmbPrinter.ForeColor = System.Drawing.Color.Black
        Me.cmbPrinter.FormattingEnabled = True
        Me.cmbPrinter.Location = New System.Drawing.Point(136, 82)
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.Size = New System.Drawing.Size(232, 20)
        Me.cmbPrinter.TabIndex = 39
        '
        'btnLogFolder
        '
        Appearance3.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnLogFolder.Appearance = Appearance3
        Me.btnLogFolder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLogFolder.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnLogFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnLogFolder.HotTrackAppearance = Appearance4
        Me.btnLogFolder.Location = New System.Drawing.Point(370, 29)
        Me.btnLogFolder.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLogFolder.Name = "btnLogFolder"
        Me.btnLogFolder.Size = New System.Drawing.Size(30, 22)
        Me.btnLogFolder.TabIndex = 23
        Me.btnLogFolder.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(27, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 18)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Log direktorij:"
        '
        'lblLogDirectory
        '
        Me.lblLogDirectory.AutoEllipsis = True
        Me.lblLogDirectory.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblLogDirectory.ForeColor = System.Drawing.Color.Black
        Me.lblLogDirectory.Location = New System.Drawing.Point(135, 28)
        Me.lblLogDirectory.Name = "lblLogDirectory"
        Me.lblLogDirectory.Size = New System.Drawing.Size(232, 23)
        Me.lblLogDirectory.TabIndex = 52
        Me.lblLogDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.pan2)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(483, 352)
        '
        'pan2
        '
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnEditConnectionString)
        Me.pan2.Controls.Add(Me.GroupBox3)
        Me.pan2.Controls.Add(Me.Label20)
        Me.pan2.Controls.Add(Me.lblConnectionString)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan2.Location = New System.Drawing.Point(0, 0)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(483, 352)
        Me.pan2.TabIndex = 18
        '
        'btnEditConnectionString
        '
        Appearance5.Image = My.Resources.Resources.edit
        Appearance5.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.btnEditConnectionString.Appearance = Appearance5
        Me.btnEditConnectionString.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEditConnectionString.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnEditConnectionString.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnEditConnectionString.HotTrackAppearance = Appearance6
        Me.btnEditConnectionString.ImageSize = New System.Drawing.Size(16, 14)
        Me.btnEditConnectionString.Location = New System.Drawing.Point(383, 221)
        Me.btnEditConnectionString.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEditConnectionString.Name = "btnEditConnectionString"
        Me.btnEditConnectionString.Size = New System.Drawing.Size(30, 22)
        Me.btnEditConnectionString.TabIndex = 74
        Me.btnEditConnectionString.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.lblConnectionStringTest)
        Me.GroupBox3.Controls.Add(Me.txt_pswd)
        Me.GroupBox3.Controls.Add(Me.btn_test)
        Me.GroupBox3.Controls.Add(Me.txt_user)
        Me.GroupBox3.Controls.Add(Me.txt_dbase)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.txt_server)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(467, 192)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Podaci o bazi podataka"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(388, 156)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "Postavi"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblConnectionStringTest
        '
        Me.lblConnectionStringTest.AutoEllipsis = True
        Me.lblConnectionStringTest.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblConnectionStringTest.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblConnectionStringTest.ForeColor = System.Drawing.Color.Black
        Me.lblConnectionStringTest.Location = New System.Drawing.Point(10, 132)
        Me.lblConnectionStringTest.Name = "lblConnectionStringTest"
        Me.lblConnectionStringTest.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblConnectionStringTest.Size = New System.Drawing.Size(367, 24)
        Me.lblConnectionStringTest.TabIndex = 52
        Me.lblConnectionStringTest.Text = ""
        '
        'txt_pswd
        '
        Me.txt_pswd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_pswd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_pswd.ForeColor = System.Drawing.Color.Black
        Me.txt_pswd.Location = New System.Drawing.Point(148, 107)
        Me.txt_pswd.Name = "txt_pswd"
        Me.txt_pswd.Size = New System.Drawing.Size(229, 21)
        Me.txt_pswd.TabIndex = 7
        Me.txt_pswd.Text = "<DB_PASSWORD>"
        '
        'btn_test
        '
        Me.btn_test.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_test.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_test.ForeColor = System.Drawing.Color.Black
        Me.btn_test.Location = New System.Drawing.Point(388, 127)
        Me.btn_test.Name = "btn_test"
        Me.btn_test.Size = New System.Drawing.Size(75, 23)
        Me.btn_test.TabIndex = 8
        Me.btn_test.Text = "Test"
        Me.btn_test.UseVisualStyleBackColor = False
        '
        'txt_user
        '
        Me.txt_user.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_user.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_user.ForeColor = System.Drawing.Color.Black
        Me.txt_user.Location = New System.Drawing.Point(148, 83)
        Me.txt_user.Name = "txt_user"
        Me.txt_user.Size = New System.Drawing.Size(229, 21)
        Me.txt_user.TabIndex = 6
        Me.txt_user.Text = "<DB_USER>"
        '
        'txt_dbase
        '
        Me.txt_dbase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_dbase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_dbase.ForeColor = System.Drawing.Color.Black
        Me.txt_dbase.Location = New System.Drawing.Point(148, 59)
        Me.txt_dbase.Name = "txt_dbase"
        Me.txt_dbase.Size = New System.Drawing.Size(229, 21)
        Me.txt_dbase.TabIndex = 5
        Me.txt_dbase.Text = "ZalnoNor_2010"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(10, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(132, 21)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Lozinka:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(10, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(132, 21)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Korisničko ime:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label28.Location = New System.Drawing.Point(10, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(132, 21)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Naziv baze podataka:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label30.Location = New System.Drawing.Point(10, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(132, 20)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Poslužitelj:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_server
        '
        Me.txt_server.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_server.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_server.ForeColor = System.Drawing.Color.Black
        Me.txt_server.Location = New System.Drawing.Point(148, 35)
        Me.txt_server.Name = "txt_server"
        Me.txt_server.Size = New System.Drawing.Size(229, 21)
        Me.txt_server.TabIndex = 4
        Me.txt_server.Text = "dbserver.example\SQLEXPRESS"
        '
        'Label20
        '
        Me.Label20.AutoEllipsis = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label20.Location = New System.Drawing.Point(10, 219)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 24)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "Connection string:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConnectionString
        '
        Me.lblConnectionString.AutoEllipsis = True
        Me.lblConnectionString.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblConnectionString.ForeColor = System.Drawing.Color.Black
        Me.lblConnectionString.Location = New System.Drawing.Point(116, 219)
        Me.lblConnectionString.Name = "lblConnectionString"
        Me.lblConnectionString.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.lblConnectionString.Size = New System.Drawing.Size(262, 24)
        Me.lblConnectionString.TabIndex = 72
        Me.lblConnectionString.Text = ""
        '
        'panLogin
        '
        Me.panLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.panLogin.Controls.Add(Me.btnCancel)
        Me.panLogin.Controls.Add(Me.GroupBox1)
        Me.panLogin.Controls.Add(Me.btnOK)
        Me.panLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLogin.Location = New System.Drawing.Point(0, 0)
        Me.panLogin.Name = "panLogin"
        Me.panLogin.Size = New System.Drawing.Size(487, 380)
        Me.panLogin.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCancel.Appearance = Appearance7
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCancel.HotTrackAppearance = Appearance8
        Me.btnCancel.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(379, 340)
        Me.btnCancel.Name = "btnCancel"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCancel.PressedAppearance = Appearance9
        Me.btnCancel.Size = New System.Drawing.Size(94, 28)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Izlaz"
        Me.btnCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        Me.btnCancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.txtUserName)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(405, 183)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sigurnosna provjera"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Korisničko ime:"
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(120, 97)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(166, 23)
        Me.txtPassword.TabIndex = 3
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.White
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.ForeColor = System.Drawing.Color.Black
        Me.txtUserName.Location = New System.Drawing.Point(120, 68)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(166, 23)
        Me.txtUserName.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(292, 43)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(107, 110)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(53, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Lozinka:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnOK.Appearance = Appearance10
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance11
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(278, 340)
        Me.btnOK.Name = "btnOK"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance12
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "Potvrdi"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.True
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panMain
        '
        Me.panMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.panMain.Controls.Add(Me.UltraTabControl2)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(0, 0)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(487, 380)
        Me.panMain.TabIndex = 1
        '
        'UltraTabControl2
        '
        Appearance13.BackColor = System.Drawing.Color.SteelBlue
        Appearance13.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.Appearance = Appearance13
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage5)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage6)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabSharedControlsPage7)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl2.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl2.Name = "UltraTabControl2"
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl2.SelectedTabAppearance = Appearance14
        Me.UltraTabControl2.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl2.Size = New System.Drawing.Size(487, 380)
        Me.UltraTabControl2.TabIndex = 9
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "OSNOVNO"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "BAZA"
        Me.UltraTabControl2.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.UltraTabControl2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(483, 352)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(757, 438)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(661, 131)
        '
        'UltraTabSharedControlsPage5
        '
        Me.UltraTabSharedControlsPage5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage5.Name = "UltraTabSharedControlsPage5"
        Me.UltraTabSharedControlsPage5.Size = New System.Drawing.Size(842, 204)
        '
        'UltraTabSharedControlsPage6
        '
        Me.UltraTabSharedControlsPage6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage6.Name = "UltraTabSharedControlsPage6"
        Me.UltraTabSharedControlsPage6.Size = New System.Drawing.Size(676, 494)
        '
        'UltraTabSharedControlsPage7
        '
        Me.UltraTabSharedControlsPage7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage7.Name = "UltraTabSharedControlsPage7"
        Me.UltraTabSharedControlsPage7.Size = New System.Drawing.Size(723, 355)
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(112, 48)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(111, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'cmsCoppy
        '
        Me.cmsCoppy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.cmsCoppy.Name = "ContextMenuStrip1"
        Me.cmsCoppy.Size = New System.Drawing.Size(112, 26)
        Me.cmsCoppy.Text = "Kopiraj"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AutoToolTip = True
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.ToolStripMenuItem1.Text = "Kopiraj"
        '
        'frm_ADMIN_SuperForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 380)
        Me.Controls.Add(Me.panMain)
        Me.Controls.Add(Me.panLogin)
        Me.Name = "frm_ADMIN_SuperForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SUPER ADMIN "
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.panLogin.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMain.ResumeLayout(False)
        CType(Me.UltraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl2.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.cmsCoppy.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panLogin As System.Windows.Forms.Panel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl2 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage6 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnLogFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbShowReportPreview As System.Windows.Forms.CheckBox
    Friend WithEvents cbWriteToLog As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lblLogDirectory As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnEditConnectionString As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblConnectionStringTest As System.Windows.Forms.Label
    Friend WithEvents txt_pswd As System.Windows.Forms.TextBox
    Friend WithEvents btn_test As System.Windows.Forms.Button
    Friend WithEvents txt_user As System.Windows.Forms.TextBox
    Friend WithEvents txt_dbase As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_server As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblConnectionString As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbLong_ERROR_Desc As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblLicenca As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lbl_app_SYSTEM As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents btnAppDir As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsCoppy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
