<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ITEM_LIST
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
        Me.lstItems = New System.Windows.Forms.CheckedListBox()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnChose = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.panEdit = New System.Windows.Forms.Panel()
        Me.lblNaziv = New System.Windows.Forms.Label()
        Me.txtNaziv = New System.Windows.Forms.TextBox()
        Me.lblOpis = New System.Windows.Forms.Label()
        Me.txtOpis = New System.Windows.Forms.TextBox()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnSaveItem = New Infragistics.Win.Misc.UltraButton()
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFind: typing filters the grid lists
        '
        Me.txtFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtFind.Name = "txtFind"
        Me.txtFind.TabIndex = 0
        '
        'lstItems (ticked lists), grdItems (choose lists)
        '
        Me.lstItems.CheckOnClick = True
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.Name = "lstItems"
        Me.lstItems.TabIndex = 1
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        Me.grdItems.TabIndex = 1
        '
        'pnlButtons: btnChose, btnSave, btnClose
        '
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(324, 44)
        Me.btnChose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChose.Location = New System.Drawing.Point(116, 8)
        Me.btnChose.Name = "btnChose"
        Me.btnChose.Size = New System.Drawing.Size(96, 28)
        Me.btnChose.Text = "Odaberi"
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(116, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 28)
        Me.btnSave.Text = "Spremi"
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(216, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 28)
        Me.btnClose.Text = "Zatvori"
        '
        'panEdit (list 13 with administration): the active database's name and connection string
        '
        Me.panEdit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panEdit.Name = "panEdit"
        Me.panEdit.Size = New System.Drawing.Size(324, 64)
        Me.lblNaziv.Location = New System.Drawing.Point(8, 8)
        Me.lblNaziv.Size = New System.Drawing.Size(120, 20)
        Me.lblNaziv.Text = "Naziv"
        Me.txtNaziv.Location = New System.Drawing.Point(132, 6)
        Me.txtNaziv.Name = "txtNaziv"
        Me.txtNaziv.Size = New System.Drawing.Size(300, 22)
        Me.lblOpis.Location = New System.Drawing.Point(8, 36)
        Me.lblOpis.Size = New System.Drawing.Size(120, 20)
        Me.lblOpis.Text = "Connection string"
        Me.txtOpis.Location = New System.Drawing.Point(132, 34)
        Me.txtOpis.Name = "txtOpis"
        Me.txtOpis.Size = New System.Drawing.Size(440, 22)
        Me.panEdit.Controls.Add(Me.lblNaziv)
        Me.panEdit.Controls.Add(Me.txtNaziv)
        Me.panEdit.Controls.Add(Me.lblOpis)
        Me.panEdit.Controls.Add(Me.txtOpis)
        Me.btnAdd.Location = New System.Drawing.Point(8, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 28)
        Me.btnAdd.Text = "Novi"
        Me.btnSaveItem.Location = New System.Drawing.Point(92, 8)
        Me.btnSaveItem.Name = "btnSaveItem"
        Me.btnSaveItem.Size = New System.Drawing.Size(80, 28)
        Me.btnSaveItem.Text = "Spremi"
        Me.btnDelete.Location = New System.Drawing.Point(176, 8)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 28)
        Me.btnDelete.Text = "Obriši"
        Me.pnlButtons.Controls.Add(Me.btnAdd)
        Me.pnlButtons.Controls.Add(Me.btnSaveItem)
        Me.pnlButtons.Controls.Add(Me.btnDelete)
        Me.pnlButtons.Controls.Add(Me.btnChose)
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.panEdit)
        Me.Controls.Add(Me.pnlButtons)
        Me.Text = "Lista"
        '
        'frm_ITEM_LIST
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 400)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ITEM_LIST"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstItems As System.Windows.Forms.CheckedListBox
    Public WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnChose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panEdit As System.Windows.Forms.Panel
    Friend WithEvents lblNaziv As System.Windows.Forms.Label
    Friend WithEvents txtNaziv As System.Windows.Forms.TextBox
    Friend WithEvents lblOpis As System.Windows.Forms.Label
    Friend WithEvents txtOpis As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSaveItem As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
End Class
