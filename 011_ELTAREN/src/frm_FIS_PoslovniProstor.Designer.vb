<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_FIS_PoslovniProstor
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
        Me.lbltxtOznaka = New System.Windows.Forms.Label()
        Me.txtOznaka = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNaziv = New System.Windows.Forms.Label()
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOIB = New System.Windows.Forms.Label()
        Me.txtOIB = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtUlica = New System.Windows.Forms.Label()
        Me.txtUlica = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtKucniBroj = New System.Windows.Forms.Label()
        Me.txtKucniBroj = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtDodatak = New System.Windows.Forms.Label()
        Me.txtDodatak = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtPosta = New System.Windows.Forms.Label()
        Me.txtPosta = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNaselje = New System.Windows.Forms.Label()
        Me.txtNaselje = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOpcina = New System.Windows.Forms.Label()
        Me.txtOpcina = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOstaliTip = New System.Windows.Forms.Label()
        Me.txtOstaliTip = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtRadnoVrijeme = New System.Windows.Forms.Label()
        Me.txtRadnoVrijeme = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbldtDatumPocetka = New System.Windows.Forms.Label()
        Me.dtDatumPocetka = New System.Windows.Forms.DateTimePicker()
        Me.lbltxtSpecNamjena = New System.Windows.Forms.Label()
        Me.txtSpecNamjena = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtSljedivost = New System.Windows.Forms.Label()
        Me.txtSljedivost = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtZatvaranje = New System.Windows.Forms.Label()
        Me.txtZatvaranje = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lblchkActive = New System.Windows.Forms.Label()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOznaka
        '
        Me.lbltxtOznaka.AutoSize = True
        Me.lbltxtOznaka.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtOznaka.Name = "lbltxtOznaka"
        Me.lbltxtOznaka.Text = "Oznaka prostora"
        Me.txtOznaka.Location = New System.Drawing.Point(170, 10)
        Me.txtOznaka.Name = "txtOznaka"
        Me.txtOznaka.Size = New System.Drawing.Size(240, 22)
        Me.txtOznaka.TabIndex = 0
        '
        'txtNaziv
        '
        Me.lbltxtNaziv.AutoSize = True
        Me.lbltxtNaziv.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtNaziv.Name = "lbltxtNaziv"
        Me.lbltxtNaziv.Text = "Naziv"
        Me.txtNaziv.Location = New System.Drawing.Point(170, 38)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(240, 22)
        Me.txtNaziv.TabIndex = 1
        '
        'txtOIB
        '
        Me.lbltxtOIB.AutoSize = True
        Me.lbltxtOIB.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtOIB.Name = "lbltxtOIB"
        Me.lbltxtOIB.Text = "OIB obveznika"
        Me.txtOIB.Location = New System.Drawing.Point(170, 66)
        Me.txtOIB.Name = "txtOIB"
        Me.txtOIB.Size = New System.Drawing.Size(240, 22)
        Me.txtOIB.TabIndex = 2
        '
        'txtUlica
        '
        Me.lbltxtUlica.AutoSize = True
        Me.lbltxtUlica.Location = New System.Drawing.Point(10, 97)
        Me.lbltxtUlica.Name = "lbltxtUlica"
        Me.lbltxtUlica.Text = "Ulica"
        Me.txtUlica.Location = New System.Drawing.Point(170, 94)
        Me.txtUlica.Name = "txtUlica"
        Me.txtUlica.Size = New System.Drawing.Size(240, 22)
        Me.txtUlica.TabIndex = 3
        '
        'txtKucniBroj
        '
        Me.lbltxtKucniBroj.AutoSize = True
        Me.lbltxtKucniBroj.Location = New System.Drawing.Point(10, 125)
        Me.lbltxtKucniBroj.Name = "lbltxtKucniBroj"
        Me.lbltxtKucniBroj.Text = "Kućni broj"
        Me.txtKucniBroj.Location = New System.Drawing.Point(170, 122)
        Me.txtKucniBroj.Name = "txtKucniBroj"
        Me.txtKucniBroj.Size = New System.Drawing.Size(240, 22)
        Me.txtKucniBroj.TabIndex = 4
        '
        'txtDodatak
        '
        Me.lbltxtDodatak.AutoSize = True
        Me.lbltxtDodatak.Location = New System.Drawing.Point(10, 153)
        Me.lbltxtDodatak.Name = "lbltxtDodatak"
        Me.lbltxtDodatak.Text = "Dodatak broju"
        Me.txtDodatak.Location = New System.Drawing.Point(170, 150)
        Me.txtDodatak.Name = "txtDodatak"
        Me.txtDodatak.Size = New System.Drawing.Size(240, 22)
        Me.txtDodatak.TabIndex = 5
        '
        'txtPosta
        '
        Me.lbltxtPosta.AutoSize = True
        Me.lbltxtPosta.Location = New System.Drawing.Point(10, 181)
        Me.lbltxtPosta.Name = "lbltxtPosta"
        Me.lbltxtPosta.Text = "Broj pošte"
        Me.txtPosta.Location = New System.Drawing.Point(170, 178)
        Me.txtPosta.Name = "txtPosta"
        Me.txtPosta.Size = New System.Drawing.Size(240, 22)
        Me.txtPosta.TabIndex = 6
        '
        'txtNaselje
        '
        Me.lbltxtNaselje.AutoSize = True
        Me.lbltxtNaselje.Location = New System.Drawing.Point(10, 209)
        Me.lbltxtNaselje.Name = "lbltxtNaselje"
        Me.lbltxtNaselje.Text = "Naselje"
        Me.txtNaselje.Location = New System.Drawing.Point(170, 206)
        Me.txtNaselje.Name = "txtNaselje"
        Me.txtNaselje.Size = New System.Drawing.Size(240, 22)
        Me.txtNaselje.TabIndex = 7
        '
        'txtOpcina
        '
        Me.lbltxtOpcina.AutoSize = True
        Me.lbltxtOpcina.Location = New System.Drawing.Point(10, 237)
        Me.lbltxtOpcina.Name = "lbltxtOpcina"
        Me.lbltxtOpcina.Text = "Općina"
        Me.txtOpcina.Location = New System.Drawing.Point(170, 234)
        Me.txtOpcina.Name = "txtOpcina"
        Me.txtOpcina.Size = New System.Drawing.Size(240, 22)
        Me.txtOpcina.TabIndex = 8
        '
        'txtOstaliTip
        '
        Me.lbltxtOstaliTip.AutoSize = True
        Me.lbltxtOstaliTip.Location = New System.Drawing.Point(10, 265)
        Me.lbltxtOstaliTip.Name = "lbltxtOstaliTip"
        Me.lbltxtOstaliTip.Text = "Ostali tip prostora"
        Me.txtOstaliTip.Location = New System.Drawing.Point(170, 262)
        Me.txtOstaliTip.Name = "txtOstaliTip"
        Me.txtOstaliTip.Size = New System.Drawing.Size(240, 22)
        Me.txtOstaliTip.TabIndex = 9
        '
        'txtRadnoVrijeme
        '
        Me.lbltxtRadnoVrijeme.AutoSize = True
        Me.lbltxtRadnoVrijeme.Location = New System.Drawing.Point(10, 293)
        Me.lbltxtRadnoVrijeme.Name = "lbltxtRadnoVrijeme"
        Me.lbltxtRadnoVrijeme.Text = "Radno vrijeme"
        Me.txtRadnoVrijeme.Location = New System.Drawing.Point(170, 290)
        Me.txtRadnoVrijeme.Name = "txtRadnoVrijeme"
        Me.txtRadnoVrijeme.Size = New System.Drawing.Size(240, 22)
        Me.txtRadnoVrijeme.TabIndex = 10
        '
        'dtDatumPocetka
        '
        Me.lbldtDatumPocetka.AutoSize = True
        Me.lbldtDatumPocetka.Location = New System.Drawing.Point(10, 321)
        Me.lbldtDatumPocetka.Name = "lbldtDatumPocetka"
        Me.lbldtDatumPocetka.Text = "Početak primjene"
        Me.dtDatumPocetka.Location = New System.Drawing.Point(170, 318)
        Me.dtDatumPocetka.Name = "dtDatumPocetka"
        Me.dtDatumPocetka.Size = New System.Drawing.Size(240, 22)
        Me.dtDatumPocetka.TabIndex = 11
        '
        'txtSpecNamjena
        '
        Me.lbltxtSpecNamjena.AutoSize = True
        Me.lbltxtSpecNamjena.Location = New System.Drawing.Point(10, 349)
        Me.lbltxtSpecNamjena.Name = "lbltxtSpecNamjena"
        Me.lbltxtSpecNamjena.Text = "OIB proizvođača softvera"
        Me.txtSpecNamjena.Location = New System.Drawing.Point(170, 346)
        Me.txtSpecNamjena.Name = "txtSpecNamjena"
        Me.txtSpecNamjena.Size = New System.Drawing.Size(240, 22)
        Me.txtSpecNamjena.TabIndex = 12
        '
        'txtSljedivost
        '
        Me.lbltxtSljedivost.AutoSize = True
        Me.lbltxtSljedivost.Location = New System.Drawing.Point(10, 377)
        Me.lbltxtSljedivost.Name = "lbltxtSljedivost"
        Me.lbltxtSljedivost.Text = "Sljedivost (P/N)"
        Me.txtSljedivost.Location = New System.Drawing.Point(170, 374)
        Me.txtSljedivost.Name = "txtSljedivost"
        Me.txtSljedivost.Size = New System.Drawing.Size(240, 22)
        Me.txtSljedivost.TabIndex = 13
        '
        'txtZatvaranje
        '
        Me.lbltxtZatvaranje.AutoSize = True
        Me.lbltxtZatvaranje.Location = New System.Drawing.Point(10, 405)
        Me.lbltxtZatvaranje.Name = "lbltxtZatvaranje"
        Me.lbltxtZatvaranje.Text = "Oznaka zatvaranja (Z)"
        Me.txtZatvaranje.Location = New System.Drawing.Point(170, 402)
        Me.txtZatvaranje.Name = "txtZatvaranje"
        Me.txtZatvaranje.Size = New System.Drawing.Size(240, 22)
        Me.txtZatvaranje.TabIndex = 14
        '
        'chkActive
        '
        Me.lblchkActive.AutoSize = True
        Me.lblchkActive.Location = New System.Drawing.Point(10, 433)
        Me.lblchkActive.Name = "lblchkActive"
        Me.lblchkActive.Text = "Aktivan"
        Me.chkActive.Location = New System.Drawing.Point(170, 430)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(110, 22)
        Me.chkActive.TabIndex = 15
        Me.chkActive.Text = ""
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.lbltxtOznaka)
        Me.pan1.Controls.Add(Me.txtOznaka)
        Me.pan1.Controls.Add(Me.lbltxtNaziv)
        Me.pan1.Controls.Add(Me.txtNaziv)
        Me.pan1.Controls.Add(Me.lbltxtOIB)
        Me.pan1.Controls.Add(Me.txtOIB)
        Me.pan1.Controls.Add(Me.lbltxtUlica)
        Me.pan1.Controls.Add(Me.txtUlica)
        Me.pan1.Controls.Add(Me.lbltxtKucniBroj)
        Me.pan1.Controls.Add(Me.txtKucniBroj)
        Me.pan1.Controls.Add(Me.lbltxtDodatak)
        Me.pan1.Controls.Add(Me.txtDodatak)
        Me.pan1.Controls.Add(Me.lbltxtPosta)
        Me.pan1.Controls.Add(Me.txtPosta)
        Me.pan1.Controls.Add(Me.lbltxtNaselje)
        Me.pan1.Controls.Add(Me.txtNaselje)
        Me.pan1.Controls.Add(Me.lbltxtOpcina)
        Me.pan1.Controls.Add(Me.txtOpcina)
        Me.pan1.Controls.Add(Me.lbltxtOstaliTip)
        Me.pan1.Controls.Add(Me.txtOstaliTip)
        Me.pan1.Controls.Add(Me.lbltxtRadnoVrijeme)
        Me.pan1.Controls.Add(Me.txtRadnoVrijeme)
        Me.pan1.Controls.Add(Me.lbldtDatumPocetka)
        Me.pan1.Controls.Add(Me.dtDatumPocetka)
        Me.pan1.Controls.Add(Me.lbltxtSpecNamjena)
        Me.pan1.Controls.Add(Me.txtSpecNamjena)
        Me.pan1.Controls.Add(Me.lbltxtSljedivost)
        Me.pan1.Controls.Add(Me.txtSljedivost)
        Me.pan1.Controls.Add(Me.lbltxtZatvaranje)
        Me.pan1.Controls.Add(Me.txtZatvaranje)
        Me.pan1.Controls.Add(Me.lblchkActive)
        Me.pan1.Controls.Add(Me.chkActive)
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
        'frm_FIS_PoslovniProstor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(430, 518)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_FIS_PoslovniProstor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Poslovni prostor"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbltxtOznaka As System.Windows.Forms.Label
    Friend WithEvents txtOznaka As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNaziv As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOIB As System.Windows.Forms.Label
    Friend WithEvents txtOIB As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtUlica As System.Windows.Forms.Label
    Friend WithEvents txtUlica As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtKucniBroj As System.Windows.Forms.Label
    Friend WithEvents txtKucniBroj As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtDodatak As System.Windows.Forms.Label
    Friend WithEvents txtDodatak As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtPosta As System.Windows.Forms.Label
    Friend WithEvents txtPosta As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNaselje As System.Windows.Forms.Label
    Friend WithEvents txtNaselje As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOpcina As System.Windows.Forms.Label
    Friend WithEvents txtOpcina As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOstaliTip As System.Windows.Forms.Label
    Friend WithEvents txtOstaliTip As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtRadnoVrijeme As System.Windows.Forms.Label
    Friend WithEvents txtRadnoVrijeme As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbldtDatumPocetka As System.Windows.Forms.Label
    Friend WithEvents dtDatumPocetka As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbltxtSpecNamjena As System.Windows.Forms.Label
    Friend WithEvents txtSpecNamjena As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtSljedivost As System.Windows.Forms.Label
    Friend WithEvents txtSljedivost As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtZatvaranje As System.Windows.Forms.Label
    Friend WithEvents txtZatvaranje As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblchkActive As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
End Class
