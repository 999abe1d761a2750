Partial Class frm_IZV_BASE_REPORT
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents panSelect As System.Windows.Forms.Panel
    Friend WithEvents cbDate As System.Windows.Forms.CheckBox
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents stat_lblFIND_text As System.Windows.Forms.Label
    Friend WithEvents txtFind As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents cbPoslovniProstor As System.Windows.Forms.CheckBox
    Friend WithEvents lblPoslovniProstor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListaPoslovniProstori As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbPaymentType As System.Windows.Forms.CheckBox
    Friend WithEvents lblPaymentType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListPaymentType As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbCompany As System.Windows.Forms.CheckBox
    Friend WithEvents lblCompany As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnListComp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnFind As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExportExcel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cbSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents UltraGridExcelExporter1 As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New System.Windows.Forms.Label() With {.Name = "lblTitle", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 30}
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 150}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 40}
        Me.panSelect = New System.Windows.Forms.Panel() With {.Name = "panSelect", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 40}
        Me.cbDate = New System.Windows.Forms.CheckBox() With {.Name = "cbDate", .Text = "Razdoblje", .Location = New System.Drawing.Point(8, 8), .Size = New System.Drawing.Size(110, 24)}
        Me.panDate = New System.Windows.Forms.Panel() With {.Name = "panDate", .Location = New System.Drawing.Point(120, 4), .Size = New System.Drawing.Size(420, 30)}
        Me.dtStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtStart", .Location = New System.Drawing.Point(0, 4), .Size = New System.Drawing.Size(200, 24)}
        Me.dtEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtEnd", .Location = New System.Drawing.Point(210, 4), .Size = New System.Drawing.Size(200, 24)}
        Me.panDate.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtStart, Me.dtEnd})
        Me.stat_lblFIND_text = New System.Windows.Forms.Label() With {.Name = "stat_lblFIND_text", .Text = "Traži", .Location = New System.Drawing.Point(560, 10), .Size = New System.Drawing.Size(60, 24)}
        Me.txtFind = New Infragistics.Win.UltraWinEditors.UltraTextEditor() With {.Name = "txtFind", .Location = New System.Drawing.Point(620, 8), .Size = New System.Drawing.Size(200, 24)}
        Me.cbPoslovniProstor = New System.Windows.Forms.CheckBox() With {.Name = "cbPoslovniProstor", .Text = "Poslovni prostor", .Location = New System.Drawing.Point(8, 40), .Size = New System.Drawing.Size(150, 24)}
        Me.lblPoslovniProstor = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPoslovniProstor", .Location = New System.Drawing.Point(160, 40), .Size = New System.Drawing.Size(250, 24)}
        Me.btnListaPoslovniProstori = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPoslovniProstori", .Text = "...", .Location = New System.Drawing.Point(414, 40), .Size = New System.Drawing.Size(30, 24)}
        Me.cbPaymentType = New System.Windows.Forms.CheckBox() With {.Name = "cbPaymentType", .Text = "Način plaćanja", .Location = New System.Drawing.Point(8, 68), .Size = New System.Drawing.Size(150, 24)}
        Me.lblPaymentType = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblPaymentType", .Location = New System.Drawing.Point(160, 68), .Size = New System.Drawing.Size(250, 24)}
        Me.btnListPaymentType = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListPaymentType", .Text = "...", .Location = New System.Drawing.Point(414, 68), .Size = New System.Drawing.Size(30, 24)}
        Me.cbCompany = New System.Windows.Forms.CheckBox() With {.Name = "cbCompany", .Text = "Partner", .Location = New System.Drawing.Point(8, 96), .Size = New System.Drawing.Size(150, 24)}
        Me.lblCompany = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblCompany", .Location = New System.Drawing.Point(160, 96), .Size = New System.Drawing.Size(250, 24)}
        Me.btnListComp = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListComp", .Text = "...", .Location = New System.Drawing.Point(414, 96), .Size = New System.Drawing.Size(30, 24)}
        Me.cbSelectAll = New System.Windows.Forms.CheckBox() With {.Name = "cbSelectAll", .Text = "Označi sve", .Location = New System.Drawing.Point(560, 40), .Size = New System.Drawing.Size(150, 24)}
        Me.lblResult = New Infragistics.Win.Misc.UltraLabel() With {.Name = "lblResult", .Location = New System.Drawing.Point(560, 68), .Size = New System.Drawing.Size(420, 52)}
        Me.lblTotal = New System.Windows.Forms.Label() With {.Name = "lblTotal", .Location = New System.Drawing.Point(8, 124), .Size = New System.Drawing.Size(970, 22)}
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbDate, Me.panDate, Me.stat_lblFIND_text, Me.txtFind, Me.cbPoslovniProstor, Me.lblPoslovniProstor, Me.btnListaPoslovniProstori})
        Me.pan1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbPaymentType, Me.lblPaymentType, Me.btnListPaymentType, Me.cbCompany, Me.lblCompany, Me.btnListComp, Me.cbSelectAll, Me.lblResult, Me.lblTotal})
        Me.grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid() With {.Name = "grdItems", .Dock = System.Windows.Forms.DockStyle.Fill}
        Me.btnFind = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnFind", .Text = "Traži", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnPrint = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrint", .Text = "Ispis", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnExportExcel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnExportExcel", .Text = "Excel", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Zatvori", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.pan2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnFind, Me.btnPrint, Me.btnExportExcel, Me.btnClose})
        Me.btnOK = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOK", .Text = "Odaberi", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCancel", .Text = "Odustani", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.panSelect.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnOK, Me.btnCancel})
        Me.UltraGridExcelExporter1 = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter()
        Me.Controls.Add(Me.grdItems)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.panSelect)
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_BASE_REPORT"
    End Sub

End Class
