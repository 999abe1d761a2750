<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_RS_MAIN_FORM_1_RADNI_SATI_ACTIVITY_CHOSE
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnPostavke = New Infragistics.Win.Misc.UltraButton()
        Me.lblStatus2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUsersLogged = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblKorisnik = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnLoginForm = New Infragistics.Win.Misc.UltraButton()
        Me.btnHistory_Activity = New Infragistics.Win.Misc.UltraButton()
        Me.btnACTIVITY_REPORT = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan1
        '
        Me.pan1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.pan2)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(692, 626)
        Me.pan1.TabIndex = 1
        '
        'pan2
        '
        Me.pan2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.pan2.Controls.Add(Me.btnPostavke)
        Me.pan2.Controls.Add(Me.lblStatus2)
        Me.pan2.Controls.Add(Me.lblUsersLogged)
        Me.pan2.Controls.Add(Me.Label2)
        Me.pan2.Controls.Add(Me.lblKorisnik)
        Me.pan2.Controls.Add(Me.Label1)
        Me.pan2.Controls.Add(Me.lblStatus)
        Me.pan2.Controls.Add(Me.Label3)
        Me.pan2.Controls.Add(Me.btnLoginForm)
        Me.pan2.Controls.Add(Me.btnHistory_Activity)
        Me.pan2.Controls.Add(Me.btnACTIVITY_REPORT)
        Me.pan2.Location = New System.Drawing.Point(7, 17)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(676, 575)
        Me.pan2.TabIndex = 11
        '
        'btnPostavke
        '
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BackColor2 = System.Drawing.Color.DarkGray
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.ForeColor = System.Drawing.Color.Black
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.TextHAlignAsString = "Center"
        Me.btnPostavke.Appearance = Appearance31
        Me.btnPostavke.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPostavke.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnPostavke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPostavke.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPostavke.HotTrackAppearance = Appearance32
        Me.btnPostavke.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPostavke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPostavke.Location = New System.Drawing.Point(192, 313)
        Me.btnPostavke.Name = "btnPostavke"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPostavke.PressedAppearance = Appearance18
        Me.btnPostavke.Size = New System.Drawing.Size(300, 90)
        Me.btnPostavke.TabIndex = 436
        Me.btnPostavke.Text = "POSTAVKE"
        Me.btnPostavke.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPostavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStatus2
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblStatus2.Appearance = Appearance1
        Me.lblStatus2.Location = New System.Drawing.Point(192, 74)
        Me.lblStatus2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStatus2.Name = "lblStatus2"
        Me.lblStatus2.Size = New System.Drawing.Size(300, 30)
        Me.lblStatus2.TabIndex = 435
        Me.lblStatus2.Visible = False
        '
        'lblUsersLogged
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblUsersLogged.Appearance = Appearance2
        Me.lblUsersLogged.Location = New System.Drawing.Point(544, 41)
        Me.lblUsersLogged.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblUsersLogged.Name = "lblUsersLogged"
        Me.lblUsersLogged.Size = New System.Drawing.Size(120, 30)
        Me.lblUsersLogged.TabIndex = 434
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(541, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 30)
        Me.Label2.TabIndex = 433
        Me.Label2.Text = "Trenutno logiranih korisnika:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKorisnik
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblKorisnik.Appearance = Appearance3
        Me.lblKorisnik.Location = New System.Drawing.Point(192, 8)
        Me.lblKorisnik.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblKorisnik.Name = "lblKorisnik"
        Me.lblKorisnik.Size = New System.Drawing.Size(300, 30)
        Me.lblKorisnik.TabIndex = 432
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 30)
        Me.Label1.TabIndex = 431
        Me.Label1.Text = "Korisnik:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatus
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblStatus.Appearance = Appearance4
        Me.lblStatus.Location = New System.Drawing.Point(192, 41)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(300, 30)
        Me.lblStatus.TabIndex = 430
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(4, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(182, 30)
        Me.Label3.TabIndex = 429
        Me.Label3.Text = "Status:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLoginForm
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BackColor2 = System.Drawing.Color.DarkGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.TextHAlignAsString = "Center"
        Me.btnLoginForm.Appearance = Appearance9
        Me.btnLoginForm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLoginForm.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnLoginForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoginForm.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLoginForm.HotTrackAppearance = Appearance10
        Me.btnLoginForm.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnLoginForm.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLoginForm.Location = New System.Drawing.Point(192, 409)
        Me.btnLoginForm.Name = "btnLoginForm"
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLoginForm.PressedAppearance = Appearance11
        Me.btnLoginForm.Size = New System.Drawing.Size(300, 90)
        Me.btnLoginForm.TabIndex = 4
        Me.btnLoginForm.Text = "IZLAZ"
        Me.btnLoginForm.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnLoginForm.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnHistory_Activity
        '
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.DarkGray
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.Black
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.TextHAlignAsString = "Center"
        Me.btnHistory_Activity.Appearance = Appearance12
        Me.btnHistory_Activity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnHistory_Activity.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnHistory_Activity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHistory_Activity.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnHistory_Activity.HotTrackAppearance = Appearance13
        Me.btnHistory_Activity.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnHistory_Activity.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnHistory_Activity.Location = New System.Drawing.Point(192, 217)
        Me.btnHistory_Activity.Name = "btnHistory_Activity"
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnHistory_Activity.PressedAppearance = Appearance14
        Me.btnHistory_Activity.Size = New System.Drawing.Size(300, 90)
        Me.btnHistory_Activity.TabIndex = 3
        Me.btnHistory_Activity.Text = "POVIJEST PRIJAVA"
        Me.btnHistory_Activity.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnHistory_Activity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnACTIVITY_REPORT
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.DarkGray
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.Black
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.TextHAlignAsString = "Center"
        Me.btnACTIVITY_REPORT.Appearance = Appearance15
        Me.btnACTIVITY_REPORT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnACTIVITY_REPORT.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnACTIVITY_REPORT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnACTIVITY_REPORT.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnACTIVITY_REPORT.HotTrackAppearance = Appearance16
        Me.btnACTIVITY_REPORT.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnACTIVITY_REPORT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnACTIVITY_REPORT.Location = New System.Drawing.Point(192, 121)
        Me.btnACTIVITY_REPORT.Name = "btnACTIVITY_REPORT"
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnACTIVITY_REPORT.PressedAppearance = Appearance17
        Me.btnACTIVITY_REPORT.Size = New System.Drawing.Size(300, 90)
        Me.btnACTIVITY_REPORT.TabIndex = 2
        Me.btnACTIVITY_REPORT.Text = "PRIJAVA / ODJAVA RADNOG VREMENA"
        Me.btnACTIVITY_REPORT.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnACTIVITY_REPORT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_RS_MAIN_FORM_ACTIVITY_CHOSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(700, 634)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_RS_MAIN_FORM_ACTIVITY_CHOSE"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MODUL 'RADNI SATI'"
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnACTIVITY_REPORT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnLoginForm As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnHistory_Activity As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblKorisnik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblUsersLogged As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnPostavke As Infragistics.Win.Misc.UltraButton
End Class
