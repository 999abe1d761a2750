''' <summary>
''' Repair of article codes from an Excel sheet with the columns NAZIV and SIFRA: each row sets the
''' code of the article of that name (FIX_UPDATE_ARTIKAL_SIFRA).
''' </summary>
Public Class frm_FIX_ArtikliUvoz_FIX_SIFRA
    Inherits System.Windows.Forms.Form

    Friend WithEvents grdItems As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnFix As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' Holds the sheet from the last successful open; btnFix_Click walks its rows.
    ''' </summary>
    Private m_Data As DataTable

    Public Sub New()
        grdItems = New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "grdItems", .Dock = DockStyle.Fill}
        Dim pan As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
        btnOpen = New Infragistics.Win.Misc.UltraButton With {.Name = "btnOpen", .Text = "Otvori Excel", .Location = New Point(8, 5), .Size = New Size(110, 30)}
        ' Disabled until a sheet with both required columns has been loaded.
        btnFix = New Infragistics.Win.Misc.UltraButton With {.Name = "btnFix", .Text = "Popravi šifre", .Location = New Point(126, 5), .Size = New Size(110, 30), .Enabled = False}
        pan.Controls.AddRange(New Control() {btnOpen, btnFix})
        Controls.AddRange(New Control() {grdItems, pan})
        ClientSize = New Size(640, 420)
        StartPosition = FormStartPosition.CenterParent
        Text = "Popravak šifri artikala"
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Try
            Dim dlg As New OpenFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx"}
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            ' Reuses the Excel reader of the partner/contact import form.
            m_Data = frm_BASE_IMP_CompanysContacts.ReadExcel(dlg.FileName)
            ' Both column names must exist. Otherwise the user is told, and the grid is not
            ' rebound to this sheet.
            If Not m_Data.Columns.Contains("NAZIV") OrElse Not m_Data.Columns.Contains("SIFRA") Then
                MessageBox.Show("Tablica mora imati stupce NAZIV i SIFRA!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            grdItems.DataSource = m_Data
            btnFix.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnFix_Click(sender As Object, e As EventArgs) Handles btnFix.Click
        Try
            Dim oDB As New DAL_DB_FIX(G_ConString)
            Dim iCount As Integer = 0
            For Each dr As DataRow In m_Data.Rows
                ' A row whose name or code is an empty string is skipped and not counted.
                If CStr(dr("NAZIV")) <> "" AndAlso CStr(dr("SIFRA")) <> "" Then
                    oDB.FIX_UPDATE_ARTIKAL_SIFRA(CStr(dr("NAZIV")), CStr(dr("SIFRA")))
                    ' Counts update calls, not articles actually changed. For example, 10 rows
                    ' with 2 empty names give "Obrađeno redaka: 8".
                    iCount += 1
                End If
            Next
            ' Disabled after a run, so the same sheet is not applied again without opening it
            ' anew.
            btnFix.Enabled = False
            MessageBox.Show("Obrađeno redaka: " & iCount, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
