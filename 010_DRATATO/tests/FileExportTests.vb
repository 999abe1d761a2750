''' <summary>
''' Writes a two-column table with DataTable2CSV using a semicolon and reads it back with
''' OpenDelimitedFile, taking the first line as the header. It then checks the column names, row
''' count and values, and deletes the temporary file even when an assertion fails.
''' </summary>
Public Class FileExportTests

    ' The CSV export (mod_IO_Files.DataTable2CSV) is read back by the project's own delimited-file reader.
    <Fact>
    Public Sub ExportedTableReadsBackWithItsHeaderAndRows()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        Dim dt As New DataTable
        dt.Columns.Add("SIFRA")
        dt.Columns.Add("NAZIV")
        dt.Rows.Add("1", "Čavli")
        dt.Rows.Add("2", DBNull.Value)
        Try
            mod_IO_Files.DataTable2CSV(dt, sFile, ";")
            Dim back As DataTable = mod_IO_Files.OpenDelimitedFile(sFile, True, ";")
            Assert.Equal({"SIFRA", "NAZIV"}, back.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
            Assert.Equal(2, back.Rows.Count)
            Assert.Equal("Čavli", back.Rows(0)("NAZIV"))
            ' A DBNull cell reads back as an empty string.
            Assert.Equal("", back.Rows(1)("NAZIV"))
        Finally
            File.Delete(sFile)
        End Try
    End Sub

End Class
