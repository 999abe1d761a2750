<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PN_PutniNaloziLista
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.panFilter = New System.Windows.Forms.Panel()
        Me.cbDate = New System.Windows.Forms.CheckBox()
        Me.dtStart = New System.Windows.Forms.DateTimePicker()
        Me.lblDo = New System.Windows.Forms.Label()
        Me.dtEnd = New System.Windows.Forms.DateTimePicker()
        Me.cbContact = New System.Windows.Forms.CheckBox()
        Me.lblContact = New System.Windows.Forms.Label()
        Me.btnFind = New Infragistics.Win.Misc.UltraButton()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pan2 = New System.Windows.Forms.Panel()
        Me.btnDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton()
        Me.btnPrintDetail = New Infragistics.Win.Misc.UltraButton()
        Me.btnClose = New Infragistics.Win.Misc.UltraButton()
        Me.pan1.SuspendLayout()
        Me.panFilter.SuspendLayout()
        Me.pan2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pan1
        '
        Me.pan1.Controls.Add(Me.lblTitle)
        Me.pan1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan1.Size = New System.Drawing.Size(900, 40)
        Me.pan1.Name = "pan1"
        Me.lblTitle.Location = New System.Drawing.Point(10, 8)
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Name = "lblTitle"
        '
        'panFilter
        '
        Me.panFilter.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbDate, Me.dtStart, Me.lblDo, Me.dtEnd, Me.cbContact, Me.lblContact, Me.btnFind, Me.lblResult})
        Me.panFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFilter.Size = New System.Drawing.Size(900, 70)
        Me.panFilter.Name = "panFilter"
        Me.cbDate.Location = New System.Drawing.Point(10, 8) : Me.cbDate.Size = New System.Drawing.Size(90, 22) : Me.cbDate.Name = "cbDate" : Me.cbDate.Text = "Datum od:"
        Me.dtStart.Location = New System.Drawing.Point(104, 8) : Me.dtStart.Size = New System.Drawing.Size(110, 22) : Me.dtStart.Name = "dtStart"
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lblDo.Location = New System.Drawing.Point(220, 11) : Me.lblDo.Size = New System.Drawing.Size(26, 18) : Me.lblDo.Text = "do:"
        Me.dtEnd.Location = New System.Drawing.Point(248, 8) : Me.dtEnd.Size = New System.Drawing.Size(110, 22) : Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cbContact.Location = New System.Drawing.Point(10, 38) : Me.cbContact.Size = New System.Drawing.Size(90, 22) : Me.cbContact.Name = "cbContact" : Me.cbContact.Text = "Djelatnik:"
        Me.lblContact.Location = New System.Drawing.Point(104, 41) : Me.lblContact.Size = New System.Drawing.Size(254, 18) : Me.lblContact.Name = "lblContact"
        Me.btnFind.Location = New System.Drawing.Point(372, 20) : Me.btnFind.Size = New System.Drawing.Size(90, 28) : Me.btnFind.Name = "btnFind" : Me.btnFind.Text = "&Traži"
        Me.lblResult.Location = New System.Drawing.Point(476, 8) : Me.lblResult.Size = New System.Drawing.Size(410, 54) : Me.lblResult.Name = "lblResult"
        '
        'grdItems
        '
        Me.grdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdItems.Name = "grdItems"
        '
        'pan2
        '
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDetail, Me.btnPrint, Me.btnPrintDetail, Me.btnClose})
        Me.pan2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan2.Size = New System.Drawing.Size(900, 44)
        Me.pan2.Name = "pan2"
        Me.btnDetail.Location = New System.Drawing.Point(10, 8) : Me.btnDetail.Size = New System.Drawing.Size(100, 28) : Me.btnDetail.Name = "btnDetail" : Me.btnDetail.Text = "&Detalji"
        Me.btnPrint.Location = New System.Drawing.Point(116, 8) : Me.btnPrint.Size = New System.Drawing.Size(100, 28) : Me.btnPrint.Name = "btnPrint" : Me.btnPrint.Text = "&Ispis"
        Me.btnPrintDetail.Location = New System.Drawing.Point(222, 8) : Me.btnPrintDetail.Size = New System.Drawing.Size(120, 28) : Me.btnPrintDetail.Name = "btnPrintDetail" : Me.btnPrintDetail.Text = "Ispis &detaljno"
        Me.btnClose.Location = New System.Drawing.Point(348, 8) : Me.btnClose.Size = New System.Drawing.Size(100, 28) : Me.btnClose.Name = "btnClose" : Me.btnClose.Text = "&Zatvori"
        '
        'frm_PN_PutniNaloziLista
        '
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.panFilter)
        Me.Controls.Add(Me.pan1)
        Me.KeyPreview = True
        Me.Name = "frm_PN_PutniNaloziLista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.pan1.ResumeLayout(False)
        Me.panFilter.ResumeLayout(False)
        Me.pan2.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents panFilter As System.Windows.Forms.Panel
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDo As System.Windows.Forms.Label
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbContact As System.Windows.Forms.CheckBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents btnDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrintDetail As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
End Class
