<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BLG_ADD_CHOSE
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnIzlaz = New Infragistics.Win.Misc.UltraButton()
        Me.btnIsplataGotovina = New Infragistics.Win.Misc.UltraButton()
        Me.btnUplataGotovina = New Infragistics.Win.Misc.UltraButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnIzlaz)
        Me.Panel1.Controls.Add(Me.btnIsplataGotovina)
        Me.Panel1.Controls.Add(Me.btnUplataGotovina)
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(225, 148)
        Me.Panel1.TabIndex = 0
        '
        'btnIzlaz
        '
        Me.btnIzlaz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.btnIzlaz.Appearance = Appearance1
        Me.btnIzlaz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIzlaz.ButtonStyle = CType(19, Infragistics.Win.UIElementButtonStyle)
        Me.btnIzlaz.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIzlaz.HotTrackAppearance = Appearance3
        Me.btnIzlaz.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIzlaz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIzlaz.Location = New System.Drawing.Point(7, 100)
        Me.btnIzlaz.Name = "btnIzlaz"
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIzlaz.PressedAppearance = Appearance6
        Me.btnIzlaz.Size = New System.Drawing.Size(210, 42)
        Me.btnIzlaz.TabIndex = 7
        Me.btnIzlaz.Text = "Izlaz"
        Me.btnIzlaz.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIzlaz.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnIsplataGotovina
        '
        Me.btnIsplataGotovina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.Image = My.Resources.Resources.Isplata_48x48
        Me.btnIsplataGotovina.Appearance = Appearance10
        Me.btnIsplataGotovina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnIsplataGotovina.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnIsplataGotovina.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIsplataGotovina.HotTrackAppearance = Appearance16
        Me.btnIsplataGotovina.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnIsplataGotovina.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnIsplataGotovina.Location = New System.Drawing.Point(7, 54)
        Me.btnIsplataGotovina.Name = "btnIsplataGotovina"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnIsplataGotovina.PressedAppearance = Appearance18
        Me.btnIsplataGotovina.Size = New System.Drawing.Size(210, 42)
        Me.btnIsplataGotovina.TabIndex = 6
        Me.btnIsplataGotovina.Text = "ISPLATA - gotovina"
        Me.btnIsplataGotovina.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnIsplataGotovina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnUplataGotovina
        '
        Me.btnUplataGotovina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.DarkGray
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.ForeColor = System.Drawing.Color.Black
        Appearance22.Image = My.Resources.Resources.Uplata_48x48
        Me.btnUplataGotovina.Appearance = Appearance22
        Me.btnUplataGotovina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnUplataGotovina.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnUplataGotovina.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUplataGotovina.HotTrackAppearance = Appearance2
        Me.btnUplataGotovina.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnUplataGotovina.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUplataGotovina.Location = New System.Drawing.Point(7, 6)
        Me.btnUplataGotovina.Name = "btnUplataGotovina"
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnUplataGotovina.PressedAppearance = Appearance4
        Me.btnUplataGotovina.Size = New System.Drawing.Size(210, 42)
        Me.btnUplataGotovina.TabIndex = 5
        Me.btnUplataGotovina.Text = "UPLATA - gotovina"
        Me.btnUplataGotovina.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnUplataGotovina.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_BLG_ADD_CHOSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(247, 170)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_BLG_ADD_CHOSE"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnIzlaz As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnIsplataGotovina As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnUplataGotovina As Infragistics.Win.Misc.UltraButton
End Class
