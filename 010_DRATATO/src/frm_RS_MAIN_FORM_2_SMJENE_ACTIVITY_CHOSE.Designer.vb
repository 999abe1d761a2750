<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RS_MAIN_FORM_2_SMJENE_ACTIVITY_CHOSE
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
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDate = New Infragistics.Win.Misc.UltraLabel()
        Me.btnPostavke = New Infragistics.Win.Misc.UltraButton()
        Me.lblSmjeneCount = New Infragistics.Win.Misc.UltraLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblKorisnik = New Infragistics.Win.Misc.UltraLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLoginForm = New Infragistics.Win.Misc.UltraButton()
        Me.btnHistory_Activity = New Infragistics.Win.Misc.UltraButton()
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
        Me.pan1.Size = New System.Drawing.Size(742, 415)
        Me.pan1.TabIndex = 1
        '
        'pan2
        '
        Me.pan2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.Controls.Add(Me.Label4)
        Me.pan2.Controls.Add(Me.lblDate)
        Me.pan2.Controls.Add(Me.btnPostavke)
        Me.pan2.Controls.Add(Me.lblSmjeneCount)
        Me.pan2.Controls.Add(Me.Label2)
        Me.pan2.Controls.Add(Me.lblKorisnik)
        Me.pan2.Controls.Add(Me.Label1)
        Me.pan2.Controls.Add(Me.btnLoginForm)
        Me.pan2.Controls.Add(Me.btnHistory_Activity)
        Me.pan2.Location = New System.Drawing.Point(7, 10)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(729, 378)
        Me.pan2.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(567, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 30)
        Me.Label4.TabIndex = 438
        Me.Label4.Text = "Datum:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblDate.Appearance = Appearance1
        Me.lblDate.Location = New System.Drawing.Point(570, 39)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(150, 30)
        Me.lblDate.TabIndex = 437
        '
        'btnPostavke
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.DarkGray
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.Black
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance2.TextHAlignAsString = "Center"
        Me.btnPostavke.Appearance = Appearance2
        Me.btnPostavke.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPostavke.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnPostavke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPostavke.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPostavke.HotTrackAppearance = Appearance3
        Me.btnPostavke.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnPostavke.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPostavke.Location = New System.Drawing.Point(192, 173)
        Me.btnPostavke.Name = "btnPostavke"
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPostavke.PressedAppearance = Appearance4
        Me.btnPostavke.Size = New System.Drawing.Size(300, 90)
        Me.btnPostavke.TabIndex = 436
        Me.btnPostavke.Text = "POSTAVKE"
        Me.btnPostavke.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnPostavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblSmjeneCount
        '
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblSmjeneCount.Appearance = Appearance5
        Me.lblSmjeneCount.Location = New System.Drawing.Point(570, 118)
        Me.lblSmjeneCount.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblSmjeneCount.Name = "lblSmjeneCount"
        Me.lblSmjeneCount.Size = New System.Drawing.Size(150, 30)
        Me.lblSmjeneCount.TabIndex = 434
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(567, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 30)
        Me.Label2.TabIndex = 433
        Me.Label2.Text = "Definirane smjene:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKorisnik
        '
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(242, Byte), Integer))
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.lblKorisnik.Appearance = Appearance6
        Me.lblKorisnik.Location = New System.Drawing.Point(192, 20)
        Me.lblKorisnik.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblKorisnik.Name = "lblKorisnik"
        Me.lblKorisnik.Size = New System.Drawing.Size(300, 30)
        Me.lblKorisnik.TabIndex = 432
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 30)
        Me.Label1.TabIndex = 431
        Me.Label1.Text = "Korisnik:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLoginForm
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance7.TextHAlignAsString = "Center"
        Me.btnLoginForm.Appearance = Appearance7
        Me.btnLoginForm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLoginForm.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnLoginForm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoginForm.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLoginForm.HotTrackAppearance = Appearance8
        Me.btnLoginForm.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnLoginForm.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLoginForm.Location = New System.Drawing.Point(192, 269)
        Me.btnLoginForm.Name = "btnLoginForm"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnLoginForm.PressedAppearance = Appearance9
        Me.btnLoginForm.Size = New System.Drawing.Size(300, 90)
        Me.btnLoginForm.TabIndex = 4
        Me.btnLoginForm.Text = "IZLAZ"
        Me.btnLoginForm.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnLoginForm.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnHistory_Activity
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BackColor2 = System.Drawing.Color.DarkGray
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.ForeColor = System.Drawing.Color.Black
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance10.TextHAlignAsString = "Center"
        Me.btnHistory_Activity.Appearance = Appearance10
        Me.btnHistory_Activity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnHistory_Activity.ButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.btnHistory_Activity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHistory_Activity.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnHistory_Activity.HotTrackAppearance = Appearance11
        Me.btnHistory_Activity.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnHistory_Activity.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnHistory_Activity.Location = New System.Drawing.Point(192, 77)
        Me.btnHistory_Activity.Name = "btnHistory_Activity"
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnHistory_Activity.PressedAppearance = Appearance12
        Me.btnHistory_Activity.Size = New System.Drawing.Size(300, 90)
        Me.btnHistory_Activity.TabIndex = 3
        Me.btnHistory_Activity.Text = "POVIJEST SMJENA"
        Me.btnHistory_Activity.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnHistory_Activity.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_RS_MAIN_FORM_2_SMJENE_ACTIVITY_CHOSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(750, 423)
        Me.Controls.Add(Me.pan1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_RS_MAIN_FORM_2_SMJENE_ACTIVITY_CHOSE"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MODUL 'RADNI SATI' -  SMJENE"
        Me.pan1.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnLoginForm As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnHistory_Activity As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblKorisnik As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSmjeneCount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPostavke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblDate As Infragistics.Win.Misc.UltraLabel

End Class
