<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ALATI_Naljepnice_2_4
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
        Me.pan3 = New System.Windows.Forms.Panel()
        Me.btnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.btnRemove = New Infragistics.Win.Misc.UltraButton()
        Me.btnClear = New Infragistics.Win.Misc.UltraButton()
        Me.lblSkip = New System.Windows.Forms.Label()
        Me.numSkip = New System.Windows.Forms.NumericUpDown()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.lblCount = New System.Windows.Forms.Label()
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSkip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdItems
        '
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        '
        'pan3: recipients and printing
        '
        Me.pan3.Dock = System.Windows.Forms.DockStyle.Right
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(120, 400)
        Me.btnAdd.Location = New System.Drawing.Point(6, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(108, 28)
        Me.btnAdd.Text = "Dodaj"
        Me.btnRemove.Location = New System.Drawing.Point(6, 42)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(108, 28)
        Me.btnRemove.Text = "Ukloni"
        Me.btnClear.Location = New System.Drawing.Point(6, 76)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(108, 28)
        Me.btnClear.Text = "Očisti"
        Me.lblCount.Location = New System.Drawing.Point(6, 110)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(108, 20)
        Me.lblCount.Text = "0"
        Me.lblSkip.Location = New System.Drawing.Point(6, 136)
        Me.lblSkip.Name = "lblSkip"
        Me.lblSkip.Size = New System.Drawing.Size(108, 30)
        Me.lblSkip.Text = "Preskoči naljepnica:"
        Me.numSkip.Location = New System.Drawing.Point(6, 168)
        Me.numSkip.Maximum = New Decimal(New Integer() {39, 0, 0, 0})
        Me.numSkip.Name = "numSkip"
        Me.numSkip.Size = New System.Drawing.Size(108, 20)
        Me.btnPrint.Location = New System.Drawing.Point(6, 200)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(108, 28)
        Me.btnPrint.Text = "Ispis"
        Me.btnClose.Location = New System.Drawing.Point(6, 234)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(108, 28)
        Me.btnClose.Text = "Zatvori"
        Me.pan3.Controls.Add(Me.btnAdd)
        Me.pan3.Controls.Add(Me.btnRemove)
        Me.pan3.Controls.Add(Me.btnClear)
        Me.pan3.Controls.Add(Me.lblCount)
        Me.pan3.Controls.Add(Me.lblSkip)
        Me.pan3.Controls.Add(Me.numSkip)
        Me.pan3.Controls.Add(Me.btnPrint)
        Me.pan3.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan3)
        CType(Me.grdItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSkip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan3.ResumeLayout(False)
        '
        'frm_ALATI_Naljepnice_2_4
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 420)
        Me.KeyPreview = True
        Me.Name = "frm_ALATI_Naljepnice_2_4"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Protected Friend WithEvents pan3 As System.Windows.Forms.Panel
    Protected Friend WithEvents btnAdd As Infragistics.Win.Misc.UltraButton
    Protected Friend WithEvents btnRemove As Infragistics.Win.Misc.UltraButton
    Protected Friend WithEvents btnClear As Infragistics.Win.Misc.UltraButton
    Protected Friend WithEvents lblSkip As System.Windows.Forms.Label
    Protected Friend WithEvents numSkip As System.Windows.Forms.NumericUpDown
    Protected Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Protected Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Protected Friend WithEvents lblCount As System.Windows.Forms.Label
End Class
