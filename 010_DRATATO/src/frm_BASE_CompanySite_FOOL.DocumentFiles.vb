' Opens the site's document folder in a modal list when the documents button is clicked, then
' recounts the folder's files in the background so the button can show the count. CheckFiles
' starts a BackgroundWorker. Its DoWork counts the files in all subfolders into m_FileCount, and
' RunWorkerCompleted then runs on the UI thread and sets the button's image and caption from that
' field. Both the click and the count read the document path from m_Company, so m_Company must be
' set before either runs.
Partial Public Class frm_BASE_CompanySite_FOOL

    ' The site's documents, as on the contact card: the list of its folder, and the count of its
    ' files on the button.

    Private Sub btnDokumenti_Click(sender As Object, e As EventArgs) Handles btnDokumenti.Click
        Try
            Dim sPath As String = m_Company.GetDocumentPath
            If sPath <> "" Then
                Dim frmInst = New frm_Base_DocumentLista(sPath, True, True, False)
                frmInst.ShowDialog()
                frmInst.Dispose()
                ' The list dialog may have changed the folder, so the count is refreshed only
                ' after the dialog has closed.
                CheckFiles()
            Else
                MessageBox.Show("Nije postavljena staza za spremanje dokumenata.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Counts the files in the background; a new worker each call, so a busy one is never restarted.</summary>
    Sub CheckFiles()
        Try
            ' Because bwFileCount's handlers are wired with Handles clauses, assigning a new
            ' instance to the field hooks DoWork and RunWorkerCompleted to the new worker.
            bwFileCount = New System.ComponentModel.BackgroundWorker
            bwFileCount.RunWorkerAsync()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub bwFileCount_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bwFileCount.DoWork
        Try
            Dim sPath As String = m_Company.GetDocumentPath
            ' This runs off the UI thread, so it only writes m_FileCount. With an empty path or a
            ' missing folder, the field keeps its earlier value, and a caught error also lets
            ' RunWorkerCompleted run with that earlier count.
            If sPath <> "" AndAlso IO.Directory.Exists(sPath) Then m_FileCount = IO.Directory.GetFiles(sPath, "*", IO.SearchOption.AllDirectories).Count
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bwFileCount_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwFileCount.RunWorkerCompleted
        Try
            ' Example: 3 files give the green image and the caption "Dokumenti (3)". 0 files give
            ' the red image and no number.
            If m_FileCount > 0 Then
                btnDokumenti.Appearance.Image = My.Resources.LGH_GREEN
                btnDokumenti.Text = "Dokumenti (" & m_FileCount.ToString & ")"
            Else
                btnDokumenti.Appearance.Image = My.Resources.LGH_RED
                btnDokumenti.Text = "Dokumenti "
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
