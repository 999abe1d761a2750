<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GRID_SETTINGS_OFFER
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.cbSifra = New System.Windows.Forms.CheckBox()
        Me.cbOpis = New System.Windows.Forms.CheckBox()
        Me.cbBarKod = New System.Windows.Forms.CheckBox()
        Me.cbPDV = New System.Windows.Forms.CheckBox()
        Me.cbOpisGrupe = New System.Windows.Forms.CheckBox()
        Me.cbRabat = New System.Windows.Forms.CheckBox()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbMarza = New System.Windows.Forms.CheckBox()
        Me.pan2.SuspendLayout()
        Me.pan1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.DarkGray
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.Image = My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance7
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance8
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(108, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance9
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 7
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 177)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(207, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.DarkGray
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Appearance1.Image = My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance1
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance2
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(8, 8)
        Me.btnOK.Name = "btnOK"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance3
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbSifra
        '
        Me.cbSifra.AutoSize = True
        Me.cbSifra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbSifra.Location = New System.Drawing.Point(7, 7)
        Me.cbSifra.Name = "cbSifra"
        Me.cbSifra.Size = New System.Drawing.Size(48, 17)
        Me.cbSifra.TabIndex = 41
        Me.cbSifra.Text = "Šifra"
        Me.cbSifra.UseVisualStyleBackColor = True
        '
        'cbOpis
        '
        Me.cbOpis.AutoSize = True
        Me.cbOpis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOpis.Location = New System.Drawing.Point(7, 30)
        Me.cbOpis.Name = "cbOpis"
        Me.cbOpis.Size = New System.Drawing.Size(79, 17)
        Me.cbOpis.TabIndex = 42
        Me.cbOpis.Text = "Opis artikla"
        Me.cbOpis.UseVisualStyleBackColor = True
        '
        'cbBarKod
        '
        Me.cbBarKod.AutoSize = True
        Me.cbBarKod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbBarKod.Location = New System.Drawing.Point(7, 53)
        Me.cbBarKod.Name = "cbBarKod"
        Me.cbBarKod.Size = New System.Drawing.Size(62, 17)
        Me.cbBarKod.TabIndex = 43
        Me.cbBarKod.Text = "Bar kod"
        Me.cbBarKod.UseVisualStyleBackColor = True
        '
        'cbPDV
        '
        Me.cbPDV.AutoSize = True
        Me.cbPDV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbPDV.Location = New System.Drawing.Point(7, 76)
        Me.cbPDV.Name = "cbPDV"
        Me.cbPDV.Size = New System.Drawing.Size(45, 17)
        Me.cbPDV.TabIndex = 44
        Me.cbPDV.Text = "PDV"
        Me.cbPDV.UseVisualStyleBackColor = True
        '
        'cbOpisGrupe
        '
        Me.cbOpisGrupe.AutoSize = True
        Me.cbOpisGrupe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOpisGrupe.Location = New System.Drawing.Point(7, 99)
        Me.cbOpisGrupe.Name = "cbOpisGrupe"
        Me.cbOpisGrupe.Size = New System.Drawing.Size(176, 17)
        Me.cbOpisGrupe.TabIndex = 45
        Me.cbOpisGrupe.Text = "Opis grupe stavki (kod ponude)"
        Me.cbOpisGrupe.UseVisualStyleBackColor = True
        '
        'cbRabat
        '
        Me.cbRabat.AutoSize = True
        Me.cbRabat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRabat.Location = New System.Drawing.Point(7, 142)
        Me.cbRabat.Name = "cbRabat"
        Me.cbRabat.Size = New System.Drawing.Size(55, 17)
        Me.cbRabat.TabIndex = 47
        Me.cbRabat.Text = "Rabat"
        Me.cbRabat.UseVisualStyleBackColor = True
        '
        'pan1
        '
        Me.pan1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.cbRabat)
        Me.pan1.Controls.Add(Me.cbMarza)
        Me.pan1.Controls.Add(Me.cbOpisGrupe)
        Me.pan1.Controls.Add(Me.cbPDV)
        Me.pan1.Controls.Add(Me.cbBarKod)
        Me.pan1.Controls.Add(Me.cbOpis)
        Me.pan1.Controls.Add(Me.cbSifra)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(207, 166)
        Me.pan1.TabIndex = 0
        '
        'cbMarza
        '
        Me.cbMarza.AutoSize = True
        Me.cbMarza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMarza.Location = New System.Drawing.Point(7, 121)
        Me.cbMarza.Name = "cbMarza"
        Me.cbMarza.Size = New System.Drawing.Size(144, 17)
        Me.cbMarza.TabIndex = 46
        Me.cbMarza.Text = "Marža iznos (kod primke)"
        Me.cbMarza.UseVisualStyleBackColor = True
        '
        'frm_GRID_SETTINGS_OFFER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(217, 227)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_GRID_SETTINGS_OFFER"
        Me.ShowIcon = False
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Postavke prikaza"
        Me.pan2.ResumeLayout(False)
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbSifra As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpis As System.Windows.Forms.CheckBox
    Friend WithEvents cbBarKod As System.Windows.Forms.CheckBox
    Friend WithEvents cbPDV As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpisGrupe As System.Windows.Forms.CheckBox
    Friend WithEvents cbRabat As System.Windows.Forms.CheckBox
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents cbMarza As System.Windows.Forms.CheckBox
End Class
