<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SER_GRID_SETTINGS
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
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.cbDjelatnik = New System.Windows.Forms.CheckBox()
        Me.cbPDV = New System.Windows.Forms.CheckBox()
        Me.cbOpis2 = New System.Windows.Forms.CheckBox()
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
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.DarkGray
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance16.ForeColor = System.Drawing.Color.Black
        Appearance16.Image = Global.ELTAREN.My.Resources.Resources.Cancel
        Me.btnCANCEL.Appearance = Appearance16
        Me.btnCANCEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCANCEL.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandLinkButton
        Me.btnCANCEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.HotTrackAppearance = Appearance17
        Me.btnCANCEL.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnCANCEL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCANCEL.Location = New System.Drawing.Point(107, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnCANCEL.PressedAppearance = Appearance18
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
        Me.pan1.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.pan1.Controls.Add(Me.cbKPD)
        Me.pan1.Controls.Add(Me.cbDjelatnik)
        Me.pan1.Controls.Add(Me.cbPDV)
        Me.pan1.Controls.Add(Me.cbOpis2)
        Me.pan1.Controls.Add(Me.cbOpis)
        Me.pan1.Controls.Add(Me.cbSifra)
        Me.pan1.Location = New System.Drawing.Point(5, 5)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(206, 143)
        Me.pan1.TabIndex = 0
        '
        'cbDjelatnik
        '
        Me.cbDjelatnik.AutoSize = True
        Me.cbDjelatnik.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbDjelatnik.Location = New System.Drawing.Point(7, 99)
        Me.cbDjelatnik.Name = "cbDjelatnik"
        Me.cbDjelatnik.Size = New System.Drawing.Size(67, 17)
        Me.cbDjelatnik.TabIndex = 45
        Me.cbDjelatnik.Text = "Djelatnik"
        Me.cbDjelatnik.UseVisualStyleBackColor = True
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
        'cbOpis2
        '
        Me.cbOpis2.AutoSize = True
        Me.cbOpis2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOpis2.Location = New System.Drawing.Point(7, 53)
        Me.cbOpis2.Name = "cbOpis2"
        Me.cbOpis2.Size = New System.Drawing.Size(117, 17)
        Me.cbOpis2.TabIndex = 43
        Me.cbOpis2.Text = "Dodatni opis artikla"
        Me.cbOpis2.UseVisualStyleBackColor = True
        '
        'cbOpis
        '
        Me.cbOpis.AutoSize = True
        Me.cbOpis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbOpis.Location = New System.Drawing.Point(7, 30)
        Me.cbOpis.Name = "cbOpis"
        Me.cbOpis.Size = New System.Drawing.Size(107, 17)
        Me.cbOpis.TabIndex = 42
        Me.cbOpis.Text = "Dugi naziv artikla"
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
        Me.pan2.Location = New System.Drawing.Point(5, 154)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(206, 45)
        Me.pan2.TabIndex = 322
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.DarkGray
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance13.ForeColor = System.Drawing.Color.Black
        Appearance13.Image = Global.ELTAREN.My.Resources.Resources.Dodaj
        Me.btnOK.Appearance = Appearance13
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010CommandLinkButton
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.HotTrackAppearance = Appearance14
        Me.btnOK.ImageSize = New System.Drawing.Size(18, 18)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(7, 8)
        Me.btnOK.Name = "btnOK"
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnOK.PressedAppearance = Appearance15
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
        Me.cbKPD.Location = New System.Drawing.Point(7, 122)
        Me.cbKPD.Name = "cbKPD"
        Me.cbKPD.Size = New System.Drawing.Size(45, 17)
        Me.cbKPD.TabIndex = 46
        Me.cbKPD.Text = "KPD"
        Me.cbKPD.UseVisualStyleBackColor = True
        '
        'frm_SER_GRID_SETTINGS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(216, 204)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_SER_GRID_SETTINGS"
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
    Friend WithEvents cbOpis2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpis As System.Windows.Forms.CheckBox
    Friend WithEvents cbDjelatnik As System.Windows.Forms.CheckBox
    Friend WithEvents cbKPD As System.Windows.Forms.CheckBox
End Class
