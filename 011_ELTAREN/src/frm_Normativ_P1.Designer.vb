<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_Normativ_P1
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
        Me.txtNaslov = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtNaslov = New System.Windows.Forms.Label()
        Me.txtArtikal = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtArtikal = New System.Windows.Forms.Label()
        Me.btnListArtikal = New Infragistics.Win.Misc.UltraButton()
        Me.txtOpis = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.lbltxtOpis = New System.Windows.Forms.Label()
        Me.btnAddItem = New Infragistics.Win.Misc.UltraButton()
        Me.btnDeleteItem = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.lbltxtNaslov.AutoSize = True
        Me.lbltxtNaslov.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtNaslov.Name = "lbltxtNaslov"
        Me.lbltxtNaslov.Text = "Naslov"
        Me.txtNaslov.Location = New System.Drawing.Point(170, 10)
        Me.txtNaslov.Name = "txtNaslov"
        Me.txtNaslov.Size = New System.Drawing.Size(300, 22)
        Me.lbltxtArtikal.AutoSize = True
        Me.lbltxtArtikal.Location = New System.Drawing.Point(10, 41)
        Me.lbltxtArtikal.Name = "lbltxtArtikal"
        Me.lbltxtArtikal.Text = "Artikal"
        Me.txtArtikal.Location = New System.Drawing.Point(170, 38)
        Me.txtArtikal.Name = "txtArtikal"
        Me.txtArtikal.Size = New System.Drawing.Size(260, 22)
        Me.txtArtikal.ReadOnly = True
        Me.btnListArtikal.Location = New System.Drawing.Point(436, 38)
        Me.btnListArtikal.Name = "btnListArtikal"
        Me.btnListArtikal.Size = New System.Drawing.Size(34, 22)
        Me.btnListArtikal.Text = "..."
        Me.lbltxtOpis.AutoSize = True
        Me.lbltxtOpis.Location = New System.Drawing.Point(10, 69)
        Me.lbltxtOpis.Name = "lbltxtOpis"
        Me.lbltxtOpis.Text = "Opis"
        Me.txtOpis.Location = New System.Drawing.Point(170, 66)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(300, 66)
        Me.txtOpis.Multiline = True
        Me.btnAddItem.Location = New System.Drawing.Point(10, 8)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(110, 28)
        Me.btnAddItem.Text = "Dodaj"
        Me.btnDeleteItem.Location = New System.Drawing.Point(126, 8)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Size = New System.Drawing.Size(110, 28)
        Me.btnDeleteItem.Text = "Obriši"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Size = New System.Drawing.Size(620, 142)
        Me.pan1.Name = "pan1"
        Me.pan1.Controls.Add(Me.lbltxtNaslov)
        Me.pan1.Controls.Add(Me.txtNaslov)
        Me.pan1.Controls.Add(Me.lbltxtArtikal)
        Me.pan1.Controls.Add(Me.txtArtikal)
        Me.pan1.Controls.Add(Me.btnListArtikal)
        Me.pan1.Controls.Add(Me.lbltxtOpis)
        Me.pan1.Controls.Add(Me.txtOpis)
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(420, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 28)
        Me.btnSave.Text = "Snimi"
        Me.btnCANCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCANCEL.Location = New System.Drawing.Point(520, 8)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(94, 28)
        Me.btnCANCEL.Text = "Zatvori"
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(620, 44)
        Me.pan2.Name = "pan2"
        Me.pan2.Controls.Add(Me.btnAddItem)
        Me.pan2.Controls.Add(Me.btnDeleteItem)
        Me.pan2.Controls.Add(Me.btnSave)
        Me.pan2.Controls.Add(Me.btnCANCEL)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCANCEL
        Me.ClientSize = New System.Drawing.Size(620, 486)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_Normativ_P1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Normativ"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCANCEL As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtNaslov As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtNaslov As System.Windows.Forms.Label
    Friend WithEvents txtArtikal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtArtikal As System.Windows.Forms.Label
    Friend WithEvents btnListArtikal As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtOpis As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lbltxtOpis As System.Windows.Forms.Label
    Friend WithEvents btnAddItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDeleteItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
