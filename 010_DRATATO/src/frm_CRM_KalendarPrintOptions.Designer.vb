<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CRM_KalendarPrintOptions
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CRM_KalendarPrintOptions))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnDateKorisnik = New Infragistics.Win.Misc.UltraButton
        Me.btnDate = New Infragistics.Win.Misc.UltraButton
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnDateKorisnik)
        Me.Panel1.Controls.Add(Me.btnDate)
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(219, 111)
        Me.Panel1.TabIndex = 0
        '
        'btnDateKorisnik
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.btnDateKorisnik.Appearance = Appearance1
        Me.btnDateKorisnik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDateKorisnik.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlatButton
        Me.btnDateKorisnik.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDateKorisnik.HotTrackAppearance = Appearance2
        Me.btnDateKorisnik.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDateKorisnik.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDateKorisnik.Location = New System.Drawing.Point(15, 62)
        Me.btnDateKorisnik.Name = "btnDateKorisnik"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDateKorisnik.PressedAppearance = Appearance3
        Me.btnDateKorisnik.Size = New System.Drawing.Size(197, 42)
        Me.btnDateKorisnik.TabIndex = 4
        Me.btnDateKorisnik.Text = "Po datumu i dodjeljenom korisniku"
        Me.btnDateKorisnik.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDateKorisnik.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnDate
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.DarkGray
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Black
        Me.btnDate.Appearance = Appearance4
        Me.btnDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDate.ButtonStyle = Infragistics.Win.UIElementButtonStyle.RoundedFlatButton
        Me.btnDate.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDate.HotTrackAppearance = Appearance7
        Me.btnDate.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDate.Location = New System.Drawing.Point(15, 14)
        Me.btnDate.Name = "btnDate"
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnDate.PressedAppearance = Appearance8
        Me.btnDate.Size = New System.Drawing.Size(197, 42)
        Me.btnDate.TabIndex = 3
        Me.btnDate.Text = "Po datumu"
        Me.btnDate.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnDate.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_KalendarGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(238, 133)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_KalendarGroup"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opcije grupiranja"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnDate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDateKorisnik As Infragistics.Win.Misc.UltraButton
End Class
