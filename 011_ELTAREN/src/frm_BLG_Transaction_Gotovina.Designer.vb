<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_BLG_Transaction_Gotovina
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblLabelTxt = New System.Windows.Forms.Label()
        Me.lblLabel = New System.Windows.Forms.Label()
        Me.lblBlagajna = New System.Windows.Forms.Label()
        Me.lblDatumTxt = New System.Windows.Forms.Label()
        Me.dtDatum = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.cbUplata = New System.Windows.Forms.CheckBox()
        Me.cbIsplata = New System.Windows.Forms.CheckBox()
        Me.lblIznosTxt = New System.Windows.Forms.Label()
        Me.neIznos = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.lblCompanyTxt = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.btnCompany = New Infragistics.Win.Misc.UltraButton()
        Me.lblOpisTxt = New System.Windows.Forms.Label()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        Me.lblLabelTxt.Name = "lblLabelTxt"
        Me.lblLabelTxt.Location = New System.Drawing.Point(6, 9)
        Me.lblLabelTxt.Size = New System.Drawing.Size(90, 22)
        Me.lblLabelTxt.Text = "Broj:"
        Me.panTop.Controls.Add(Me.lblLabelTxt)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Location = New System.Drawing.Point(102, 9)
        Me.lblLabel.Size = New System.Drawing.Size(160, 22)
        Me.panTop.Controls.Add(Me.lblLabel)
        Me.lblBlagajna.Name = "lblBlagajna"
        Me.lblBlagajna.Location = New System.Drawing.Point(268, 9)
        Me.lblBlagajna.Size = New System.Drawing.Size(260, 22)
        Me.panTop.Controls.Add(Me.lblBlagajna)
        Me.lblDatumTxt.Name = "lblDatumTxt"
        Me.lblDatumTxt.Location = New System.Drawing.Point(6, 39)
        Me.lblDatumTxt.Size = New System.Drawing.Size(90, 22)
        Me.lblDatumTxt.Text = "Datum:"
        Me.panTop.Controls.Add(Me.lblDatumTxt)
        Me.dtDatum.Name = "dtDatum"
        Me.dtDatum.Location = New System.Drawing.Point(102, 36)
        Me.dtDatum.Size = New System.Drawing.Size(140, 22)
        Me.dtDatum.Value = Date.Today
        Me.panTop.Controls.Add(Me.dtDatum)
        Me.cbUplata.Name = "cbUplata"
        Me.cbUplata.Location = New System.Drawing.Point(248, 36)
        Me.cbUplata.Size = New System.Drawing.Size(80, 22)
        Me.cbUplata.Text = "Uplata"
        Me.panTop.Controls.Add(Me.cbUplata)
        Me.cbIsplata.Name = "cbIsplata"
        Me.cbIsplata.Location = New System.Drawing.Point(334, 36)
        Me.cbIsplata.Size = New System.Drawing.Size(80, 22)
        Me.cbIsplata.Text = "Isplata"
        Me.panTop.Controls.Add(Me.cbIsplata)
        Me.lblIznosTxt.Name = "lblIznosTxt"
        Me.lblIznosTxt.Location = New System.Drawing.Point(6, 69)
        Me.lblIznosTxt.Size = New System.Drawing.Size(90, 22)
        Me.lblIznosTxt.Text = "Iznos:"
        Me.panTop.Controls.Add(Me.lblIznosTxt)
        Me.neIznos.Name = "neIznos"
        Me.neIznos.Location = New System.Drawing.Point(102, 66)
        Me.neIznos.Size = New System.Drawing.Size(140, 22)
        Me.panTop.Controls.Add(Me.neIznos)
        Me.lblCompanyTxt.Name = "lblCompanyTxt"
        Me.lblCompanyTxt.Location = New System.Drawing.Point(6, 99)
        Me.lblCompanyTxt.Size = New System.Drawing.Size(90, 22)
        Me.lblCompanyTxt.Text = "Partner:"
        Me.panTop.Controls.Add(Me.lblCompanyTxt)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Location = New System.Drawing.Point(102, 99)
        Me.lblCompany.Size = New System.Drawing.Size(330, 22)
        Me.panTop.Controls.Add(Me.lblCompany)
        Me.btnCompany.Name = "btnCompany"
        Me.btnCompany.Location = New System.Drawing.Point(438, 96)
        Me.btnCompany.Size = New System.Drawing.Size(40, 28)
        Me.btnCompany.Text = "..."
        Me.panTop.Controls.Add(Me.btnCompany)
        Me.lblOpisTxt.Name = "lblOpisTxt"
        Me.lblOpisTxt.Location = New System.Drawing.Point(6, 133)
        Me.lblOpisTxt.Size = New System.Drawing.Size(90, 22)
        Me.lblOpisTxt.Text = "Opis:"
        Me.panTop.Controls.Add(Me.lblOpisTxt)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Location = New System.Drawing.Point(102, 130)
        Me.txtOpis.Size = New System.Drawing.Size(430, 60)
        Me.txtOpis.Multiline = True
        Me.txtOpis.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.panTop.Controls.Add(Me.txtOpis)
        Me.panBottom.Size = New System.Drawing.Size(560, 44)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.Location = New System.Drawing.Point(454, 8)
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnClose)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Spremi"
        Me.btnSave.Location = New System.Drawing.Point(348, 8)
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnSave)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "Obriši"
        Me.btnDelete.Location = New System.Drawing.Point(242, 8)
        Me.btnDelete.Size = New System.Drawing.Size(100, 28)
        Me.btnDelete.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnDelete)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Size = New System.Drawing.Size(560, 196)
        Me.panTop.Name = "panTop"
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Name = "panBottom"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Padding = New System.Windows.Forms.Padding(5)
        Me.pan1.Name = "pan1"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 300)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_BLG_Transaction_Gotovina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Blagajna - uplata / isplata gotovine"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblLabelTxt As System.Windows.Forms.Label
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents lblBlagajna As System.Windows.Forms.Label
    Friend WithEvents lblDatumTxt As System.Windows.Forms.Label
    Friend WithEvents dtDatum As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cbUplata As System.Windows.Forms.CheckBox
    Friend WithEvents cbIsplata As System.Windows.Forms.CheckBox
    Friend WithEvents lblIznosTxt As System.Windows.Forms.Label
    Friend WithEvents neIznos As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents lblCompanyTxt As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents btnCompany As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblOpisTxt As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
End Class
