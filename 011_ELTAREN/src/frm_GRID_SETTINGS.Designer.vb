<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_GRID_SETTINGS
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
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbZAVISNI_TROSAK = New System.Windows.Forms.CheckBox()
        Me.cbART_ASK_ADDITIONAL_DATA_NUM = New System.Windows.Forms.CheckBox()
        Me.cbRabat = New System.Windows.Forms.CheckBox()
        Me.cbMarza = New System.Windows.Forms.CheckBox()
        Me.cbOpisGrupe = New System.Windows.Forms.CheckBox()
        Me.cbPDV = New System.Windows.Forms.CheckBox()
        Me.cbBarKod = New System.Windows.Forms.CheckBox()
        Me.cbOpis = New System.Windows.Forms.CheckBox()
        Me.cbSifra = New System.Windows.Forms.CheckBox()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.cbKPD = New System.Windows.Forms.CheckBox()
        Me.pan1.SuspendLayout()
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
        Appearance1.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance1
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance3
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(199, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance11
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
        Me.pan1.Controls.Add(Me.cbKPD)
        Me.pan1.Controls.Add(Me.cbZAVISNI_TROSAK)
        Me.pan1.Controls.Add(Me.cbART_ASK_ADDITIONAL_DATA_NUM)
        Me.pan1.Controls.Add(Me.cbRabat)
        Me.pan1.Controls.Add(Me.cbMarza)
        Me.pan1.Controls.Add(Me.cbOpisGrupe)
        Me.pan1.Controls.Add(Me.cbPDV)
        Me.pan1.Controls.Add(Me.cbBarKod)
        Me.pan1.Controls.Add(Me.cbOpis)
        Me.pan1.Controls.Add(Me.cbSifra)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(298, 239)
        Me.pan1.TabIndex = 0
        '
        'cbZAVISNI_TROSAK
        '
        Me.cbZAVISNI_TROSAK.AutoSize = True
        Me.cbZAVISNI_TROSAK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbZAVISNI_TROSAK.Location = New System.Drawing.Point(7, 154)
        Me.cbZAVISNI_TROSAK.Name = "cbZAVISNI_TROSAK"
        Me.cbZAVISNI_TROSAK.Size = New System.Drawing.Size(154, 17)
        Me.cbZAVISNI_TROSAK.TabIndex = 49
        Me.cbZAVISNI_TROSAK.Text = "Zavisni trošak (kod primke)"
        Me.cbZAVISNI_TROSAK.UseVisualStyleBackColor = True
        '
        'cbART_ASK_ADDITIONAL_DATA_NUM
        '
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.AutoSize = True
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.Location = New System.Drawing.Point(7, 133)
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.Name = "cbART_ASK_ADDITIONAL_DATA_NUM"
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.Size = New System.Drawing.Size(155, 17)
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.TabIndex = 48
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.Text = "Dodatno polje (kod primke)"
        Me.cbART_ASK_ADDITIONAL_DATA_NUM.UseVisualStyleBackColor = True
        '
        'cbRabat
        '
        Me.cbRabat.AutoSize = True
        Me.cbRabat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbRabat.Location = New System.Drawing.Point(7, 175)
        Me.cbRabat.Name = "cbRabat"
        Me.cbRabat.Size = New System.Drawing.Size(55, 17)
        Me.cbRabat.TabIndex = 47
        Me.cbRabat.Text = "Rabat"
        Me.cbRabat.UseVisualStyleBackColor = True
        '
        'cbMarza
        '
        Me.cbMarza.AutoSize = True
        Me.cbMarza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbMarza.Location = New System.Drawing.Point(7, 112)
        Me.cbMarza.Name = "cbMarza"
        Me.cbMarza.Size = New System.Drawing.Size(187, 17)
        Me.cbMarza.TabIndex = 46
        Me.cbMarza.Text = "Marža iznos (kod primke, ponude)"
        Me.cbMarza.UseVisualStyleBackColor = True
        '
        'cbOpisGrupe
        '
        Me.cbOpisGrupe.AutoSize = True
        Me.cbOpisGrupe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOpisGrupe.Location = New System.Drawing.Point(7, 91)
        Me.cbOpisGrupe.Name = "cbOpisGrupe"
        Me.cbOpisGrupe.Size = New System.Drawing.Size(176, 17)
        Me.cbOpisGrupe.TabIndex = 45
        Me.cbOpisGrupe.Text = "Opis grupe stavki (kod ponude)"
        Me.cbOpisGrupe.UseVisualStyleBackColor = True
        '
        'cbPDV
        '
        Me.cbPDV.AutoSize = True
        Me.cbPDV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbPDV.Location = New System.Drawing.Point(7, 70)
        Me.cbPDV.Name = "cbPDV"
        Me.cbPDV.Size = New System.Drawing.Size(45, 17)
        Me.cbPDV.TabIndex = 44
        Me.cbPDV.Text = "PDV"
        Me.cbPDV.UseVisualStyleBackColor = True
        '
        'cbBarKod
        '
        Me.cbBarKod.AutoSize = True
        Me.cbBarKod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbBarKod.Location = New System.Drawing.Point(7, 49)
        Me.cbBarKod.Name = "cbBarKod"
        Me.cbBarKod.Size = New System.Drawing.Size(62, 17)
        Me.cbBarKod.TabIndex = 43
        Me.cbBarKod.Text = "Bar kod"
        Me.cbBarKod.UseVisualStyleBackColor = True
        '
        'cbOpis
        '
        Me.cbOpis.AutoSize = True
        Me.cbOpis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOpis.Location = New System.Drawing.Point(7, 28)
        Me.cbOpis.Name = "cbOpis"
        Me.cbOpis.Size = New System.Drawing.Size(79, 17)
        Me.cbOpis.TabIndex = 42
        Me.cbOpis.Text = "Opis artikla"
        Me.cbOpis.UseVisualStyleBackColor = True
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
        Me.pan2.Location = New System.Drawing.Point(5, 250)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(298, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.White
        Appearance12.BackColor2 = System.Drawing.Color.DarkGray
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.ForeColor = System.Drawing.Color.Black
        Appearance12.Image = Global.ELTAREN.My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance12
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance13.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance13
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(99, 8)
        Me.btnOK.Name = "btnOK"
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance14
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
        Me.cbKPD.Location = New System.Drawing.Point(7, 198)
        Me.cbKPD.Name = "cbKPD"
        Me.cbKPD.Size = New System.Drawing.Size(203, 17)
        Me.cbKPD.TabIndex = 50
        Me.cbKPD.Text = "KPD  (kod primke, izdatnice i ponude)"
        Me.cbKPD.UseVisualStyleBackColor = True
        '
        'frm_GRID_SETTINGS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(308, 300)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_GRID_SETTINGS"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Postavke prikaza"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents cbSifra As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbPDV As System.Windows.Forms.CheckBox
    Friend WithEvents cbBarKod As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpis As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpisGrupe As System.Windows.Forms.CheckBox
    Friend WithEvents cbMarza As System.Windows.Forms.CheckBox
    Friend WithEvents cbRabat As System.Windows.Forms.CheckBox
    Friend WithEvents cbART_ASK_ADDITIONAL_DATA_NUM As System.Windows.Forms.CheckBox
    Friend WithEvents cbZAVISNI_TROSAK As System.Windows.Forms.CheckBox
    Friend WithEvents cbKPD As System.Windows.Forms.CheckBox

End Class
