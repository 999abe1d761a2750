<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_RADNJA_DETAIL
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnCANCEL = New Infragistics.Win.Misc.UltraButton()
        Me.txtTitle = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtTitle = New System.Windows.Forms.Label()
        Me.dtDatum = New System.Windows.Forms.DateTimePicker()
        Me.lbldtDatum = New System.Windows.Forms.Label()
        Me.txtNalog = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNalog = New System.Windows.Forms.Label()
        Me.txtOprema = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOprema = New System.Windows.Forms.Label()
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOpis = New System.Windows.Forms.Label()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtTitle.AutoSize = True
        Me.lbltxtTitle.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtTitle.Name = "lbltxtTitle"
        Me.lbltxtTitle.Text = "Naslov"
        Me.txtTitle.Location = New System.Drawing.Point(170, 10)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(300, 22)
        Me.lbldtDatum.AutoSize = True
        Me.lbldtDatum.Location = New System.Drawing.Point(10, 41)
        Me.lbldtDatum.Name = "lbldtDatum"
        Me.lbldtDatum.Text = "Datum"
        Me.dtDatum.Location = New System.Drawing.Point(170, 38)
        Me.dtDatum.Name = "dtDatum"
        Me.dtDatum.Size = New System.Drawing.Size(300, 22)
        Me.dtDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lbltxtNalog.AutoSize = True
        Me.lbltxtNalog.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtNalog.Name = "lbltxtNalog"
        Me.lbltxtNalog.Text = "Servisni nalog"
        Me.txtNalog.Location = New System.Drawing.Point(170, 66)
        Me.txtNalog.Name = "txtNalog"
        Me.txtNalog.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtOprema.AutoSize = True
        Me.lbltxtOprema.Location = New System.Drawing.Point(10, 97)
        Me.lbltxtOprema.Name = "lbltxtOprema"
        Me.lbltxtOprema.Text = "Oprema"
        Me.txtOprema.Location = New System.Drawing.Point(170, 94)
        Me.txtOprema.Name = "txtOprema"
        Me.txtOprema.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtOpis.AutoSize = True
        Me.lbltxtOpis.Location = New System.Drawing.Point(10, 125)
        Me.lbltxtOpis.Name = "lbltxtOpis"
        Me.lbltxtOpis.Text = "Opis"
        Me.txtOpis.Location = New System.Drawing.Point(170, 122)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(300, 66)
        Me.txtOpis.Multiline = True
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Size = New System.Drawing.Size(500, 198)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtTitle)
        Me.pan1.Controls.Add(Me.txtTitle)
        Me.pan1.Controls.Add(Me.lbldtDatum)
        Me.pan1.Controls.Add(Me.dtDatum)
        Me.pan1.Controls.Add(Me.lbltxtNalog)
        Me.pan1.Controls.Add(Me.txtNalog)
        Me.pan1.Controls.Add(Me.lbltxtOprema)
        Me.pan1.Controls.Add(Me.txtOprema)
        Me.pan1.Controls.Add(Me.lbltxtOpis)
        Me.pan1.Controls.Add(Me.txtOpis)
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(300, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.Text = "Snimi"
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(400, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.Text = "Zatvori"
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(500, 44)
        Me.pan2.Name = "pan2"
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(500, 242)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_RADNJA_DETAIL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Radnja"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtTitle As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtTitle As System.Windows.Forms.Label
    Friend WithEvents dtDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtDatum As System.Windows.Forms.Label
    Friend WithEvents txtNalog As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNalog As System.Windows.Forms.Label
    Friend WithEvents txtOprema As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOprema As System.Windows.Forms.Label
    Friend WithEvents txtOpis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOpis As System.Windows.Forms.Label
End Class
