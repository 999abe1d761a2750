<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_GRID_SETTINGS_ARTLIST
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.cbMPC = New System.Windows.Forms.CheckBox()
        Me.cbVPC = New System.Windows.Forms.CheckBox()
        Me.cbGrupaMain = New System.Windows.Forms.CheckBox()
        Me.cbOznakaDobavljaca = New System.Windows.Forms.CheckBox()
        Me.cbBarKod = New System.Windows.Forms.CheckBox()
        Me.cbGrupa = New System.Windows.Forms.CheckBox()
        Me.cbStanjeRaspolozivo = New System.Windows.Forms.CheckBox()
        Me.cbPDV = New System.Windows.Forms.CheckBox()
        Me.cbStanje = New System.Windows.Forms.CheckBox()
        Me.cbJedMjere = New System.Windows.Forms.CheckBox()
        Me.cbSifra = New System.Windows.Forms.CheckBox()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.cbKPD = New System.Windows.Forms.CheckBox()
        Me.pan3.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.DarkGray
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.ForeColor = System.Drawing.Color.Black
        Appearance2.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance2
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance3
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(107, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance5
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 7
        Me.btnCANCEL.Text = "Odustani"
        Me.btnCANCEL.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnCANCEL.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pan3
        '
        Me.pan3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.pan3.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan3.Controls.Add(Me.cbKPD)
        Me.pan3.Controls.Add(Me.cbMPC)
        Me.pan3.Controls.Add(Me.cbVPC)
        Me.pan3.Controls.Add(Me.cbGrupaMain)
        Me.pan3.Controls.Add(Me.cbOznakaDobavljaca)
        Me.pan3.Controls.Add(Me.cbBarKod)
        Me.pan3.Controls.Add(Me.cbGrupa)
        Me.pan3.Controls.Add(Me.cbStanjeRaspolozivo)
        Me.pan3.Controls.Add(Me.cbPDV)
        Me.pan3.Controls.Add(Me.cbStanje)
        Me.pan3.Controls.Add(Me.cbJedMjere)
        Me.pan3.Controls.Add(Me.cbSifra)
        Me.pan3.Location = New System.Drawing.Point(5, 5)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(206, 256)
        Me.pan3.TabIndex = 0
        '
        'cbMPC
        '
        Me.cbMPC.AutoSize = True
        Me.cbMPC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMPC.Location = New System.Drawing.Point(7, 197)
        Me.cbMPC.Name = "cbMPC"
        Me.cbMPC.Size = New System.Drawing.Size(47, 17)
        Me.cbMPC.TabIndex = 51
        Me.cbMPC.Text = "MPC"
        Me.cbMPC.UseVisualStyleBackColor = True
        '
        'cbVPC
        '
        Me.cbVPC.AutoSize = True
        Me.cbVPC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbVPC.Location = New System.Drawing.Point(7, 178)
        Me.cbVPC.Name = "cbVPC"
        Me.cbVPC.Size = New System.Drawing.Size(45, 17)
        Me.cbVPC.TabIndex = 50
        Me.cbVPC.Text = "VPC"
        Me.cbVPC.UseVisualStyleBackColor = True
        '
        'cbGrupaMain
        '
        Me.cbGrupaMain.AutoSize = True
        Me.cbGrupaMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGrupaMain.Location = New System.Drawing.Point(7, 102)
        Me.cbGrupaMain.Name = "cbGrupaMain"
        Me.cbGrupaMain.Size = New System.Drawing.Size(76, 17)
        Me.cbGrupaMain.TabIndex = 49
        Me.cbGrupaMain.Text = "Nad grupa"
        Me.cbGrupaMain.UseVisualStyleBackColor = True
        '
        'cbOznakaDobavljaca
        '
        Me.cbOznakaDobavljaca.AutoSize = True
        Me.cbOznakaDobavljaca.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOznakaDobavljaca.Location = New System.Drawing.Point(7, 45)
        Me.cbOznakaDobavljaca.Name = "cbOznakaDobavljaca"
        Me.cbOznakaDobavljaca.Size = New System.Drawing.Size(103, 17)
        Me.cbOznakaDobavljaca.TabIndex = 48
        Me.cbOznakaDobavljaca.Text = "Šifra dobavljača"
        Me.cbOznakaDobavljaca.UseVisualStyleBackColor = True
        '
        'cbBarKod
        '
        Me.cbBarKod.AutoSize = True
        Me.cbBarKod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbBarKod.Location = New System.Drawing.Point(7, 26)
        Me.cbBarKod.Name = "cbBarKod"
        Me.cbBarKod.Size = New System.Drawing.Size(62, 17)
        Me.cbBarKod.TabIndex = 47
        Me.cbBarKod.Text = "Bar kod"
        Me.cbBarKod.UseVisualStyleBackColor = True
        '
        'cbGrupa
        '
        Me.cbGrupa.AutoSize = True
        Me.cbGrupa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbGrupa.Location = New System.Drawing.Point(7, 83)
        Me.cbGrupa.Name = "cbGrupa"
        Me.cbGrupa.Size = New System.Drawing.Size(87, 17)
        Me.cbGrupa.TabIndex = 46
        Me.cbGrupa.Text = "Grupa artikla"
        Me.cbGrupa.UseVisualStyleBackColor = True
        '
        'cbStanjeRaspolozivo
        '
        Me.cbStanjeRaspolozivo.AutoSize = True
        Me.cbStanjeRaspolozivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbStanjeRaspolozivo.Location = New System.Drawing.Point(7, 159)
        Me.cbStanjeRaspolozivo.Name = "cbStanjeRaspolozivo"
        Me.cbStanjeRaspolozivo.Size = New System.Drawing.Size(116, 17)
        Me.cbStanjeRaspolozivo.TabIndex = 45
        Me.cbStanjeRaspolozivo.Text = "Raspoloživo stanje"
        Me.cbStanjeRaspolozivo.UseVisualStyleBackColor = True
        '
        'cbPDV
        '
        Me.cbPDV.AutoSize = True
        Me.cbPDV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbPDV.Location = New System.Drawing.Point(7, 121)
        Me.cbPDV.Name = "cbPDV"
        Me.cbPDV.Size = New System.Drawing.Size(45, 17)
        Me.cbPDV.TabIndex = 44
        Me.cbPDV.Text = "PDV"
        Me.cbPDV.UseVisualStyleBackColor = True
        '
        'cbStanje
        '
        Me.cbStanje.AutoSize = True
        Me.cbStanje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbStanje.Location = New System.Drawing.Point(7, 140)
        Me.cbStanje.Name = "cbStanje"
        Me.cbStanje.Size = New System.Drawing.Size(57, 17)
        Me.cbStanje.TabIndex = 43
        Me.cbStanje.Text = "Stanje"
        Me.cbStanje.UseVisualStyleBackColor = True
        '
        'cbJedMjere
        '
        Me.cbJedMjere.AutoSize = True
        Me.cbJedMjere.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbJedMjere.Location = New System.Drawing.Point(7, 64)
        Me.cbJedMjere.Name = "cbJedMjere"
        Me.cbJedMjere.Size = New System.Drawing.Size(94, 17)
        Me.cbJedMjere.TabIndex = 42
        Me.cbJedMjere.Text = "Jedinica mjere"
        Me.cbJedMjere.UseVisualStyleBackColor = True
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
        'pan2
        '
        Me.pan2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan2.Controls.Add(Me.btnOK)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Location = New System.Drawing.Point(5, 267)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(206, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.DarkGray
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.Black
        Appearance8.Image = Global.ELTAREN.My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance8
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance9
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(7, 8)
        Me.btnOK.Name = "btnOK"
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance10
        Me.btnOK.Size = New System.Drawing.Size(94, 28)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnOK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cbKPD
        '
        Me.cbKPD.AutoSize = True
        Me.cbKPD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbKPD.Location = New System.Drawing.Point(7, 220)
        Me.cbKPD.Name = "cbKPD"
        Me.cbKPD.Size = New System.Drawing.Size(45, 17)
        Me.cbKPD.TabIndex = 52
        Me.cbKPD.Text = "KPD"
        Me.cbKPD.UseVisualStyleBackColor = True
        '
        'frm_FIN_GRID_SETTINGS_ARTLIST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(216, 317)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_FIN_GRID_SETTINGS_ARTLIST"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Postavke prikaza"
        Me.pan3.ResumeLayout(False)
        Me.pan3.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents cbSifra As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbPDV As System.Windows.Forms.CheckBox
    Friend WithEvents cbStanje As System.Windows.Forms.CheckBox
    Friend WithEvents cbJedMjere As System.Windows.Forms.CheckBox
    Friend WithEvents cbStanjeRaspolozivo As System.Windows.Forms.CheckBox
    Friend WithEvents cbGrupa As System.Windows.Forms.CheckBox
    Friend WithEvents cbBarKod As System.Windows.Forms.CheckBox
    Friend WithEvents cbOznakaDobavljaca As System.Windows.Forms.CheckBox
    Friend WithEvents cbGrupaMain As System.Windows.Forms.CheckBox
    Friend WithEvents cbMPC As System.Windows.Forms.CheckBox
    Friend WithEvents cbVPC As System.Windows.Forms.CheckBox
    Friend WithEvents cbKPD As System.Windows.Forms.CheckBox
End Class
