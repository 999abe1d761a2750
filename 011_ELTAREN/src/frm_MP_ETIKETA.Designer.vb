<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_MP_ETIKETA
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
        Me.btnArtikl = New Infragistics.Win.Misc.UltraButton()
        Me.btnRemove = New Infragistics.Win.Misc.UltraButton()
        Me.lblFormatTxt = New System.Windows.Forms.Label()
        Me.cmbFormat = New System.Windows.Forms.ComboBox()
        Me.lblDoc = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.pan1 = New System.Windows.Forms.Panel()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.btnArtikl.Name = "btnArtikl"
        Me.btnArtikl.Location = New System.Drawing.Point(6, 6)
        Me.btnArtikl.Size = New System.Drawing.Size(110, 28)
        Me.btnArtikl.Text = "Dodaj artikl"
        Me.panTop.Controls.Add(Me.btnArtikl)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Location = New System.Drawing.Point(122, 6)
        Me.btnRemove.Size = New System.Drawing.Size(80, 28)
        Me.btnRemove.Text = "Ukloni"
        Me.panTop.Controls.Add(Me.btnRemove)
        Me.lblFormatTxt.Name = "lblFormatTxt"
        Me.lblFormatTxt.Location = New System.Drawing.Point(208, 9)
        Me.lblFormatTxt.Size = New System.Drawing.Size(60, 22)
        Me.lblFormatTxt.Text = "Format:"
        Me.panTop.Controls.Add(Me.lblFormatTxt)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Location = New System.Drawing.Point(274, 6)
        Me.cmbFormat.Size = New System.Drawing.Size(220, 22)
        Me.panTop.Controls.Add(Me.cmbFormat)
        Me.lblDoc.Name = "lblDoc"
        Me.lblDoc.Location = New System.Drawing.Point(500, 9)
        Me.lblDoc.Size = New System.Drawing.Size(220, 22)
        Me.panTop.Controls.Add(Me.lblDoc)
        Me.grdItems.Name = "grdItems"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.grdItems.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.grdItems.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.pan1.Controls.Add(Me.grdItems)
        Me.panBottom.Size = New System.Drawing.Size(760, 44)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Zatvori"
        Me.btnClose.Location = New System.Drawing.Point(654, 8)
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnClose)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "Ispis"
        Me.btnPrint.Location = New System.Drawing.Point(548, 8)
        Me.btnPrint.Size = New System.Drawing.Size(100, 28)
        Me.btnPrint.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panBottom.Controls.Add(Me.btnPrint)
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Size = New System.Drawing.Size(760, 40)
        Me.panTop.Name = "panTop"
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Name = "panBottom"
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan1.Padding = New System.Windows.Forms.Padding(5)
        Me.pan1.Name = "pan1"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 460)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panBottom)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KeyPreview = True
        Me.Name = "frm_MP_ETIKETA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ispis etiketa"
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents btnArtikl As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblFormatTxt As System.Windows.Forms.Label
    Friend WithEvents cmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblDoc As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panTop As System.Windows.Forms.Panel
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents pan1 As System.Windows.Forms.Panel
End Class
