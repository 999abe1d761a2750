<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ALATI_CHOSE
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ALATI_CHOSE))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.btnIspisAdrese_Koverte = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspisAdrese4_10 = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspisAdrese3_7 = New Infragistics.Win.Misc.UltraButton()
        Me.btnIspisAdrese2_4 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.btnDBF_VIEWER = New Infragistics.Win.Misc.UltraButton()
        Me.btnGroupMail = New Infragistics.Win.Misc.UltraButton()
        Me.btnLinkovi = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnGroupSMS = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout
        Me.pan2.SuspendLayout
        Me.SuspendLayout
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(232,Byte),Integer))
        Me.pan1.Controls.Add(Me.btnGroupSMS)
        Me.pan1.Controls.Add(Me.btnIspisAdrese_Koverte)
        Me.pan1.Controls.Add(Me.btnIspisAdrese4_10)
        Me.pan1.Controls.Add(Me.btnIspisAdrese3_7)
        Me.pan1.Controls.Add(Me.btnIspisAdrese2_4)
        Me.pan1.Controls.Add(Me.UltraButton1)
        Me.pan1.Controls.Add(Me.btnDBF_VIEWER)
        Me.pan1.Controls.Add(Me.btnGroupMail)
        Me.pan1.Controls.Add(Me.btnLinkovi)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(460, 178)
        Me.pan1.TabIndex = 0
        '
        'btnIspisAdrese_Koverte
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Black
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"),Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance4.TextHAlignAsString = "Left"
        Me.btnIspisAdrese_Koverte.Appearance = Appearance4
        Me.btnIspisAdrese_Koverte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisAdrese_Koverte.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnIspisAdrese_Koverte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisAdrese_Koverte.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese_Koverte.HotTrackAppearance = Appearance5
        Me.btnIspisAdrese_Koverte.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIspisAdrese_Koverte.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIspisAdrese_Koverte.Location = New System.Drawing.Point(233, 109)
        Me.btnIspisAdrese_Koverte.Name = "btnIspisAdrese_Koverte"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese_Koverte.PressedAppearance = Appearance6
        Me.btnIspisAdrese_Koverte.Size = New System.Drawing.Size(220, 28)
        Me.btnIspisAdrese_Koverte.TabIndex = 8
        Me.btnIspisAdrese_Koverte.Text = "Ispis adresa na omotnice"
        Me.btnIspisAdrese_Koverte.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisAdrese_Koverte.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspisAdrese4_10
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"),Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance7.TextHAlignAsString = "Left"
        Me.btnIspisAdrese4_10.Appearance = Appearance7
        Me.btnIspisAdrese4_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisAdrese4_10.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnIspisAdrese4_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisAdrese4_10.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese4_10.HotTrackAppearance = Appearance8
        Me.btnIspisAdrese4_10.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIspisAdrese4_10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIspisAdrese4_10.Location = New System.Drawing.Point(233, 75)
        Me.btnIspisAdrese4_10.Name = "btnIspisAdrese4_10"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese4_10.PressedAppearance = Appearance9
        Me.btnIspisAdrese4_10.Size = New System.Drawing.Size(220, 28)
        Me.btnIspisAdrese4_10.TabIndex = 7
        Me.btnIspisAdrese4_10.Text = "Ispis adresa na naljepnice '4 x 10'"
        Me.btnIspisAdrese4_10.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisAdrese4_10.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspisAdrese3_7
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"),Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance10.TextHAlignAsString = "Left"
        Me.btnIspisAdrese3_7.Appearance = Appearance10
        Me.btnIspisAdrese3_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisAdrese3_7.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnIspisAdrese3_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisAdrese3_7.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese3_7.HotTrackAppearance = Appearance11
        Me.btnIspisAdrese3_7.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIspisAdrese3_7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIspisAdrese3_7.Location = New System.Drawing.Point(233, 41)
        Me.btnIspisAdrese3_7.Name = "btnIspisAdrese3_7"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese3_7.PressedAppearance = Appearance12
        Me.btnIspisAdrese3_7.Size = New System.Drawing.Size(220, 28)
        Me.btnIspisAdrese3_7.TabIndex = 6
        Me.btnIspisAdrese3_7.Text = "Ispis adresa na naljepnice '3 x 7'"
        Me.btnIspisAdrese3_7.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisAdrese3_7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIspisAdrese2_4
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Black
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"),Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance13.TextHAlignAsString = "Left"
        Me.btnIspisAdrese2_4.Appearance = Appearance13
        Me.btnIspisAdrese2_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIspisAdrese2_4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnIspisAdrese2_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIspisAdrese2_4.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese2_4.HotTrackAppearance = Appearance14
        Me.btnIspisAdrese2_4.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIspisAdrese2_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIspisAdrese2_4.Location = New System.Drawing.Point(233, 7)
        Me.btnIspisAdrese2_4.Name = "btnIspisAdrese2_4"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnIspisAdrese2_4.PressedAppearance = Appearance15
        Me.btnIspisAdrese2_4.Size = New System.Drawing.Size(220, 28)
        Me.btnIspisAdrese2_4.TabIndex = 5
        Me.btnIspisAdrese2_4.Text = "Ispis adresa na naljepnice '2 x 4'"
        Me.btnIspisAdrese2_4.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIspisAdrese2_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton1
        '
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.Color.Black
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"),Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance16.TextHAlignAsString = "Left"
        Me.UltraButton1.Appearance = Appearance16
        Me.UltraButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.UltraButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraButton1.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.UltraButton1.HotTrackAppearance = Appearance17
        Me.UltraButton1.ImageSize = New System.Drawing.Size(18, 18)
        Me.UltraButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UltraButton1.Location = New System.Drawing.Point(7, 143)
        Me.UltraButton1.Name = "UltraButton1"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.UltraButton1.PressedAppearance = Appearance18
        Me.UltraButton1.Size = New System.Drawing.Size(220, 28)
        Me.UltraButton1.TabIndex = 4
        Me.UltraButton1.Text = "Kalkulator"
        Me.UltraButton1.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraButton1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDBF_VIEWER
        '
        Appearance19.BackColor = System.Drawing.Color.White
        Appearance19.BackColor2 = System.Drawing.Color.DarkGray
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.Black
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"),Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance19.TextHAlignAsString = "Left"
        Me.btnDBF_VIEWER.Appearance = Appearance19
        Me.btnDBF_VIEWER.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDBF_VIEWER.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnDBF_VIEWER.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDBF_VIEWER.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnDBF_VIEWER.HotTrackAppearance = Appearance20
        Me.btnDBF_VIEWER.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDBF_VIEWER.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDBF_VIEWER.Location = New System.Drawing.Point(7, 109)
        Me.btnDBF_VIEWER.Name = "btnDBF_VIEWER"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnDBF_VIEWER.PressedAppearance = Appearance21
        Me.btnDBF_VIEWER.Size = New System.Drawing.Size(220, 28)
        Me.btnDBF_VIEWER.TabIndex = 3
        Me.btnDBF_VIEWER.Text = "DBF Viewer"
        Me.btnDBF_VIEWER.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDBF_VIEWER.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnGroupMail
        '
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"),Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance22.TextHAlignAsString = "Left"
        Me.btnGroupMail.Appearance = Appearance22
        Me.btnGroupMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGroupMail.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnGroupMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGroupMail.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance23.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnGroupMail.HotTrackAppearance = Appearance23
        Me.btnGroupMail.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnGroupMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGroupMail.Location = New System.Drawing.Point(7, 41)
        Me.btnGroupMail.Name = "btnGroupMail"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnGroupMail.PressedAppearance = Appearance24
        Me.btnGroupMail.Size = New System.Drawing.Size(220, 28)
        Me.btnGroupMail.TabIndex = 1
        Me.btnGroupMail.Text = "Grupni mail"
        Me.btnGroupMail.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGroupMail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnLinkovi
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.DarkGray
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.Color.Black
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"),Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance25.TextHAlignAsString = "Left"
        Me.btnLinkovi.Appearance = Appearance25
        Me.btnLinkovi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLinkovi.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnLinkovi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLinkovi.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnLinkovi.HotTrackAppearance = Appearance26
        Me.btnLinkovi.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnLinkovi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLinkovi.Location = New System.Drawing.Point(7, 7)
        Me.btnLinkovi.Name = "btnLinkovi"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnLinkovi.PressedAppearance = Appearance27
        Me.btnLinkovi.Size = New System.Drawing.Size(220, 28)
        Me.btnLinkovi.TabIndex = 0
        Me.btnLinkovi.Text = "LINKOVI"
        Me.btnLinkovi.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnLinkovi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BackColor2 = System.Drawing.Color.DarkGray
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.ForeColor = System.Drawing.Color.Black
        Appearance28.Image = CType(resources.GetObject("Appearance28.Image"),Object)
        Me.btnClose.Appearance = Appearance28
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance29.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnClose.HotTrackAppearance = Appearance29
        Me.btnClose.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClose.Location = New System.Drawing.Point(361, 9)
        Me.btnClose.Name = "btnClose"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnClose.PressedAppearance = Appearance30
        Me.btnClose.Size = New System.Drawing.Size(94, 28)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnClose.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200,Byte),Integer), CType(CType(214,Byte),Integer), CType(CType(232,Byte),Integer))
        Me.pan2.Controls.Add(Me.btnClose)
        Me.pan2.Location = New System.Drawing.Point(5, 188)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(460, 45)
        Me.pan2.TabIndex = 1
        '
        'btnGroupSMS
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"),Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance1.TextHAlignAsString = "Left"
        Me.btnGroupSMS.Appearance = Appearance1
        Me.btnGroupSMS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGroupSMS.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnGroupSMS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGroupSMS.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnGroupSMS.HotTrackAppearance = Appearance2
        Me.btnGroupSMS.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnGroupSMS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGroupSMS.Location = New System.Drawing.Point(7, 75)
        Me.btnGroupSMS.Name = "btnGroupSMS"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnGroupSMS.PressedAppearance = Appearance3
        Me.btnGroupSMS.Size = New System.Drawing.Size(220, 28)
        Me.btnGroupSMS.TabIndex = 2
        Me.btnGroupSMS.Text = "Grupni SMS"
        Me.btnGroupSMS.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnGroupSMS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_ALATI_CHOSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(468, 239)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frm_ALATI_CHOSE"
        Me.ShowIcon = false
        Me.ShowInTaskbar = true
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Alati"
        Me.pan1.ResumeLayout(false)
        Me.pan2.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnLinkovi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnIspisAdrese3_7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisAdrese_Koverte As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisAdrese4_10 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGroupMail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDBF_VIEWER As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIspisAdrese2_4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnGroupSMS As Infragistics.Win.Misc.UltraButton
End Class
