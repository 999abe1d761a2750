' Code-behind for the operations list form. It handles keyboard navigation between the search box
' and the grid, the pickers that fill the technology and order filters, and a text search that
' rebuilds the DataView row filter. It also prints in the background. The Enter key either
' confirms the selection or opens the detail view, depending on bIsSelectActive. Batch printing
' runs on bwPrint: DoWork prints one service-order report per row of m_dtResult, ProgressChanged
' passes the row index to _FRM_PROGRESS, and RunWorkerCompleted closes that form and shows any
' stored error message.
Imports System.Linq
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports Infragistics.Win.UltraWinEditors
Imports System.ComponentModel
Partial Public Class frm_SER_OperacijeList
    Inherits System.Windows.Forms.Form

#Region " Class Variables "
#End Region

#Region " Public Variables "

#End Region

#Region " Form Events "
#End Region


    Private Sub lblVozilo_Click(sender As Object, e As EventArgs) Handles lblVozilo.Click
        Try

            ' The vehicle is shown only for a positive id; zero or a negative id does nothing.
            If (m_Filter.VoziloID > 0) Then
                ShowVozilo(m_Filter.VoziloID)
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdItems_KeyDown(sender As Object, e As KeyEventArgs) Handles grdItems.KeyDown
        ' Handlers are called with Nothing arguments, so neither target may depend on sender or e.
        If e.KeyCode = Keys.Enter Then
            If bIsSelectActive Then
                btnOK_Click(Nothing, Nothing)
            Else
                btnDetail_Click(Nothing, Nothing)
            End If

        End If
    End Sub

    Private Sub bwPrint_DoWork(sender As Object, e As DoWorkEventArgs) Handles bwPrint.DoWork
        Try
            Dim SN As SER_Nalog
            Dim rLocal As Microsoft.Reporting.WinForms.LocalReport
            ' Cancellation is checked before each row, so a row that has already started is still
            ' printed before the loop stops.
            For r = 0 To m_dtResult.Rows.Count - 1
                If bwPrint.CancellationPending Then Exit For
                Try
                    ' The row's SN_ID loads the order, and frm_Report fills the local report. The
                    ' report is printed, one copy, only when that fill returns True.
                    SN = New SER_Nalog(GetValue(m_dtResult.Rows(r), "SN_ID"))
                    rLocal = New Microsoft.Reporting.WinForms.LocalReport()
                    Dim rpt = New frm_Report()
                    If rpt.SER_ISPIS_ServisniNalog(rLocal, SN) Then
                        Dim brpt As New BASE_PrintReport
                        brpt.PrintReport(rLocal, 1, "", "")
                    End If
                    rpt.Dispose()
                    rLocal.Dispose()
                Catch ex As Exception
                    ' A failed row does not stop the loop. Each later failure overwrites Result,
                    ' so only the last message reaches RunWorkerCompleted.
                    e.Result = ex.Message
                End Try
                ' The row index is passed as UserState with 0 percent; for example, the third row
                ' reports 2.
                bwPrint.ReportProgress(0, r)
            Next
        Catch ex As Exception
            e.Result = ex.Message
        End Try
    End Sub

    Private Sub bwPrint_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles bwPrint.ProgressChanged
        Try
            If _FRM_PROGRESS IsNot Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    ' The progress form is checked for Nothing and disposal because completion may
                    ' already have closed it.
                    _FRM_PROGRESS.SetProgres(e.UserState, 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bwPrint_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bwPrint.RunWorkerCompleted
        Try
            ' Runs once the loop ends, whether it finished or was cancelled; a failed order is
            ' reported here.
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
            End If
            ' DoWork catches everything, so errors arrive through Result rather than e.Error.
            If e.Error Is Nothing AndAlso e.Result IsNot Nothing Then
                Mod_Main.SHOW_EXCEPTION_MESSAGE(e.Result.ToString())
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region "Filter changed"

    Private Sub cbTehnologija_CheckedChanged(sender As Object, e As EventArgs) Handles cbTehnologija.CheckedChanged
        panTehnologija.Visible = cbTehnologija.Checked
        ' The picker opens automatically only when m_FORM_LOADED is true, so a checkbox set during
        ' loading does not show a dialog.
        If cbTehnologija.Checked And m_FORM_LOADED Then
            btnListTehnologija_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnListTehnologija_Click(sender As Object, e As EventArgs) Handles btnListTehnologija.Click
        Try
            Dim FORM As New frm_ITEM_LIST(True, 10, False, 550, 0, 0, False, False, Nothing, Nothing, "", False, "", False, False)
            If FORM.ShowDialog() = DialogResult.OK Then
                ' If the dialog is cancelled or the id is not positive, the previous label and
                ' filter id are kept.
                If FORM.CHOSED_ID > 0 Then
                    lblTehnologija.Text = FORM.CHOSED_NAME
                    m_Filter.TEHNOLOGIJA_ID = FORM.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListNalog_Click(sender As Object, e As EventArgs) Handles btnListNalog.Click
        Try
            ' This is the same pattern as the technology picker, but it fills SERVISNI_NALOG_ID.
            Dim FORM As New frm_SER_ServisniNalogList_Administration_AUTO(New BASE_FILTER, True, 4, False)
            If FORM.ShowDialog() = DialogResult.OK Then
                If FORM.CHOSED_ID > 0 Then
                    lblNalog.Text = FORM.CHOSED_NAME
                    m_Filter.SERVISNI_NALOG_ID = FORM.CHOSED_ID
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbNalog_CheckedChanged(sender As Object, e As EventArgs) Handles cbNalog.CheckedChanged
        panNalog.Visible = cbNalog.Checked
        If cbNalog.Checked And m_FORM_LOADED Then
            btnListNalog_Click(Nothing, Nothing)
        End If
    End Sub
#End Region


    Private Sub txtSearchResult_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchResult.KeyDown
        Try
            ' Up and Down move focus from the search box into the grid and step the active cell,
            ' so typing and browsing work without the mouse.
            If e.KeyCode = Keys.Down Then
                Me.grdItems.Focus()
                Me.grdItems.PerformAction(UltraGridAction.BelowCell)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Up Then
                Me.grdItems.Focus()
                Me.grdItems.PerformAction(UltraGridAction.AboveCell)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter is forwarded to the grid's key handler so it acts exactly as it would in
                ' the grid.
                grdItems_KeyDown(Me.grdItems, e)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtSearchResult_TextChanged(sender As Object, e As EventArgs) Handles txtSearchResult.TextChanged
        Try
            SetFilterString()


        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Sub SetFilterString()
        Try
            ' The trimmed text is escaped for LIKE; for example, "50%" becomes "50[%]" and matches
            ' a literal percent sign.
            Dim searchText As String = EscapeRowFilterLike(Me.txtSearchResult.Text.Trim)
            ' The text is matched as a substring in any of four columns.
            Dim rowFilter As String = " (OPER_TEH like '%" & searchText & "%' OR SN_PROIZVOD_OPREMA like '%" & searchText & "%' OR SNO_LABEL like '%" & searchText & "%'  OR PARTNER_NAME like '%" & searchText & "%')"
            ' When checked, only rows whose parent is final or that have no preceding operation
            ' are kept.
            If cbFinishedParantOperations.Checked Then rowFilter &= " AND (PARENT_IS_FINAL=1 or SNO_ACTIV_AFTER_SNO_ID is null)"

            ' Unless in-progress operations are shown, rows whose workers already reach the user
            ' count are hidden; for example, WORKERS_COUNT 2 with SNO_USERS_COUNT 2 is hidden.
            If Not cbOperationsInProgress.Checked Then
                rowFilter &= " AND not (WORKERS_COUNT>=SNO_USERS_COUNT)"
            Else
            End If


            M_DV.RowFilter = rowFilter
            ' The count is read after the filter is applied and excludes group-by rows.
            grdItems.Text = "Broj stavki u listi: " + grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Brackets, asterisks and percent signs are wrapped in brackets so they match literally. A
    ''' single quote is doubled so the string literal stays closed; for example, "O'Neil" becomes
    ''' "O''Neil".
    ''' </summary>
    Private Shared Function EscapeRowFilterLike(value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

    Private Sub cbColumnFitWindow_CheckedChanged(sender As Object, e As EventArgs) Handles cbFinishedParantOperations.CheckedChanged
        Try

            ' The handle check keeps this from running while the form is still being built. This
            ' box also re-applies the grid appearance.
            If Me.cbFinishedParantOperations.IsHandleCreated Then
                SetFilterString()
                Me.SetDataGridAppearence()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbOperationsInProgress_CheckedChanged(sender As Object, e As EventArgs) Handles cbOperationsInProgress.CheckedChanged
        Try
            ' This is guarded by the other checkbox's handle, which is created along with the
            ' form.
            If Me.cbFinishedParantOperations.IsHandleCreated Then
                SetFilterString()
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub txtSearchResult_ValueChanged(sender As Object, e As EventArgs) Handles txtSearchResult.ValueChanged

    End Sub
End Class
