' Lists warehouse documents for transfer to the external database and exports them. The
' constructor chooses between listing by document (SO_ID or SERVISNI_NALOG_ID set, date pickers
' hidden) and listing by period. Once the form is shown, btnFind_Click writes the dates and the
' only-not-transferred flag into m_Filter, runs action 618 through frm_BASE_DB_Get, and keeps the
' result in m_dtResult. btnTransfer_Click exports the documents one by one from that table or from
' the selected rows, reports the results, then searches again.
Imports DRATATO

''' <summary>
''' Transfer of warehouse documents to the external warehouse database (EXTERN_SWING): the documents
''' of the filter (period, or one seller order / service order) are listed through frm_BASE_DB_Get
''' action 618 (RM_SWING_GetDocumentsToTransfer); "Prenesi" exports the marked ones (all when none is
''' marked) with SWING_EXPORT_ROBNI_DOCUMENT, which marks each exported document. Without the external
''' database set the transfer is refused.
''' </summary>
Public Class frm_SWING_TRANSFER

    Private m_Filter As BASE_FILTER
    ''' <summary>
    ''' Stays Nothing until a search succeeds. When no row is selected, the transfer takes every
    ''' document ID from this table.
    ''' </summary>
    Private m_dtResult As DataTable

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bShowAll As Boolean)
        InitializeComponent()
        m_Filter = If(oFilter, New BASE_FILTER)
        ' When bShowAll is False, the only-not-transferred box starts ticked.
        cbOnlyNotTransfered.Checked = Not bShowAll
        Dim bByDocument As Boolean = m_Filter.SO_ID > 0 OrElse m_Filter.SERVISNI_NALOG_ID > 0
        dtStart.Visible = Not bByDocument
        dtEnd.Visible = Not bByDocument
        If Not bByDocument Then
            ' Without filter dates the period runs from the first of the current month up to now.
            dtStart.Value = If(m_Filter.DateFrom = Nothing, New Date(Now.Year, Now.Month, 1), m_Filter.DateFrom)
            dtEnd.Value = If(m_Filter.DateTo = Nothing, Now, m_Filter.DateTo)
        End If
        ' An order ID takes precedence over a service order when both are set.
        lblFilter.Text = If(m_Filter.SO_ID > 0, "Narudžba: " & m_Filter.SO_LABEL, If(m_Filter.SERVISNI_NALOG_ID > 0, "Servisni nalog: " & m_Filter.SERVISNI_NALOG, ""))
    End Sub

    Private Sub frm_SWING_TRANSFER_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        ' In document mode the pickers are hidden, and the filter's dates are left as they were
        ' given.
        If dtStart.Visible Then
            m_Filter.DateFrom = dtStart.Value.Date
            m_Filter.DateTo = DateToMaxHour(dtEnd.Value.Date)
        End If
        m_Filter.ONLY_NOT_TRANSFERD = cbOnlyNotTransfered.Checked
        Dim frm As New frm_BASE_DB_Get
        frm.SetAction(618, m_Filter)
        frm.ShowDialog()
        ' On failure the grid and m_dtResult keep the previous result, and the error is shown.
        If frm.isOK Then
            m_dtResult = frm.ResObj
            grdItems.DataSource = m_dtResult
            ' Extended selection lets the user mark several documents for the transfer.
            grdItems.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
            grdItems.Text = "Broj dokumenata: " & If(m_dtResult Is Nothing, 0, m_dtResult.Rows.Count).ToString
        Else
            MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        frm.Dispose()
    End Sub

    Private Sub btnTransfer_Click(sender As Object, e As EventArgs) Handles btnTransfer.Click
        ' A null setting is treated the same as an empty one.
        If If(G_Postavke_LOCAL.EXTERN_SWING, "").Trim = "" Then
            MessageBox.Show("Vanjska baza za prijenos nije postavljena!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If m_dtResult Is Nothing OrElse m_dtResult.Rows.Count = 0 Then
            MessageBox.Show("Nema dokumenata za prijenos!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim lIDs As New List(Of Integer)
        ' Selected rows take precedence. With none selected, every row of m_dtResult is exported.
        If grdItems.Selected.Rows.Count > 0 Then
            For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In grdItems.Selected.Rows
                lIDs.Add(CInt(GetValue(r, "SDZ_ID")))
            Next
        Else
            For Each r As DataRow In m_dtResult.Rows
                lIDs.Add(CInt(GetValue(r, "SDZ_ID")))
            Next
        End If
        Dim iOK As Integer = 0
        Dim sErr As New System.Text.StringBuilder
        ' An empty result means success. A failure does not stop the loop; it adds an "ID:
        ' message" line instead. Example: 5 documents with one failure report 4 as transferred and
        ' one error line.
        For Each iID In lIDs
            Dim sRes As String = SWING_EXPORT_ROBNI_DOCUMENT(iID)
            If sRes = "" Then
                iOK += 1
            Else
                sErr.AppendLine(iID.ToString & ": " & sRes)
            End If
        Next
        MessageBox.Show("Preneseno dokumenata: " & iOK.ToString & If(sErr.Length > 0, vbNewLine & sErr.ToString, ""), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The search runs again so the list reflects the export.
        btnFind_Click(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

End Class
