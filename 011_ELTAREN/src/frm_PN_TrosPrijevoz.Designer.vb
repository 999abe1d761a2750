<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PN_TrosPrijevoz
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
        Me.lbltxtKmStart = New System.Windows.Forms.Label()
        Me.txtKmStart = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtKmStop = New System.Windows.Forms.Label()
        Me.txtKmStop = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtKmIznos = New System.Windows.Forms.Label()
        Me.txtKmIznos = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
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
        Me.lbltxtOpis.Text = "Relacija / opis"
        Me.txtOpis.Location = New System.Drawing.Point(170, 10)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(240, 22)
        Me.txtOpis.TabIndex = 0
        '
        'txtKmStart
        '
        Me.lbltxtKmStart.AutoSize = True
        Me.lbltxtKmStart.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtKmStart.Name = "lbltxtKmStart"
        Me.lbltxtKmStart.Text = "Km sat početak"
        Me.txtKmStart.Location = New System.Drawing.Point(170, 38)
        Me.txtKmStart.Name = "txtKmStart"
        Me.txtKmStart.Size = New System.Drawing.Size(240, 22)
        Me.txtKmStart.TabIndex = 1
        '
        'txtKmStop
        '
        Me.lbltxtKmStop.AutoSize = True
        Me.lbltxtKmStop.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtKmStop.Name = "lbltxtKmStop"
        Me.lbltxtKmStop.Text = "Km sat kraj"
        Me.txtKmStop.Location = New System.Drawing.Point(170, 66)
        Me.txtKmStop.Name = "txtKmStop"
        Me.txtKmStop.Size = New System.Drawing.Size(240, 22)
        Me.txtKmStop.TabIndex = 2
        '
        'txtKmIznos
        '
        Me.lbltxtKmIznos.AutoSize = True
        Me.lbltxtKmIznos.Location = New System.Drawing.Point(10, 97)
        Me.lbltxtKmIznos.Name = "lbltxtKmIznos"
        Me.lbltxtKmIznos.Text = "Iznos po km"
        Me.txtKmIznos.Location = New System.Drawing.Point(170, 94)
        Me.txtKmIznos.Name = "txtKmIznos"
        Me.txtKmIznos.Size = New System.Drawing.Size(240, 22)
        Me.txtKmIznos.TabIndex = 3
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
        Me.pan1.Controls.Add(Me.lbltxtKmStart)
        Me.pan1.Controls.Add(Me.txtKmStart)
        Me.pan1.Controls.Add(Me.lbltxtKmStop)
        Me.pan1.Controls.Add(Me.txtKmStop)
        Me.pan1.Controls.Add(Me.lbltxtKmIznos)
        Me.pan1.Controls.Add(Me.txtKmIznos)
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
        'frm_PN_TrosPrijevoz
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
        Me.Name = "frm_PN_TrosPrijevoz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Trošak prijevoza"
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
    Friend WithEvents lbltxtKmStart As System.Windows.Forms.Label
    Friend WithEvents txtKmStart As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtKmStop As System.Windows.Forms.Label
    Friend WithEvents txtKmStop As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtKmIznos As System.Windows.Forms.Label
    Friend WithEvents txtKmIznos As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
