<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FIN_LISTA_BASE
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pan1 = New System.Windows.Forms.Panel()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnOpen = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan1.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFilter, Me.Label1, Me.dtFrom, Me.Label2, Me.dtTo, Me.Label3, Me.txtFind, Me.btnFind, Me.lblTotal})
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top : Me.pan1.Size = New System.Drawing.Size(800, 88)
        Me.pan1.Name = "pan1"
        Me.lblFilter.Location = New System.Drawing.Point(10, 8) : Me.lblFilter.Size = New System.Drawing.Size(760, 18) : Me.lblFilter.Name = "lblFilter"
        Me.Label1.Location = New System.Drawing.Point(10, 36) : Me.Label1.Size = New System.Drawing.Size(30, 18) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Od:"
        Me.dtFrom.Location = New System.Drawing.Point(42, 32) : Me.dtFrom.Size = New System.Drawing.Size(110, 20) : Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label2.Location = New System.Drawing.Point(160, 36) : Me.Label2.Size = New System.Drawing.Size(30, 18) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Do:"
        Me.dtTo.Location = New System.Drawing.Point(192, 32) : Me.dtTo.Size = New System.Drawing.Size(110, 20) : Me.dtTo.Name = "dtTo"
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label3.Location = New System.Drawing.Point(312, 36) : Me.Label3.Size = New System.Drawing.Size(60, 18) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Traži:"
        Me.txtFind.Location = New System.Drawing.Point(374, 32) : Me.txtFind.Size = New System.Drawing.Size(200, 20) : Me.txtFind.Name = "txtFind"
        Me.btnFind.Location = New System.Drawing.Point(584, 30) : Me.btnFind.Size = New System.Drawing.Size(96, 26) : Me.btnFind.Name = "btnFind" : Me.btnFind.Text = "Traži"
        Me.lblTotal.Location = New System.Drawing.Point(10, 60) : Me.lblTotal.Size = New System.Drawing.Size(760, 18) : Me.lblTotal.Name = "lblTotal"
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOpen, Me.btnPrint, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom : Me.pan2.Size = New System.Drawing.Size(800, 44) : Me.pan2.Name = "pan2"
        Me.btnOpen.Location = New System.Drawing.Point(10, 8) : Me.btnOpen.Size = New System.Drawing.Size(96, 28) : Me.btnOpen.Name = "btnOpen" : Me.btnOpen.Text = "Otvori"
        Me.btnPrint.Location = New System.Drawing.Point(112, 8) : Me.btnPrint.Size = New System.Drawing.Size(96, 28) : Me.btnPrint.Name = "btnPrint" : Me.btnPrint.Text = "Ispis"
        Me.btnClose.Location = New System.Drawing.Point(214, 8) : Me.btnClose.Size = New System.Drawing.Size(96, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "Zatvori"
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill : Me.grdItems.Name = "grdItems"
        Me.ClientSize = New System.Drawing.Size(800, 520)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pan2)
        Me.Name = "frm_FIN_LISTA_BASE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lista"
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
