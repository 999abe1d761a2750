<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ADMIN_PROIZVODNJA_LOCAL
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
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ADMIN_PROIZVODNJA_LOCAL))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE = New System.Windows.Forms.CheckBox()
        Me.btnStatus = New Infragistics.Win.Misc.UltraButton()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmsCoppyCancel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopirajToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSkladistePrimke = New Infragistics.Win.Misc.UltraLabel()
        Me.btnListSkladistePrimke = New Infragistics.Win.Misc.UltraButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnListSkladisteIzdatnice = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSkladisteIzdatnice = New Infragistics.Win.Misc.UltraLabel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.btnListMT = New Infragistics.Win.Misc.UltraButton()
        Me.lblMT_IZDATNICA = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pan1.SuspendLayout()
        Me.cmsCoppyCancel.SuspendLayout()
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
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance2
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(370, 8)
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
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.btnListMT)
        Me.pan1.Controls.Add(Me.lblMT_IZDATNICA)
        Me.pan1.Controls.Add(Me.Label3)
        Me.pan1.Controls.Add(Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE)
        Me.pan1.Controls.Add(Me.btnStatus)
        Me.pan1.Controls.Add(Me.lblStatus)
        Me.pan1.Controls.Add(Me.Label2)
        Me.pan1.Controls.Add(Me.lblSkladistePrimke)
        Me.pan1.Controls.Add(Me.btnListSkladistePrimke)
        Me.pan1.Controls.Add(Me.Label1)
        Me.pan1.Controls.Add(Me.btnListSkladisteIzdatnice)
        Me.pan1.Controls.Add(Me.Label5)
        Me.pan1.Controls.Add(Me.lblSkladisteIzdatnice)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(469, 192)
        Me.pan1.TabIndex = 0
        '
        'cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE
        '
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.AutoEllipsis = True
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.Location = New System.Drawing.Point(7, 140)
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.Name = "cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE"
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.Size = New System.Drawing.Size(236, 40)
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.TabIndex = 414
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.Text = "Odabir artikala koji nemaju normativ u radni nalog"
        Me.cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE.UseVisualStyleBackColor = True
        '
        'btnStatus
        '
        Me.btnStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnStatus.Appearance = Appearance20
        Me.btnStatus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStatus.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnStatus.HotTrackAppearance = Appearance9
        Me.btnStatus.Location = New System.Drawing.Point(434, 76)
        Me.btnStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.ShowOutline = False
        Me.btnStatus.Size = New System.Drawing.Size(26, 24)
        Me.btnStatus.TabIndex = 413
        Me.btnStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnStatus.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblStatus.Appearance = Appearance12
        Me.lblStatus.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblStatus.Location = New System.Drawing.Point(231, 76)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(200, 23)
        Me.lblStatus.TabIndex = 412
        '
        'cmsCoppyCancel
        '
        Me.cmsCoppyCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopirajToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.cmsCoppyCancel.Name = "ContextMenuStrip1"
        Me.cmsCoppyCancel.Size = New System.Drawing.Size(153, 70)
        Me.cmsCoppyCancel.Text = "Kopiraj"
        '
        'KopirajToolStripMenuItem2
        '
        Me.KopirajToolStripMenuItem2.AutoToolTip = True
        Me.KopirajToolStripMenuItem2.Image = CType(resources.GetObject("KopirajToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.KopirajToolStripMenuItem2.Name = "KopirajToolStripMenuItem2"
        Me.KopirajToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.KopirajToolStripMenuItem2.Text = "Kopiraj"
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.AutoToolTip = True
        Me.CancelToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CancelToolStripMenuItem.Text = "Poništi"
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 22)
        Me.Label2.TabIndex = 411
        Me.Label2.Text = "Predefinirani status:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSkladistePrimke
        '
        Me.lblSkladistePrimke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSkladistePrimke.Appearance = Appearance13
        Me.lblSkladistePrimke.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSkladistePrimke.Location = New System.Drawing.Point(231, 45)
        Me.lblSkladistePrimke.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSkladistePrimke.Name = "lblSkladistePrimke"
        Me.lblSkladistePrimke.Size = New System.Drawing.Size(200, 23)
        Me.lblSkladistePrimke.TabIndex = 379
        '
        'btnListSkladistePrimke
        '
        Me.btnListSkladistePrimke.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSkladistePrimke.Appearance = Appearance8
        Me.btnListSkladistePrimke.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListSkladistePrimke.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListSkladistePrimke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListSkladistePrimke.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListSkladistePrimke.HotTrackAppearance = Appearance14
        Me.btnListSkladistePrimke.Location = New System.Drawing.Point(434, 45)
        Me.btnListSkladistePrimke.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListSkladistePrimke.Name = "btnListSkladistePrimke"
        Me.btnListSkladistePrimke.ShowOutline = False
        Me.btnListSkladistePrimke.Size = New System.Drawing.Size(26, 24)
        Me.btnListSkladistePrimke.TabIndex = 373
        Me.btnListSkladistePrimke.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSkladistePrimke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(205, 36)
        Me.Label1.TabIndex = 377
        Me.Label1.Text = "Skladište na koje idu primke gotovih proizvoda proizvedenih u RN:"
        '
        'btnListSkladisteIzdatnice
        '
        Me.btnListSkladisteIzdatnice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListSkladisteIzdatnice.Appearance = Appearance10
        Me.btnListSkladisteIzdatnice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListSkladisteIzdatnice.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListSkladisteIzdatnice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListSkladisteIzdatnice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListSkladisteIzdatnice.HotTrackAppearance = Appearance15
        Me.btnListSkladisteIzdatnice.Location = New System.Drawing.Point(434, 13)
        Me.btnListSkladisteIzdatnice.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListSkladisteIzdatnice.Name = "btnListSkladisteIzdatnice"
        Me.btnListSkladisteIzdatnice.ShowOutline = False
        Me.btnListSkladisteIzdatnice.Size = New System.Drawing.Size(26, 24)
        Me.btnListSkladisteIzdatnice.TabIndex = 374
        Me.btnListSkladisteIzdatnice.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListSkladisteIzdatnice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 9)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(205, 40)
        Me.Label5.TabIndex = 375
        Me.Label5.Text = "Skladište s kojeg se izdaju izdatnice za izradu proizvoda za RN:"
        '
        'lblSkladisteIzdatnice
        '
        Me.lblSkladisteIzdatnice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblSkladisteIzdatnice.Appearance = Appearance16
        Me.lblSkladisteIzdatnice.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblSkladisteIzdatnice.Location = New System.Drawing.Point(231, 13)
        Me.lblSkladisteIzdatnice.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSkladisteIzdatnice.Name = "lblSkladisteIzdatnice"
        Me.lblSkladisteIzdatnice.Size = New System.Drawing.Size(200, 23)
        Me.lblSkladisteIzdatnice.TabIndex = 380
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 201)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(469, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.BackColor2 = System.Drawing.Color.DarkGray
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Black
        Appearance11.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance11
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance4
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(270, 8)
        Me.btnOK.Name = "btnOK"
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance5
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnListMT
        '
        Me.btnListMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnListMT.Appearance = Appearance17
        Me.btnListMT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnListMT.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnListMT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListMT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(156, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.btnListMT.HotTrackAppearance = Appearance6
        Me.btnListMT.Location = New System.Drawing.Point(434, 106)
        Me.btnListMT.Margin = New System.Windows.Forms.Padding(0)
        Me.btnListMT.Name = "btnListMT"
        Me.btnListMT.ShowOutline = False
        Me.btnListMT.Size = New System.Drawing.Size(26, 24)
        Me.btnListMT.TabIndex = 417
        Me.btnListMT.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnListMT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblMT_IZDATNICA
        '
        Me.lblMT_IZDATNICA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblMT_IZDATNICA.Appearance = Appearance7
        Me.lblMT_IZDATNICA.ContextMenuStrip = Me.cmsCoppyCancel
        Me.lblMT_IZDATNICA.Location = New System.Drawing.Point(231, 106)
        Me.lblMT_IZDATNICA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblMT_IZDATNICA.Name = "lblMT_IZDATNICA"
        Me.lblMT_IZDATNICA.Size = New System.Drawing.Size(200, 23)
        Me.lblMT_IZDATNICA.TabIndex = 416
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 22)
        Me.Label3.TabIndex = 415
        Me.Label3.Text = "Predefinirano mjesto troška izdatnica:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_ADMIN_PROIZVODNJA_LOCAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(479, 251)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ADMIN_PROIZVODNJA_LOCAL"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lokalne postavke - PROIZVODNJA"
        Me.pan1.ResumeLayout(False)
        Me.cmsCoppyCancel.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lblSkladisteIzdatnice As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSkladistePrimke As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListSkladistePrimke As Infragistics.Win.Misc.UltraButton
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnListSkladisteIzdatnice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmsCoppyCancel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopirajToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnStatus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbPROIZVODNJA_ARTIVAL_WITH_NO_NORMATIV_CHOSE As System.Windows.Forms.CheckBox
    Friend WithEvents btnListMT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMT_IZDATNICA As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
