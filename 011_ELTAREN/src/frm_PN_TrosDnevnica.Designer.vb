<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_PN_TrosDnevnica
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
        Me.lbltxtDrzava = New System.Windows.Forms.Label()
        Me.txtDrzava = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbldtStart = New System.Windows.Forms.Label()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.lbldtStop = New System.Windows.Forms.Label()
        Me.dtStop = New System.Windows.Forms.DateTimePicker()
        Me.lbltxtDnevnica = New System.Windows.Forms.Label()
        Me.txtDnevnica = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtTecaj = New System.Windows.Forms.Label()
        Me.txtTecaj = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnLista = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDrzava
        '
        Me.lbltxtDrzava.AutoSize = True
        Me.lbltxtDrzava.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtDrzava.Name = "lbltxtDrzava"
        Me.lbltxtDrzava.Text = "Država"
        Me.txtDrzava.Location = New System.Drawing.Point(170, 10)
        Me.txtDrzava.Name = "txtDrzava"
        Me.txtDrzava.Size = New System.Drawing.Size(240, 22)
        Me.txtDrzava.TabIndex = 0
        '
        'dtStart
        '
        Me.lbldtStart.AutoSize = True
        Me.lbldtStart.Location = New System.Drawing.Point(10, 41)
        Me.lbldtStart.Name = "lbldtStart"
        Me.lbldtStart.Text = "Polazak"
        Me.dtStart.Location = New System.Drawing.Point(170, 38)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(240, 22)
        Me.dtStart.TabIndex = 1
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStart.CustomFormat = "dd.MM.yyyy. HH:mm"
        '
        'dtStop
        '
        Me.lbldtStop.AutoSize = True
        Me.lbldtStop.Location = New System.Drawing.Point(10, 69)
        Me.lbldtStop.Name = "lbldtStop"
        Me.lbldtStop.Text = "Povratak"
        Me.dtStop.Location = New System.Drawing.Point(170, 66)
        Me.dtStop.Name = "dtStop"
        Me.dtStop.Size = New System.Drawing.Size(240, 22)
        Me.dtStop.TabIndex = 2
        Me.dtStop.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtStop.CustomFormat = "dd.MM.yyyy. HH:mm"
        '
        'txtDnevnica
        '
        Me.lbltxtDnevnica.AutoSize = True
        Me.lbltxtDnevnica.Location = New System.Drawing.Point(10, 97)
        Me.lbltxtDnevnica.Name = "lbltxtDnevnica"
        Me.lbltxtDnevnica.Text = "Iznos dnevnice"
        Me.txtDnevnica.Location = New System.Drawing.Point(170, 94)
        Me.txtDnevnica.Name = "txtDnevnica"
        Me.txtDnevnica.Size = New System.Drawing.Size(240, 22)
        Me.txtDnevnica.TabIndex = 3
        '
        'txtTecaj
        '
        Me.lbltxtTecaj.AutoSize = True
        Me.lbltxtTecaj.Location = New System.Drawing.Point(10, 125)
        Me.lbltxtTecaj.Name = "lbltxtTecaj"
        Me.lbltxtTecaj.Text = "Tečaj"
        Me.txtTecaj.Location = New System.Drawing.Point(170, 122)
        Me.txtTecaj.Name = "txtTecaj"
        Me.txtTecaj.Size = New System.Drawing.Size(240, 22)
        Me.txtTecaj.TabIndex = 4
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
        Me.pan1.Controls.Add(Me.lbltxtDrzava)
        Me.pan1.Controls.Add(Me.txtDrzava)
        Me.pan1.Controls.Add(Me.lbldtStart)
        Me.pan1.Controls.Add(Me.dtStart)
        Me.pan1.Controls.Add(Me.lbldtStop)
        Me.pan1.Controls.Add(Me.dtStop)
        Me.pan1.Controls.Add(Me.lbltxtDnevnica)
        Me.pan1.Controls.Add(Me.txtDnevnica)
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
        'frm_PN_TrosDnevnica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(460, 210)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PN_TrosDnevnica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dnevnica"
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
    Friend WithEvents lbltxtDrzava As System.Windows.Forms.Label
    Friend WithEvents txtDrzava As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbldtStart As System.Windows.Forms.Label
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtStop As System.Windows.Forms.Label
    Friend WithEvents dtStop As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbltxtDnevnica As System.Windows.Forms.Label
    Friend WithEvents txtDnevnica As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtTecaj As System.Windows.Forms.Label
    Friend WithEvents txtTecaj As Infragistics.Win.UltraWinEditors.UltraTextEditor
End Class
