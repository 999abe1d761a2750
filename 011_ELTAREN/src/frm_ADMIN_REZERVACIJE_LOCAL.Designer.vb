<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADMIN_REZERVACIJE_LOCAL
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_REZERVACIJE_LOCAL))
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnListNalogStatus = New Infragistics.Win.Misc.UltraButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblNalogStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cb_REZ_ALLOW_DROP_RESIZE = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numDefaultHourStop = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.numDefaultHourStart = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnGraficResursLocations = New Infragistics.Win.Misc.UltraButton()
        Me.btnListResurs = New Infragistics.Win.Misc.UltraButton()
        Me.cbREZ_MANDATORY_RESOURCE = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numDayHourStop = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.numDayHourStart = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbDailyTimeSlot = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE = New System.Windows.Forms.CheckBox()
        Me.cbSHOW_NEW_BILL = New System.Windows.Forms.CheckBox()
        Me.numAUTOREFRESH = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST = New System.Windows.Forms.CheckBox()
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT = New System.Windows.Forms.CheckBox()
        Me.cb_REZ_COPY_DATE_TO_DESC = New System.Windows.Forms.CheckBox()
        Me.cb_NALOG_CLOSE_AFTER_FACTURE = New System.Windows.Forms.CheckBox()
        Me.btnListFactureStatus = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFactureStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbRowTextOrientation = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbStartVisible = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbGroupStyle = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbResorseGroup = New System.Windows.Forms.CheckBox()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.pan1.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
        CType(Me.numDefaultHourStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDefaultHourStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numDayHourStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDayHourStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDailyTimeSlot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAUTOREFRESH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRowTextOrientation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStartVisible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGroupStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance1
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance2
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(518, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance3
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 7
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan1
        '
        Me.pan1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pan1.AutoScroll = True
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnListNalogStatus)
        Me.pan1.Controls.Add(Me.Label13)
        Me.pan1.Controls.Add(Me.lblNalogStatus)
        Me.pan1.Controls.Add(Me.cb_REZ_ALLOW_DROP_RESIZE)
        Me.pan1.Controls.Add(Me.Label11)
        Me.pan1.Controls.Add(Me.Label12)
        Me.pan1.Controls.Add(Me.numDefaultHourStop)
        Me.pan1.Controls.Add(Me.numDefaultHourStart)
        Me.pan1.Controls.Add(Me.GroupBox2)
        Me.pan1.Controls.Add(Me.GroupBox1)
        Me.pan1.Controls.Add(Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE)
        Me.pan1.Controls.Add(Me.cbSHOW_NEW_BILL)
        Me.pan1.Controls.Add(Me.numAUTOREFRESH)
        Me.pan1.Controls.Add(Me.Label7)
        Me.pan1.Controls.Add(Me.Label6)
        Me.pan1.Controls.Add(Me.cb_REZ_QUERY_NUM_DAX_OFFEST)
        Me.pan1.Controls.Add(Me.cb_REZ_PASS_NUM_DAY_TO_COUNT)
        Me.pan1.Controls.Add(Me.cb_REZ_COPY_DATE_TO_DESC)
        Me.pan1.Controls.Add(Me.cb_NALOG_CLOSE_AFTER_FACTURE)
        Me.pan1.Controls.Add(Me.btnListFactureStatus)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.lblFactureStatus)
        Me.pan1.Controls.Add(Me.cbREZ_USE_REZERVACIJA_ARTIKALS)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.cmbRowTextOrientation)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.cmbStartVisible)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.cmbGroupStyle)
        Me.pan1.Controls.Add(Me.btnListStatus)
        Me.pan1.Controls.Add(Me.lblStatus)
        Me.pan1.Controls.Add(Me.Label4)
        Me.pan1.Controls.Add(Me.cbResorseGroup)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(617, 690)
        Me.pan1.TabIndex = 0
        '
        'btnListNalogStatus
        '
        Me.btnListNalogStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListNalogStatus.Appearance = Appearance22
        Me.btnListNalogStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListNalogStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnListNalogStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListNalogStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListNalogStatus.HotTrackAppearance = Appearance5
        Me.btnListNalogStatus.Location = New System.Drawing.Point(578, 253)
        Me.btnListNalogStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListNalogStatus.Name = "btnListNalogStatus"
        Me.btnListNalogStatus.ShowOutline = False
        Me.btnListNalogStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListNalogStatus.TabIndex = 648
        Me.btnListNalogStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListNalogStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 251)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label13.Size = New System.Drawing.Size(214, 34)
        Me.Label13.TabIndex = 649
        Me.Label13.Text = "Nakon kreiranja naloga automatski prelazak u status:"
        '
        'lblNalogStatus
        '
        Me.lblNalogStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblNalogStatus.Appearance = Appearance4
        Me.lblNalogStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblNalogStatus.Location = New System.Drawing.Point(239, 254)
        Me.lblNalogStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblNalogStatus.Name = "lblNalogStatus"
        Me.lblNalogStatus.Size = New System.Drawing.Size(331, 23)
        Me.lblNalogStatus.TabIndex = 650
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
        'cb_REZ_ALLOW_DROP_RESIZE
        '
        Me.cb_REZ_ALLOW_DROP_RESIZE.AutoSize = True
        Me.cb_REZ_ALLOW_DROP_RESIZE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_REZ_ALLOW_DROP_RESIZE.Location = New System.Drawing.Point(7, 485)
        Me.cb_REZ_ALLOW_DROP_RESIZE.Name = "cb_REZ_ALLOW_DROP_RESIZE"
        Me.cb_REZ_ALLOW_DROP_RESIZE.Size = New System.Drawing.Size(246, 17)
        Me.cb_REZ_ALLOW_DROP_RESIZE.TabIndex = 647
        Me.cb_REZ_ALLOW_DROP_RESIZE.TabStop = False
        Me.cb_REZ_ALLOW_DROP_RESIZE.Text = "Dozvola izmjene rezervacije povlačenjem miša"
        Me.cb_REZ_ALLOW_DROP_RESIZE.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label11.Location = New System.Drawing.Point(302, 174)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(179, 32)
        Me.Label11.TabIndex = 646
        Me.Label11.Text = "Počtna postavka vremena kod odabira završnog datuma"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label12.Location = New System.Drawing.Point(13, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(179, 32)
        Me.Label12.TabIndex = 645
        Me.Label12.Text = "Počtna postavka vremena kod odabira početnog datuma"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numDefaultHourStop
        '
        Appearance6.BackColor = System.Drawing.Color.LemonChiffon
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.numDefaultHourStop.Appearance = Appearance6
        Me.numDefaultHourStop.BackColor = System.Drawing.Color.LemonChiffon
        Me.numDefaultHourStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numDefaultHourStop.Location = New System.Drawing.Point(486, 179)
        Me.numDefaultHourStop.MaxValue = 24.0R
        Me.numDefaultHourStop.MinValue = 0
        Me.numDefaultHourStop.Name = "numDefaultHourStop"
        Me.numDefaultHourStop.NullText = "0"
        Me.numDefaultHourStop.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numDefaultHourStop.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.numDefaultHourStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numDefaultHourStop.Size = New System.Drawing.Size(85, 23)
        Me.numDefaultHourStop.TabIndex = 644
        '
        'numDefaultHourStart
        '
        Appearance7.BackColor = System.Drawing.Color.LemonChiffon
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.numDefaultHourStart.Appearance = Appearance7
        Me.numDefaultHourStart.BackColor = System.Drawing.Color.LemonChiffon
        Me.numDefaultHourStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numDefaultHourStart.Location = New System.Drawing.Point(192, 179)
        Me.numDefaultHourStart.MaxValue = 20.0R
        Me.numDefaultHourStart.MinValue = 0
        Me.numDefaultHourStart.Name = "numDefaultHourStart"
        Me.numDefaultHourStart.NullText = "0"
        Me.numDefaultHourStart.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numDefaultHourStart.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.numDefaultHourStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numDefaultHourStart.Size = New System.Drawing.Size(85, 23)
        Me.numDefaultHourStart.TabIndex = 643
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnGraficResursLocations)
        Me.GroupBox2.Controls.Add(Me.btnListResurs)
        Me.GroupBox2.Controls.Add(Me.cbREZ_MANDATORY_RESOURCE)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 575)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(340, 113)
        Me.GroupBox2.TabIndex = 640
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resursi"
        '
        'btnGraficResursLocations
        '
        Appearance52.BackColor = System.Drawing.Color.White
        Appearance52.BackColor2 = System.Drawing.Color.DarkGray
        Appearance52.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance52.ForeColor = System.Drawing.Color.Black
        Appearance52.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        Appearance52.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance52.TextHAlignAsString = "Left"
        Me.btnGraficResursLocations.Appearance = Appearance52
        Me.btnGraficResursLocations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGraficResursLocations.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnGraficResursLocations.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGraficResursLocations.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGraficResursLocations.HotTrackAppearance = Appearance8
        Me.btnGraficResursLocations.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnGraficResursLocations.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGraficResursLocations.Location = New System.Drawing.Point(8, 76)
        Me.btnGraficResursLocations.Name = "btnGraficResursLocations"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGraficResursLocations.PressedAppearance = Appearance9
        Me.btnGraficResursLocations.Size = New System.Drawing.Size(300, 30)
        Me.btnGraficResursLocations.TabIndex = 606
        Me.btnGraficResursLocations.TabStop = False
        Me.btnGraficResursLocations.Text = "Grafički prikaz resursa na lokacijama"
        Me.btnGraficResursLocations.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGraficResursLocations.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListResurs
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance10.TextHAlignAsString = "Left"
        Me.btnListResurs.Appearance = Appearance10
        Me.btnListResurs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnListResurs.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnListResurs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListResurs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListResurs.HotTrackAppearance = Appearance11
        Me.btnListResurs.ImageSize = New System.Drawing.Size(22, 22)
        Me.btnListResurs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnListResurs.Location = New System.Drawing.Point(8, 42)
        Me.btnListResurs.Name = "btnListResurs"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnListResurs.PressedAppearance = Appearance12
        Me.btnListResurs.Size = New System.Drawing.Size(300, 30)
        Me.btnListResurs.TabIndex = 605
        Me.btnListResurs.TabStop = False
        Me.btnListResurs.Text = "Lista resursa"
        Me.btnListResurs.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListResurs.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbREZ_MANDATORY_RESOURCE
        '
        Me.cbREZ_MANDATORY_RESOURCE.AutoEllipsis = True
        Me.cbREZ_MANDATORY_RESOURCE.Checked = True
        Me.cbREZ_MANDATORY_RESOURCE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbREZ_MANDATORY_RESOURCE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbREZ_MANDATORY_RESOURCE.Location = New System.Drawing.Point(8, 19)
        Me.cbREZ_MANDATORY_RESOURCE.Name = "cbREZ_MANDATORY_RESOURCE"
        Me.cbREZ_MANDATORY_RESOURCE.Size = New System.Drawing.Size(319, 17)
        Me.cbREZ_MANDATORY_RESOURCE.TabIndex = 604
        Me.cbREZ_MANDATORY_RESOURCE.Text = "Obavezan odabir resursa pri rezervaciji"
        Me.cbREZ_MANDATORY_RESOURCE.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.numDayHourStop)
        Me.GroupBox1.Controls.Add(Me.numDayHourStart)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbDailyTimeSlot)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 93)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(538, 78)
        Me.GroupBox1.TabIndex = 639
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dnevni prikaz"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(269, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 18)
        Me.Label10.TabIndex = 642
        Me.Label10.Text = "do"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(6, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 32)
        Me.Label9.TabIndex = 641
        Me.Label9.Text = "Radno vrijeme od:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numDayHourStop
        '
        Appearance13.BackColor = System.Drawing.Color.LemonChiffon
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.numDayHourStop.Appearance = Appearance13
        Me.numDayHourStop.BackColor = System.Drawing.Color.LemonChiffon
        Me.numDayHourStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numDayHourStop.Location = New System.Drawing.Point(325, 47)
        Me.numDayHourStop.MaxValue = 24.0R
        Me.numDayHourStop.MinValue = 0
        Me.numDayHourStop.Name = "numDayHourStop"
        Me.numDayHourStop.NullText = "0"
        Me.numDayHourStop.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numDayHourStop.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.numDayHourStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numDayHourStop.Size = New System.Drawing.Size(85, 23)
        Me.numDayHourStop.TabIndex = 640
        '
        'numDayHourStart
        '
        Appearance14.BackColor = System.Drawing.Color.LemonChiffon
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.numDayHourStart.Appearance = Appearance14
        Me.numDayHourStart.BackColor = System.Drawing.Color.LemonChiffon
        Me.numDayHourStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numDayHourStart.Location = New System.Drawing.Point(164, 47)
        Me.numDayHourStart.MaxValue = 20.0R
        Me.numDayHourStart.MinValue = 0
        Me.numDayHourStart.Name = "numDayHourStart"
        Me.numDayHourStart.NullText = "0"
        Me.numDayHourStart.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numDayHourStart.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.numDayHourStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numDayHourStart.Size = New System.Drawing.Size(85, 23)
        Me.numDayHourStart.TabIndex = 639
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(6, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 32)
        Me.Label8.TabIndex = 638
        Me.Label8.Text = "Dnevni razmak:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDailyTimeSlot
        '
        Me.cmbDailyTimeSlot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValueListItem12.DataValue = "ValueListItem3"
        ValueListItem12.DisplayText = "5 minuta"
        ValueListItem13.DataValue = "ValueListItem4"
        ValueListItem13.DisplayText = "10 minuta"
        ValueListItem14.DataValue = "ValueListItem4"
        ValueListItem14.DisplayText = "15 minuta"
        ValueListItem15.DataValue = "ValueListItem5"
        ValueListItem15.DisplayText = "30 minuta"
        ValueListItem16.DataValue = "ValueListItem2"
        ValueListItem16.DisplayText = "1 sat"
        Me.cmbDailyTimeSlot.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16})
        Me.cmbDailyTimeSlot.Location = New System.Drawing.Point(164, 20)
        Me.cmbDailyTimeSlot.Name = "cmbDailyTimeSlot"
        Me.cmbDailyTimeSlot.Size = New System.Drawing.Size(368, 21)
        Me.cmbDailyTimeSlot.TabIndex = 637
        '
        'cb_REZ_UNSSIGNED_OWNER_VISIBLE
        '
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.AutoEllipsis = True
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.Location = New System.Drawing.Point(7, 400)
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.Name = "cb_REZ_UNSSIGNED_OWNER_VISIBLE"
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.Size = New System.Drawing.Size(319, 17)
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.TabIndex = 636
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.Text = "Prikaz nedodjeljenog korisnika /resursa"
        Me.cb_REZ_UNSSIGNED_OWNER_VISIBLE.UseVisualStyleBackColor = True
        '
        'cbSHOW_NEW_BILL
        '
        Me.cbSHOW_NEW_BILL.AutoEllipsis = True
        Me.cbSHOW_NEW_BILL.Checked = True
        Me.cbSHOW_NEW_BILL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSHOW_NEW_BILL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSHOW_NEW_BILL.Location = New System.Drawing.Point(7, 508)
        Me.cbSHOW_NEW_BILL.Name = "cbSHOW_NEW_BILL"
        Me.cbSHOW_NEW_BILL.Size = New System.Drawing.Size(517, 24)
        Me.cbSHOW_NEW_BILL.TabIndex = 635
        Me.cbSHOW_NEW_BILL.Text = "Prikaz ikone 'Novi račun'"
        Me.cbSHOW_NEW_BILL.UseVisualStyleBackColor = True
        '
        'numAUTOREFRESH
        '
        Appearance15.BackColor = System.Drawing.Color.LemonChiffon
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.numAUTOREFRESH.Appearance = Appearance15
        Me.numAUTOREFRESH.BackColor = System.Drawing.Color.LemonChiffon
        Me.numAUTOREFRESH.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.numAUTOREFRESH.Location = New System.Drawing.Point(239, 539)
        Me.numAUTOREFRESH.MaxValue = 1000.0R
        Me.numAUTOREFRESH.MinValue = 0
        Me.numAUTOREFRESH.Name = "numAUTOREFRESH"
        Me.numAUTOREFRESH.NullText = "0"
        Me.numAUTOREFRESH.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.numAUTOREFRESH.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.numAUTOREFRESH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numAUTOREFRESH.Size = New System.Drawing.Size(85, 23)
        Me.numAUTOREFRESH.TabIndex = 634
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(330, 544)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 18)
        Me.Label7.TabIndex = 633
        Me.Label7.Text = "minuta"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 544)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(235, 18)
        Me.Label6.TabIndex = 631
        Me.Label6.Text = "Automatsko osvježavanje rezervacija svakih "
        '
        'cb_REZ_QUERY_NUM_DAX_OFFEST
        '
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.AutoSize = True
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.Location = New System.Drawing.Point(7, 462)
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.Name = "cb_REZ_QUERY_NUM_DAX_OFFEST"
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.Size = New System.Drawing.Size(462, 17)
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.TabIndex = 630
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.TabStop = False
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.Text = "Upit za broj dana koji se dodaje datumu početka/ završetka prilikom dupliciranja " &
    "rezervacije"
        Me.cb_REZ_QUERY_NUM_DAX_OFFEST.UseVisualStyleBackColor = True
        '
        'cb_REZ_PASS_NUM_DAY_TO_COUNT
        '
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.AutoSize = True
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.Location = New System.Drawing.Point(7, 441)
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.Name = "cb_REZ_PASS_NUM_DAY_TO_COUNT"
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.Size = New System.Drawing.Size(354, 17)
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.TabIndex = 629
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.Text = "Prijenos broja dana u količinu prilikom dodavanja artikla u rezervaciju"
        Me.cb_REZ_PASS_NUM_DAY_TO_COUNT.UseVisualStyleBackColor = True
        '
        'cb_REZ_COPY_DATE_TO_DESC
        '
        Me.cb_REZ_COPY_DATE_TO_DESC.AutoSize = True
        Me.cb_REZ_COPY_DATE_TO_DESC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_REZ_COPY_DATE_TO_DESC.Location = New System.Drawing.Point(7, 420)
        Me.cb_REZ_COPY_DATE_TO_DESC.Name = "cb_REZ_COPY_DATE_TO_DESC"
        Me.cb_REZ_COPY_DATE_TO_DESC.Size = New System.Drawing.Size(270, 17)
        Me.cb_REZ_COPY_DATE_TO_DESC.TabIndex = 628
        Me.cb_REZ_COPY_DATE_TO_DESC.Text = "Kopiranje datuma rezervacije u napomenu račuana"
        Me.cb_REZ_COPY_DATE_TO_DESC.UseVisualStyleBackColor = True
        '
        'cb_NALOG_CLOSE_AFTER_FACTURE
        '
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.AutoEllipsis = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Checked = True
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Location = New System.Drawing.Point(7, 324)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Name = "cb_NALOG_CLOSE_AFTER_FACTURE"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Size = New System.Drawing.Size(498, 32)
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.TabIndex = 609
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.Text = "Automatsko printanje maloprodajnih računa/avansa  na predefinirani printer nakon " &
    "zaključivanja istih iz naloga, te zatvaranje računa i naloga"
        Me.cb_NALOG_CLOSE_AFTER_FACTURE.UseVisualStyleBackColor = True
        '
        'btnListFactureStatus
        '
        Me.btnListFactureStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListFactureStatus.Appearance = Appearance16
        Me.btnListFactureStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListFactureStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnListFactureStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListFactureStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListFactureStatus.HotTrackAppearance = Appearance17
        Me.btnListFactureStatus.Location = New System.Drawing.Point(578, 288)
        Me.btnListFactureStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListFactureStatus.Name = "btnListFactureStatus"
        Me.btnListFactureStatus.ShowOutline = False
        Me.btnListFactureStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListFactureStatus.TabIndex = 606
        Me.btnListFactureStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListFactureStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 282)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(214, 34)
        Me.Label5.TabIndex = 607
        Me.Label5.Text = "Nakon izdavanja računa automatski prelazak u status:"
        '
        'lblFactureStatus
        '
        Me.lblFactureStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblFactureStatus.Appearance = Appearance18
        Me.lblFactureStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblFactureStatus.Location = New System.Drawing.Point(239, 288)
        Me.lblFactureStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblFactureStatus.Name = "lblFactureStatus"
        Me.lblFactureStatus.Size = New System.Drawing.Size(331, 23)
        Me.lblFactureStatus.TabIndex = 608
        '
        'cbREZ_USE_REZERVACIJA_ARTIKALS
        '
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.AutoEllipsis = True
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.Checked = True
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.Location = New System.Drawing.Point(7, 381)
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.Name = "cbREZ_USE_REZERVACIJA_ARTIKALS"
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.Size = New System.Drawing.Size(319, 17)
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.TabIndex = 605
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.Text = "Dodjeljivanje liste artikala na rezervaciju"
        Me.cbREZ_USE_REZERVACIJA_ARTIKALS.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(7, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 32)
        Me.Label3.TabIndex = 603
        Me.Label3.Text = "Orjentacija objekta grupiranja:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRowTextOrientation
        '
        Me.cmbRowTextOrientation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValueListItem17.DataValue = "ValueListItem4"
        ValueListItem17.DisplayText = "HORIZONTALNO"
        ValueListItem18.DataValue = "ValueListItem5"
        ValueListItem18.DisplayText = "VERTIKALNO"
        Me.cmbRowTextOrientation.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem17, ValueListItem18})
        Me.cmbRowTextOrientation.Location = New System.Drawing.Point(171, 62)
        Me.cmbRowTextOrientation.Name = "cmbRowTextOrientation"
        Me.cmbRowTextOrientation.Size = New System.Drawing.Size(433, 21)
        Me.cmbRowTextOrientation.TabIndex = 602
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(5, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 21)
        Me.Label2.TabIndex = 601
        Me.Label2.Text = "Početni prikaz:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStartVisible
        '
        Me.cmbStartVisible.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValueListItem19.DataValue = "ValueListItem0"
        ValueListItem19.DisplayText = "DNEVNI"
        ValueListItem20.DataValue = "ValueListItem2"
        ValueListItem20.DisplayText = "TJEDNI"
        ValueListItem21.DataValue = "ValueListItem1"
        ValueListItem21.DisplayText = "MJESEČNI"
        ValueListItem22.DataValue = "ValueListItem4"
        ValueListItem22.DisplayText = "VREMENSKA LINIJA"
        Me.cmbStartVisible.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem19, ValueListItem20, ValueListItem21, ValueListItem22})
        Me.cmbStartVisible.Location = New System.Drawing.Point(171, 9)
        Me.cmbStartVisible.Name = "cmbStartVisible"
        Me.cmbStartVisible.Size = New System.Drawing.Size(433, 21)
        Me.cmbStartVisible.TabIndex = 600
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(5, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 21)
        Me.Label1.TabIndex = 599
        Me.Label1.Text = "Grupiranje rezervacija po:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGroupStyle
        '
        Me.cmbGroupStyle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValueListItem23.DataValue = "ValueListItem4"
        ValueListItem23.DisplayText = "RESURSU"
        ValueListItem24.DataValue = "ValueListItem5"
        ValueListItem24.DisplayText = "ODGOVORNOM KORISNIKU"
        Me.cmbGroupStyle.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem23, ValueListItem24})
        Me.cmbGroupStyle.Location = New System.Drawing.Point(171, 35)
        Me.cmbGroupStyle.Name = "cmbGroupStyle"
        Me.cmbGroupStyle.Size = New System.Drawing.Size(433, 21)
        Me.cmbGroupStyle.TabIndex = 598
        '
        'btnListStatus
        '
        Me.btnListStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListStatus.Appearance = Appearance19
        Me.btnListStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnListStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListStatus.HotTrackAppearance = Appearance20
        Me.btnListStatus.Location = New System.Drawing.Point(578, 223)
        Me.btnListStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListStatus.Name = "btnListStatus"
        Me.btnListStatus.ShowOutline = False
        Me.btnListStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnListStatus.TabIndex = 390
        Me.btnListStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStatus.Appearance = Appearance21
        Me.lblStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblStatus.Location = New System.Drawing.Point(239, 223)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(331, 23)
        Me.lblStatus.TabIndex = 392
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 223)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 22)
        Me.Label4.TabIndex = 391
        Me.Label4.Text = "Predefinirani status:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbResorseGroup
        '
        Me.cbResorseGroup.AutoEllipsis = True
        Me.cbResorseGroup.Checked = True
        Me.cbResorseGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbResorseGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbResorseGroup.Location = New System.Drawing.Point(7, 358)
        Me.cbResorseGroup.Name = "cbResorseGroup"
        Me.cbResorseGroup.Size = New System.Drawing.Size(319, 17)
        Me.cbResorseGroup.TabIndex = 389
        Me.cbResorseGroup.Text = "Grupiranje rezervacija"
        Me.cbResorseGroup.UseVisualStyleBackColor = True
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 699)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(617, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.DarkGray
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.ForeColor = System.Drawing.Color.Black
        Appearance23.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance23
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance24.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance24
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(418, 8)
        Me.btnOK.Name = "btnOK"
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance25
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_ADMIN_REZERVACIJE_LOCAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(627, 749)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_ADMIN_REZERVACIJE_LOCAL"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lokalne postavke - REZERVACIJE"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.cmsCoppyCancel.ResumeLayout(False)
        CType(Me.numDefaultHourStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDefaultHourStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numDayHourStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDayHourStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDailyTimeSlot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAUTOREFRESH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRowTextOrientation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStartVisible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGroupStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbResorseGroup As System.Windows.Forms.CheckBox
    Friend WithEvents btnListStatus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbStartVisible As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbGroupStyle As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbRowTextOrientation As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cbREZ_MANDATORY_RESOURCE As System.Windows.Forms.CheckBox
    Friend WithEvents cbREZ_USE_REZERVACIJA_ARTIKALS As System.Windows.Forms.CheckBox
    Friend WithEvents btnListFactureStatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFactureStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cb_NALOG_CLOSE_AFTER_FACTURE As System.Windows.Forms.CheckBox
    Friend WithEvents cb_REZ_COPY_DATE_TO_DESC As System.Windows.Forms.CheckBox
    Friend WithEvents cb_REZ_PASS_NUM_DAY_TO_COUNT As System.Windows.Forms.CheckBox
    Friend WithEvents cb_REZ_QUERY_NUM_DAX_OFFEST As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numAUTOREFRESH As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cbSHOW_NEW_BILL As System.Windows.Forms.CheckBox
    Friend WithEvents cb_REZ_UNSSIGNED_OWNER_VISIBLE As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbDailyTimeSlot As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numDayHourStop As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents numDayHourStart As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGraficResursLocations As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnListResurs As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents numDefaultHourStop As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents numDefaultHourStart As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents cb_REZ_ALLOW_DROP_RESIZE As System.Windows.Forms.CheckBox
    Friend WithEvents btnListNalogStatus As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblNalogStatus As Infragistics.Win.Misc.UltraLabel
End Class
