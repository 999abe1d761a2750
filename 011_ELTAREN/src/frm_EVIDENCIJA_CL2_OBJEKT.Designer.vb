<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_EVIDENCIJA_CL2_OBJEKT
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
        Me.txtObjekt = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtObjekt = New System.Windows.Forms.Label()
        Me.txtVrsta = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtVrsta = New System.Windows.Forms.Label()
        Me.btnListVrsta = New Infragistics.Win.Misc.UltraButton()
        Me.dtDatumDokumenta = New System.Windows.Forms.DateTimePicker()
        Me.lbldtDatumDokumenta = New System.Windows.Forms.Label()
        Me.dtValjanostDo = New System.Windows.Forms.DateTimePicker()
        Me.lbldtValjanostDo = New System.Windows.Forms.Label()
        Me.txtBrojCertifikata = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtBrojCertifikata = New System.Windows.Forms.Label()
        Me.txtBrojZiga = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtBrojZiga = New System.Windows.Forms.Label()
        Me.txtOdradio = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOdradio = New System.Windows.Forms.Label()
        Me.btnListOdradio = New Infragistics.Win.Misc.UltraButton()
        Me.chkIsOk = New System.Windows.Forms.CheckBox()
        Me.lblchkIsOk = New System.Windows.Forms.Label()
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOpis = New System.Windows.Forms.Label()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtObjekt.AutoSize = True
        Me.lbltxtObjekt.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtObjekt.Name = "lbltxtObjekt"
        Me.lbltxtObjekt.Text = "Objekt"
        Me.txtObjekt.Location = New System.Drawing.Point(170, 10)
        Me.txtObjekt.Name = "txtObjekt"
        Me.txtObjekt.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtVrsta.AutoSize = True
        Me.lbltxtVrsta.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtVrsta.Name = "lbltxtVrsta"
        Me.lbltxtVrsta.Text = "Vrsta evidencije"
        Me.txtVrsta.Location = New System.Drawing.Point(170, 38)
        Me.txtVrsta.Name = "txtVrsta"
        Me.txtVrsta.Size = New System.Drawing.Size(260, 22)
        Me.txtVrsta.ReadOnly = True
        Me.btnListVrsta.Location = New System.Drawing.Point(436, 38)
        Me.btnListVrsta.Name = "btnListVrsta"
        Me.btnListVrsta.Size = New System.Drawing.Size(34, 22)
        Me.btnListVrsta.Text = "..."
        Me.lbldtDatumDokumenta.AutoSize = True
        Me.lbldtDatumDokumenta.Location = New System.Drawing.Point(10, 69)
        Me.lbldtDatumDokumenta.Name = "lbldtDatumDokumenta"
        Me.lbldtDatumDokumenta.Text = "Datum dokumenta"
        Me.dtDatumDokumenta.Location = New System.Drawing.Point(170, 66)
        Me.dtDatumDokumenta.Name = "dtDatumDokumenta"
        Me.dtDatumDokumenta.Size = New System.Drawing.Size(300, 22)
        Me.dtDatumDokumenta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lbldtValjanostDo.AutoSize = True
        Me.lbldtValjanostDo.Location = New System.Drawing.Point(10, 97)
        Me.lbldtValjanostDo.Name = "lbldtValjanostDo"
        Me.lbldtValjanostDo.Text = "Vrijedi do"
        Me.dtValjanostDo.Location = New System.Drawing.Point(170, 94)
        Me.dtValjanostDo.Name = "dtValjanostDo"
        Me.dtValjanostDo.Size = New System.Drawing.Size(300, 22)
        Me.dtValjanostDo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lbltxtBrojCertifikata.AutoSize = True
        Me.lbltxtBrojCertifikata.Location = New System.Drawing.Point(10, 125)
        Me.lbltxtBrojCertifikata.Name = "lbltxtBrojCertifikata"
        Me.lbltxtBrojCertifikata.Text = "Broj certifikata"
        Me.txtBrojCertifikata.Location = New System.Drawing.Point(170, 122)
        Me.txtBrojCertifikata.Name = "txtBrojCertifikata"
        Me.txtBrojCertifikata.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtBrojZiga.AutoSize = True
        Me.lbltxtBrojZiga.Location = New System.Drawing.Point(10, 153)
        Me.lbltxtBrojZiga.Name = "lbltxtBrojZiga"
        Me.lbltxtBrojZiga.Text = "Broj žiga"
        Me.txtBrojZiga.Location = New System.Drawing.Point(170, 150)
        Me.txtBrojZiga.Name = "txtBrojZiga"
        Me.txtBrojZiga.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtOdradio.AutoSize = True
        Me.lbltxtOdradio.Location = New System.Drawing.Point(10, 181)
        Me.lbltxtOdradio.Name = "lbltxtOdradio"
        Me.lbltxtOdradio.Text = "Odradio"
        Me.txtOdradio.Location = New System.Drawing.Point(170, 178)
        Me.txtOdradio.Name = "txtOdradio"
        Me.txtOdradio.Size = New System.Drawing.Size(260, 22)
        Me.txtOdradio.ReadOnly = True
        Me.btnListOdradio.Location = New System.Drawing.Point(436, 178)
        Me.btnListOdradio.Name = "btnListOdradio"
        Me.btnListOdradio.Size = New System.Drawing.Size(34, 22)
        Me.btnListOdradio.Text = "..."
        Me.lblchkIsOk.AutoSize = True
        Me.lblchkIsOk.Location = New System.Drawing.Point(10, 209)
        Me.lblchkIsOk.Name = "lblchkIsOk"
        Me.lblchkIsOk.Text = "Ispravno"
        Me.chkIsOk.Location = New System.Drawing.Point(170, 206)
        Me.chkIsOk.Name = "chkIsOk"
        Me.chkIsOk.Size = New System.Drawing.Size(300, 22)
        Me.chkIsOk.Text = ""
        Me.lbltxtOpis.AutoSize = True
        Me.lbltxtOpis.Location = New System.Drawing.Point(10, 237)
        Me.lbltxtOpis.Name = "lbltxtOpis"
        Me.lbltxtOpis.Text = "Opis"
        Me.txtOpis.Location = New System.Drawing.Point(170, 234)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(300, 66)
        Me.txtOpis.Multiline = True
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Size = New System.Drawing.Size(500, 310)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtObjekt)
        Me.pan1.Controls.Add(Me.txtObjekt)
        Me.pan1.Controls.Add(Me.lbltxtVrsta)
        Me.pan1.Controls.Add(Me.txtVrsta)
        Me.pan1.Controls.Add(Me.btnListVrsta)
        Me.pan1.Controls.Add(Me.lbldtDatumDokumenta)
        Me.pan1.Controls.Add(Me.dtDatumDokumenta)
        Me.pan1.Controls.Add(Me.lbldtValjanostDo)
        Me.pan1.Controls.Add(Me.dtValjanostDo)
        Me.pan1.Controls.Add(Me.lbltxtBrojCertifikata)
        Me.pan1.Controls.Add(Me.txtBrojCertifikata)
        Me.pan1.Controls.Add(Me.lbltxtBrojZiga)
        Me.pan1.Controls.Add(Me.txtBrojZiga)
        Me.pan1.Controls.Add(Me.lbltxtOdradio)
        Me.pan1.Controls.Add(Me.txtOdradio)
        Me.pan1.Controls.Add(Me.btnListOdradio)
        Me.pan1.Controls.Add(Me.lblchkIsOk)
        Me.pan1.Controls.Add(Me.chkIsOk)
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
        Me.ClientSize = New System.Drawing.Size(500, 354)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_EVIDENCIJA_CL2_OBJEKT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Evidencija"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtObjekt As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtObjekt As System.Windows.Forms.Label
    Friend WithEvents txtVrsta As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtVrsta As System.Windows.Forms.Label
    Friend WithEvents btnListVrsta As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dtDatumDokumenta As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtDatumDokumenta As System.Windows.Forms.Label
    Friend WithEvents dtValjanostDo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtValjanostDo As System.Windows.Forms.Label
    Friend WithEvents txtBrojCertifikata As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtBrojCertifikata As System.Windows.Forms.Label
    Friend WithEvents txtBrojZiga As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtBrojZiga As System.Windows.Forms.Label
    Friend WithEvents txtOdradio As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOdradio As System.Windows.Forms.Label
    Friend WithEvents btnListOdradio As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkIsOk As System.Windows.Forms.CheckBox
    Friend WithEvents lblchkIsOk As System.Windows.Forms.Label
    Friend WithEvents txtOpis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOpis As System.Windows.Forms.Label
End Class
