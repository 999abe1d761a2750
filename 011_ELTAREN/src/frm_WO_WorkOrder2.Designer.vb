<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_WO_WorkOrder2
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
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNaziv = New System.Windows.Forms.Label()
        Me.txtPartner = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtPartner = New System.Windows.Forms.Label()
        Me.dtDatum = New System.Windows.Forms.DateTimePicker()
        Me.lbldtDatum = New System.Windows.Forms.Label()
        Me.dtRok = New System.Windows.Forms.DateTimePicker()
        Me.lbldtRok = New System.Windows.Forms.Label()
        Me.txtStatus = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtStatus = New System.Windows.Forms.Label()
        Me.btnListStatus = New Infragistics.Win.Misc.UltraButton()
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOpis = New System.Windows.Forms.Label()
        Me.btnAddItem = New Infragistics.Win.Misc.UltraButton()
        Me.btnDeleteItem = New Infragistics.Win.Misc.UltraButton()
        Me.grdStavke = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtNaziv.AutoSize = True
        Me.lbltxtNaziv.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtNaziv.Name = "lbltxtNaziv"
        Me.lbltxtNaziv.Text = "Naziv"
        Me.txtNaziv.Location = New System.Drawing.Point(170, 10)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtPartner.AutoSize = True
        Me.lbltxtPartner.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtPartner.Name = "lbltxtPartner"
        Me.lbltxtPartner.Text = "Partner"
        Me.txtPartner.Location = New System.Drawing.Point(170, 38)
        Me.txtPartner.Name = "txtPartner"
        Me.txtPartner.Size = New System.Drawing.Size(300, 22)
        Me.lbldtDatum.AutoSize = True
        Me.lbldtDatum.Location = New System.Drawing.Point(10, 69)
        Me.lbldtDatum.Name = "lbldtDatum"
        Me.lbldtDatum.Text = "Datum"
        Me.dtDatum.Location = New System.Drawing.Point(170, 66)
        Me.dtDatum.Name = "dtDatum"
        Me.dtDatum.Size = New System.Drawing.Size(300, 22)
        Me.dtDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lbldtRok.AutoSize = True
        Me.lbldtRok.Location = New System.Drawing.Point(10, 97)
        Me.lbldtRok.Name = "lbldtRok"
        Me.lbldtRok.Text = "Planirani završetak"
        Me.dtRok.Location = New System.Drawing.Point(170, 94)
        Me.dtRok.Name = "dtRok"
        Me.dtRok.Size = New System.Drawing.Size(300, 22)
        Me.dtRok.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lbltxtStatus.AutoSize = True
        Me.lbltxtStatus.Location = New System.Drawing.Point(10, 125)
        Me.lbltxtStatus.Name = "lbltxtStatus"
        Me.lbltxtStatus.Text = "Status"
        Me.txtStatus.Location = New System.Drawing.Point(170, 122)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(260, 22)
        Me.txtStatus.ReadOnly = True
        Me.btnListStatus.Location = New System.Drawing.Point(436, 122)
        Me.btnListStatus.Name = "btnListStatus"
        Me.btnListStatus.Size = New System.Drawing.Size(34, 22)
        Me.btnListStatus.Text = "..."
        Me.lbltxtOpis.AutoSize = True
        Me.lbltxtOpis.Location = New System.Drawing.Point(10, 153)
        Me.lbltxtOpis.Name = "lbltxtOpis"
        Me.lbltxtOpis.Text = "Opis"
        Me.txtOpis.Location = New System.Drawing.Point(170, 150)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(300, 66)
        Me.txtOpis.Multiline = True
        Me.btnAddItem.Location = New System.Drawing.Point(10, 8)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(110, 28)
        Me.btnAddItem.Text = "Dodaj artikal"
        Me.btnDeleteItem.Location = New System.Drawing.Point(126, 8)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Size = New System.Drawing.Size(110, 28)
        Me.btnDeleteItem.Text = "Obriši stavku"
        Me.grdStavke.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStavke.Name = "grdStavke"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Size = New System.Drawing.Size(640, 226)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtNaziv)
        Me.pan1.Controls.Add(Me.txtNaziv)
        Me.pan1.Controls.Add(Me.lbltxtPartner)
        Me.pan1.Controls.Add(Me.txtPartner)
        Me.pan1.Controls.Add(Me.lbldtDatum)
        Me.pan1.Controls.Add(Me.dtDatum)
        Me.pan1.Controls.Add(Me.lbldtRok)
        Me.pan1.Controls.Add(Me.dtRok)
        Me.pan1.Controls.Add(Me.lbltxtStatus)
        Me.pan1.Controls.Add(Me.txtStatus)
        Me.pan1.Controls.Add(Me.btnListStatus)
        Me.pan1.Controls.Add(Me.lbltxtOpis)
        Me.pan1.Controls.Add(Me.txtOpis)
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(440, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.Text = "Snimi"
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(540, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.Text = "Zatvori"
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(640, 44)
        Me.pan2.Name = "pan2"
        Me.pan2.Controls.Add(Me.btnAddItem)
        Me.pan2.Controls.Add(Me.btnDeleteItem)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(640, 570)
        Me.Controls.Add(Me.grdStavke)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_WO_WorkOrder2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Radni nalog"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNaziv As System.Windows.Forms.Label
    Friend WithEvents txtPartner As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtPartner As System.Windows.Forms.Label
    Friend WithEvents dtDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtDatum As System.Windows.Forms.Label
    Friend WithEvents dtRok As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldtRok As System.Windows.Forms.Label
    Friend WithEvents txtStatus As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtStatus As System.Windows.Forms.Label
    Friend WithEvents btnListStatus As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtOpis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOpis As System.Windows.Forms.Label
    Friend WithEvents btnAddItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDeleteItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdStavke As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
