<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_KPD_LISTA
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
        Me.lblFind = New System.Windows.Forms.Label()
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.btnKategorija = New Infragistics.Win.Misc.UltraButton()
        Me.btnSvi = New Infragistics.Win.Misc.UltraButton()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnOK = New Infragistics.Win.Misc.UltraButton()
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.pan1 = New System.Windows.Forms.Panel()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Location = New System.Drawing.Point(6, 9)
        Me.lblFind.Size = New System.Drawing.Size(45, 22)
        Me.lblFind.Text = "Traži:"
        Me.panTop.Controls.Add(Me.lblFind)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Location = New System.Drawing.Point(57, 6)
        Me.txtFind.Size = New System.Drawing.Size(220, 22)
        Me.panTop.Controls.Add(Me.txtFind)
        Me.btnKategorija.Name = "btnKategorija"
        Me.btnKategorija.Location = New System.Drawing.Point(283, 6)
        Me.btnKategorija.Size = New System.Drawing.Size(110, 28)
        Me.btnKategorija.Text = "Kategorija..."
        Me.panTop.Controls.Add(Me.btnKategorija)
        Me.btnSvi.Name = "btnSvi"
        Me.btnSvi.Location = New System.Drawing.Point(399, 6)
        Me.btnSvi.Size = New System.Drawing.Size(60, 28)
        Me.btnSvi.Text = "Sve"
        Me.panTop.Controls.Add(Me.btnSvi)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Location = New System.Drawing.Point(465, 9)
        Me.lblPath.Size = New System.Drawing.Size(340, 22)
        Me.panTop.Controls.Add(Me.lblPath)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.pan1.Controls.Add(Me.grdItems)
        Me.panBottom.Size = New System.Drawing.Size(820, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Odustani"
        Me.btnCancel.Location = New System.Drawing.Point(714, 8)
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnCancel)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Text = "Prihvati"
        Me.btnOK.Location = New System.Drawing.Point(608, 8)
        Me.btnOK.Size = New System.Drawing.Size(100, 28)
        Me.btnOK.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnOK)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Size = New System.Drawing.Size(820, 40)
        Me.panTop.Name = "panTop"
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Name = "panBottom"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Padding = New System.Windows.Forms.Padding(5)
        Me.pan1.Name = "pan1"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 520)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_KPD_LISTA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "KPD šifrarnik"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents btnKategorija As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSvi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
End Class
