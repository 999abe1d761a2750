''' <summary>
''' Maintenance: the bills the database marks as disputed (XXX_Get_BILL_SPORNI); "Popravi" runs the
''' repair (XXX_FIX_RACUN, type 1) on the active bill and shows its result.
''' </summary>
Public Class frm_FIX_BillList_ORIG
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnFix As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClose As Infragistics.Win.Misc.UltraButton

    Public Sub New()
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnFix = New Infragistics.Win.Misc.UltraButton With {.Name = "btnFix", .Text = "Popravi", .Location = New Point(8, 5), .Size = New Size(96, 30)}
        btnClose = New Infragistics.Win.Misc.UltraButton With {.Name = "btnClose", .Text = "Zatvori", .Location = New Point(112, 5), .Size = New Size(96, 30)}
        pan.Controls.AddRange(New Control() {btnFix, btnClose})
        Controls.AddRange(New Control() {grdItems, pan})
        ClientSize = New Size(820, 460)
        StartPosition = FormStartPosition.CenterParent
        Text = "Sporni računi"
    End Sub

    ''' <summary>
    ''' The list is filled on Load rather than in the constructor.
    ''' </summary>
    Private Sub frm_FIX_BillList_ORIG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadItems()
    End Sub

    Private Sub LoadItems()
        Try
            grdItems.DataSource = New DAL_DB_FIX(G_ConString).XXX_Get_BILL_SPORNI()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnFix_Click(sender As Object, e As EventArgs) Handles btnFix.Click
        Try
            ' With no active row the button does nothing.
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            ' The active row's BL_ID is passed to FIX_RACUN together with the fixed second
            ' argument 1.
            Dim dt As DataTable = New DAL_DB_FIX(G_ConString).FIX_RACUN(CInt(GetValue(grdItems.ActiveRow, "BL_ID")), 1)
            ' Only the first result row is shown, its values joined by spaces. An empty result
            ' shows just "Račun obrađen."
            MessageBox.Show("Račun obrađen." & If(dt.Rows.Count > 0, vbNewLine & String.Join(" ", dt.Rows(0).ItemArray), ""), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The list is read again, so it shows the state after the repair.
            LoadItems()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
