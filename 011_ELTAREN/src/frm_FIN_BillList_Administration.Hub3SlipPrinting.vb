' Builds one combined set of payment-slip data for every bill row currently visible in the grid
' and opens it in a report viewer, without freezing the form. The button handler starts a
' background worker and then shows a modal progress dialog. The worker reads each row's bill ID
' back on the UI thread, fetches that bill's slip data and merges it into the shared
' m_DT_Uplatnice table. The completion handler closes the dialog and prints that table.
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Partial Public Class frm_FIN_BillList_Administration
    Inherits System.Windows.Forms.Form

    Private Sub btnPrintHUB3_Click(sender As Object, e As EventArgs) Handles btnPrintHUB3.Click
        Try
            ' Cleared first so that slips from an earlier run never mix into this one.
            m_DT_Uplatnice = Nothing
            bwMulty = New BackgroundWorker
            bwMulty.WorkerSupportsCancellation = True
            bwMulty.WorkerReportsProgress = True
            bwMulty.RunWorkerAsync()
            ' The worker is already running when this dialog is created, so ProgressChanged must
            ' tolerate the field still being Nothing. The row count passed here matches the
            ' worker's reported values of 1 up to that count.
            _FRM_PROGRESS = New frm_HELP_PROGRES("", "Kreiranje uplatnica za račune iz liste!", 0, CInt(grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString), True)
            ' ShowDialog blocks until the dialog is closed, either by the user or by
            ' RunWorkerCompleted.
            If _FRM_PROGRESS.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                bwMulty.CancelAsync()
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub bwMulty_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwMulty.DoWork
        Dim i As Integer
        Dim newVat As Integer
        Dim oBILL_ID As String

        Try

            Dim m_Billing As New DAL_DB_FINANCE(G_ConString)
            Dim m_DataToReport As DataTable
            Dim frm As New frm_BASE_DB_Get

            ' The upper bound is read once on the UI thread. Each iteration then fetches the
            ' filtered rows again, so with 3 visible rows i runs from 0 to 2.
            For i = 0 To ReadOnUi(Function() grdItems.Rows.GetFilteredInNonGroupByRows.Length) - 1
                If bwMulty.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If
                Try

                    Dim FILTER As New BASE_FILTER
                    ' Grid rows belong to the UI thread, so the BL_ID value is read through
                    ' ReadOnUi.
                    FILTER.BILL_ID = ReadOnUi(Function() mod_Global.GetValue(grdItems.Rows.GetFilteredInNonGroupByRows(i), "BL_ID"))
                    m_DataToReport = m_Billing.FIN_BILLS_GetUplatnicaData(FILTER)
                    If m_DataToReport IsNot Nothing Then
                        ' The first non-empty result becomes the accumulator table. Later results
                        ' are merged into it, so the field stays Nothing if no bill returned data.
                        If m_DT_Uplatnice Is Nothing Then
                            m_DT_Uplatnice = m_DataToReport
                        Else
                            m_DT_Uplatnice.Merge(m_DataToReport)
                        End If
                    End If
                Catch ex As Exception
                    ' A failure on one bill is reported, and the loop still moves on to the next
                    ' row.
                    Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

                ' Sends the 1-based count of processed rows as UserState, which ProgressChanged
                ' turns back into an Integer.
                bwMulty.ReportProgress(0, i + 1)
            Next

        Catch ex As Exception
            ' A rethrown exception reaches RunWorkerCompleted as e.Error.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Invoke runs f synchronously on the grid's UI thread and returns its boxed result, which is
    ''' then cast back to T.
    ''' </summary>
    Private Function ReadOnUi(Of T)(f As Func(Of T)) As T
        Return DirectCast(grdItems.Invoke(f), T)
    End Function

    Private Sub bwMulty_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bwMulty.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If _FRM_PROGRESS.IsDisposed = False Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private m_DT_Uplatnice As DataTable
    Private Sub bwMulty_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwMulty.RunWorkerCompleted
        Try


            ' The progress dialog is closed first, whatever the outcome, so its modal ShowDialog
            ' call returns.
            If _FRM_PROGRESS.IsDisposed = False Then
                _FRM_PROGRESS.Close() : _FRM_PROGRESS.Dispose()

            End If

            ' An error or a cancellation skips printing, even if some slips were already gathered.
            If e.Error IsNot Nothing Then
                Mod_Main.SHOW_EXCEPTION_MESSAGE(e.Error.Message)
                Exit Sub
            End If
            If e.Cancelled Then
                Exit Sub
            End If


            If m_DT_Uplatnice IsNot Nothing Then
                Using frmReport As New frm_Report
                    If frmReport.FIN_ISPIS_Uplatnice(frmReport.rptViewer.LocalReport, m_DT_Uplatnice, False) Then
                        frmReport.ShowDialog()
                    End If
                End Using
            Else
                ' Reached when no bill produced slip data.
                MessageBox.Show("Prazna lista!", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

End Class
