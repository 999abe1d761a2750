''' <summary>
''' Import of another program's document (.px export, option 2 of bwWORK) into the goods receipt: the file's rows
''' become _dt and bwWORK adds them to the items, with a progress window.
''' </summary>
Partial Public Class frm_RM_PRIMKA_ORIG

    Private Sub btnAutoImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAutoImport.Click
        Try
            If m_mode = 2 Then Exit Sub
            Dim ofd As New OpenFileDialog With {.Filter = "px File(*.px)|*.px|csv File(*.csv)|*.csv", .RestoreDirectory = True}
            If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
            m_EXPORT_OPTION = 2
            LoadToMatchTable(OpenDelimitedFile(ofd.FileName, True, ";", 1250))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Runs bwWORK on the rows of dtImput (by m_EXPORT_OPTION); an empty or missing table, or the one already imported, does nothing.</summary>
    Private Sub LoadToMatchTable(ByVal dtImput As DataTable)
        If dtImput Is Nothing OrElse dtImput Is _dt OrElse dtImput.Rows.Count = 0 OrElse bwWORK.IsBusy Then Exit Sub
        _dt = dtImput
        ' The grid is unbound while the worker fills the items (RunWorkerCompleted binds it again).
        grdStavke.DataSource = Nothing
        bwWORK.WorkerReportsProgress = True
        _FRM_PROGRESS = New DRATATO.frm_HELP_PROGRES("", "Uvoz stavki dokumenta!", 0, _dt.Rows.Count, True)
        bwWORK.RunWorkerAsync()
        _FRM_PROGRESS.ShowDialog()
    End Sub

End Class
