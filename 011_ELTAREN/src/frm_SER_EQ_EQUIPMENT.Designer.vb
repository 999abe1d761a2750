<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_SER_EQ_EQUIPMENT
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
        Me.txtTemplate = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtTemplate = New System.Windows.Forms.Label()
        Me.btnListTemplate = New Infragistics.Win.Misc.UltraButton()
        Me.txtNaziv = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNaziv = New System.Windows.Forms.Label()
        Me.txtGlavna = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtGlavna = New System.Windows.Forms.Label()
        Me.txtOrder = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOrder = New System.Windows.Forms.Label()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.lblchkActive = New System.Windows.Forms.Label()
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOpis = New System.Windows.Forms.Label()
        Me.grdProperties = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtTemplate.AutoSize = True
        Me.lbltxtTemplate.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtTemplate.Name = "lbltxtTemplate"
        Me.lbltxtTemplate.Text = "Predložak"
        Me.txtTemplate.Location = New System.Drawing.Point(170, 10)
        Me.txtTemplate.Name = "txtTemplate"
        Me.txtTemplate.Size = New System.Drawing.Size(260, 22)
        Me.txtTemplate.ReadOnly = True
        Me.btnListTemplate.Location = New System.Drawing.Point(436, 10)
        Me.btnListTemplate.Name = "btnListTemplate"
        Me.btnListTemplate.Size = New System.Drawing.Size(34, 22)
        Me.btnListTemplate.Text = "..."
        Me.lbltxtNaziv.AutoSize = True
        Me.lbltxtNaziv.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtNaziv.Name = "lbltxtNaziv"
        Me.lbltxtNaziv.Text = "Dodatni naziv"
        Me.txtNaziv.Location = New System.Drawing.Point(170, 38)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtGlavna.AutoSize = True
        Me.lbltxtGlavna.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtGlavna.Name = "lbltxtGlavna"
        Me.lbltxtGlavna.Text = "Glavna oprema"
        Me.txtGlavna.Location = New System.Drawing.Point(170, 66)
        Me.txtGlavna.Name = "txtGlavna"
        Me.txtGlavna.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtOrder.AutoSize = True
        Me.lbltxtOrder.Location = New System.Drawing.Point(10, 97)
        Me.lbltxtOrder.Name = "lbltxtOrder"
        Me.lbltxtOrder.Text = "Redoslijed"
        Me.txtOrder.Location = New System.Drawing.Point(170, 94)
        Me.txtOrder.Name = "txtOrder"
        Me.txtOrder.Size = New System.Drawing.Size(300, 22)
        Me.lblchkActive.AutoSize = True
        Me.lblchkActive.Location = New System.Drawing.Point(10, 125)
        Me.lblchkActive.Name = "lblchkActive"
        Me.lblchkActive.Text = "Aktivno"
        Me.chkActive.Location = New System.Drawing.Point(170, 122)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(300, 22)
        Me.chkActive.Text = ""
        Me.lbltxtOpis.AutoSize = True
        Me.lbltxtOpis.Location = New System.Drawing.Point(10, 153)
        Me.lbltxtOpis.Name = "lbltxtOpis"
        Me.lbltxtOpis.Text = "Opis"
        Me.txtOpis.Location = New System.Drawing.Point(170, 150)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(300, 66)
        Me.txtOpis.Multiline = True
        Me.grdProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdProperties.Name = "grdProperties"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Size = New System.Drawing.Size(520, 226)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtTemplate)
        Me.pan1.Controls.Add(Me.txtTemplate)
        Me.pan1.Controls.Add(Me.btnListTemplate)
        Me.pan1.Controls.Add(Me.lbltxtNaziv)
        Me.pan1.Controls.Add(Me.txtNaziv)
        Me.pan1.Controls.Add(Me.lbltxtGlavna)
        Me.pan1.Controls.Add(Me.txtGlavna)
        Me.pan1.Controls.Add(Me.lbltxtOrder)
        Me.pan1.Controls.Add(Me.txtOrder)
        Me.pan1.Controls.Add(Me.lblchkActive)
        Me.pan1.Controls.Add(Me.chkActive)
        Me.pan1.Controls.Add(Me.lbltxtOpis)
        Me.pan1.Controls.Add(Me.txtOpis)
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(320, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.Text = "Snimi"
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(420, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.Text = "Zatvori"
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(520, 44)
        Me.pan2.Name = "pan2"
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(520, 530)
        Me.Controls.Add(Me.grdProperties)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_SER_EQ_EQUIPMENT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Oprema"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtTemplate As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtTemplate As System.Windows.Forms.Label
    Friend WithEvents btnListTemplate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtNaziv As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNaziv As System.Windows.Forms.Label
    Friend WithEvents txtGlavna As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtGlavna As System.Windows.Forms.Label
    Friend WithEvents txtOrder As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOrder As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblchkActive As System.Windows.Forms.Label
    Friend WithEvents txtOpis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOpis As System.Windows.Forms.Label
    Friend WithEvents grdProperties As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
