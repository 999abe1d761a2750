<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ALATI_LINK_LIST
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.panEdit = New System.Windows.Forms.Panel()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.txtNaziv = New System.Windows.Forms.TextBox()
        Me.lblLink = New System.Windows.Forms.Label()
        Me.txtLink = New System.Windows.Forms.TextBox()
        Me.lblNapomena = New System.Windows.Forms.Label()
        Me.txtNapomena = New System.Windows.Forms.TextBox()
        Me.cbCanDelete = New System.Windows.Forms.CheckBox()
        Me.panButtons = New System.Windows.Forms.Panel()
        Me.btnOpen = New Infragistics.Win.Misc.UltraButton()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panEdit.SuspendLayout()
        Me.panButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems: the links
        '
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.grdItems.TabIndex = 0
        '
        'panEdit: the active link's name, address and note
        '
        Me.panEdit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panEdit.Name = "panEdit"
        Me.panEdit.Size = New System.Drawing.Size(640, 92)
        Me.lblNaziv.Location = New System.Drawing.Point(8, 8)
        Me.lblNaziv.Size = New System.Drawing.Size(80, 20)
        Me.lblNaziv.Text = "Naziv"
        Me.txtNaziv.Location = New System.Drawing.Point(92, 6)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(300, 22)
        Me.cbCanDelete.Location = New System.Drawing.Point(404, 6)
        Me.cbCanDelete.Name = "cbCanDelete"
        Me.cbCanDelete.Size = New System.Drawing.Size(200, 22)
        Me.cbCanDelete.Text = "Može se obrisati"
        Me.cbCanDelete.Checked = True
        Me.lblLink.Location = New System.Drawing.Point(8, 36)
        Me.lblLink.Size = New System.Drawing.Size(80, 20)
        Me.lblLink.Text = "Link"
        Me.txtLink.Location = New System.Drawing.Point(92, 34)
        Me.txtLink.Name = "txtLink"
        Me.txtLink.Size = New System.Drawing.Size(536, 22)
        Me.lblNapomena.Location = New System.Drawing.Point(8, 64)
        Me.lblNapomena.Size = New System.Drawing.Size(80, 20)
        Me.lblNapomena.Text = "Napomena"
        Me.txtNapomena.Location = New System.Drawing.Point(92, 62)
        Me.txtNapomena.Name = "txtNapomena"
        Me.txtNapomena.Size = New System.Drawing.Size(536, 22)
        Me.panEdit.Controls.Add(Me.lblNaziv)
        Me.panEdit.Controls.Add(Me.txtNaziv)
        Me.panEdit.Controls.Add(Me.cbCanDelete)
        Me.panEdit.Controls.Add(Me.lblLink)
        Me.panEdit.Controls.Add(Me.txtLink)
        Me.panEdit.Controls.Add(Me.lblNapomena)
        Me.panEdit.Controls.Add(Me.txtNapomena)
        '
        'panButtons
        '
        Me.panButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panButtons.Name = "panButtons"
        Me.panButtons.Size = New System.Drawing.Size(640, 44)
        Me.btnOpen.Location = New System.Drawing.Point(8, 8)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(96, 28)
        Me.btnOpen.Text = "Otvori"
        Me.btnAdd.Location = New System.Drawing.Point(110, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(96, 28)
        Me.btnAdd.Text = "Novi"
        Me.btnSave.Location = New System.Drawing.Point(212, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 28)
        Me.btnSave.Text = "Spremi"
        Me.btnDelete.Location = New System.Drawing.Point(314, 8)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 28)
        Me.btnDelete.Text = "Obriši"
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(536, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 28)
        Me.btnClose.Text = "Zatvori"
        Me.panButtons.Controls.Add(Me.btnOpen)
        Me.panButtons.Controls.Add(Me.btnAdd)
        Me.panButtons.Controls.Add(Me.btnSave)
        Me.panButtons.Controls.Add(Me.btnDelete)
        Me.panButtons.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.panEdit)
        Me.Controls.Add(Me.panButtons)
        '
        'frm_ALATI_LINK_LIST
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.KeyPreview = True
        Me.Name = "frm_ALATI_LINK_LIST"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Linkovi"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panEdit.ResumeLayout(False)
        Me.panEdit.PerformLayout()
        Me.panButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents panEdit As System.Windows.Forms.Panel
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As System.Windows.Forms.TextBox
    Friend WithEvents lblLink As System.Windows.Forms.Label
    Friend WithEvents txtLink As System.Windows.Forms.TextBox
    Friend WithEvents lblNapomena As System.Windows.Forms.Label
    Friend WithEvents txtNapomena As System.Windows.Forms.TextBox
    Friend WithEvents cbCanDelete As System.Windows.Forms.CheckBox
    Friend WithEvents panButtons As System.Windows.Forms.Panel
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class
