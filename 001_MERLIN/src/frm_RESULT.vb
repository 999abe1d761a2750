''' <summary>
''' Shows a result table of the database named by the connection string (the opening stock of an
''' inventory) and saves it as tab-separated text.
''' </summary>
Public Class frm_RESULT

    Dim m_dtItems As DataTable

    Public Sub New(ByVal dtResult As DataTable, ByVal sConnStr As String)
        InitializeComponent()
        m_dtItems = If(dtResult, New DataTable)
        Me.grdItems.DataSource = m_dtItems
        Me.lblCount.Text = "Redaka: " & m_dtItems.Rows.Count.ToString
        Try
            Me.Text = "Rezultat - " & New BASE_ConnectionString(sConnStr).Baza
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCSV_Click(sender As Object, e As EventArgs) Handles btnCSV.Click
        Try
            Using dlg As New SaveFileDialog With {.Filter = "CSV (*.csv)|*.csv|Text (*.txt)|*.txt", .FileName = "PocetnoStanje.csv"}
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                ' DataTable2CSV appends, so an older file of the same name is replaced first.
                If IO.File.Exists(dlg.FileName) Then IO.File.Delete(dlg.FileName)
                mod_IO_Files.DataTable2CSV(m_dtItems, dlg.FileName)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_RESULT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
