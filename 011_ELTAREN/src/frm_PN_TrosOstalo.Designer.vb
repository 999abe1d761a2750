<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PN_TrosOstalo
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.lbltxtOpis = New System.Windows.Forms.Label()
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtIznos = New System.Windows.Forms.Label()
        Me.txtIznos = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtValuta = New System.Windows.Forms.Label()
        Me.txtValuta = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtTecaj = New System.Windows.Forms.Label()
        Me.txtTecaj = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnLista = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOpis
        '
        Me.lbltxtOpis.AutoSize = True
        Me.lbltxtOpis.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtOpis.Name = "lbltxtOpis"
        Me.lbltxtOpis.Text = "Opis troška"
        Me.txtOpis.Location = New System.Drawing.Point(170, 10)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(240, 22)
        Me.txtOpis.TabIndex = 0
        '
        'txtIznos
        '
        Me.lbltxtIznos.AutoSize = True
        Me.lbltxtIznos.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtIznos.Name = "lbltxtIznos"
        Me.lbltxtIznos.Text = "Iznos"
        Me.txtIznos.Location = New System.Drawing.Point(170, 38)
        Me.txtIznos.Name = "txtIznos"
        Me.txtIznos.Size = New System.Drawing.Size(240, 22)
        Me.txtIznos.TabIndex = 1
        '
        'txtValuta
        '
        Me.lbltxtValuta.AutoSize = True
        Me.lbltxtValuta.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtValuta.Name = "lbltxtValuta"
        Me.lbltxtValuta.Text = "Valuta"
        Me.txtValuta.Location = New System.Drawing.Point(170, 66)
        Me.txtValuta.Name = "txtValuta"
        Me.txtValuta.Size = New System.Drawing.Size(240, 22)
        Me.txtValuta.TabIndex = 2
        '
        'txtTecaj
        '
        Me.lbltxtTecaj.AutoSize = True
        Me.lbltxtTecaj.Location = New System.Drawing.Point(10, 97)
        Me.lbltxtTecaj.Name = "lbltxtTecaj"
        Me.lbltxtTecaj.Text = "Tečaj"
        Me.txtTecaj.Location = New System.Drawing.Point(170, 94)
        Me.txtTecaj.Name = "txtTecaj"
        Me.txtTecaj.Size = New System.Drawing.Size(240, 22)
        Me.txtTecaj.TabIndex = 3
        '
        'btnLista
        '
        Me.btnLista.Location = New System.Drawing.Point(416, 10)
        Me.btnLista.Name = "btnLista"
        Me.btnLista.Size = New System.Drawing.Size(34, 22)
        Me.btnLista.TabIndex = 10
        Me.btnLista.Text = "..."
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.btnLista)
        Me.pan1.Controls.Add(Me.lbltxtOpis)
        Me.pan1.Controls.Add(Me.txtOpis)
        Me.pan1.Controls.Add(Me.lbltxtIznos)
        Me.pan1.Controls.Add(Me.txtIznos)
        Me.pan1.Controls.Add(Me.lbltxtValuta)
        Me.pan1.Controls.Add(Me.txtValuta)
        Me.pan1.Controls.Add(Me.lbltxtTecaj)
        Me.pan1.Controls.Add(Me.txtTecaj)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Name = "pan1"
        Me.pan1.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(226, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Snimi"
        '
        'btnCANCEL
        '
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(326, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.TabIndex = 1
        Me.btnCANCEL.Text = "Zatvori"
        '
        'pan2
        '
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(430, 44)
        Me.pan2.TabIndex = 1
        '
        'frm_PN_TrosOstalo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(460, 182)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PN_TrosOstalo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ostali trošak"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnLista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbltxtOpis As System.Windows.Forms.Label
    Friend WithEvents txtOpis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtIznos As System.Windows.Forms.Label
    Friend WithEvents txtIznos As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtValuta As System.Windows.Forms.Label
    Friend WithEvents txtValuta As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtTecaj As System.Windows.Forms.Label
    Friend WithEvents txtTecaj As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
