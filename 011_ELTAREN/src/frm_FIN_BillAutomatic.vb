' Lists the seller orders of a date range and turns the selected ones into bills in one batch.
' btnFind_Click builds m_Filter from the two dates and the search text, queries the orders into
' m_dtResult and binds the grid. btnCreate_Click reads SO_ID from each selected row and checks
' each order for an existing bill. It calls NewBill only for orders without one, then reruns
' btnFind_Click so the list shows the current state.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
#End Region

''' <summary>
''' Bills from seller orders in a batch: lists the orders of the period (FIN_SELLERORDER_Get_By_Filter), and for each
''' selected order that has no bill yet opens the bill made from it (mod_Functions.NewBill, the order's partner and
''' items); orders that already have a bill are skipped and counted.
''' </summary>
Public Class frm_FIN_BillAutomatic

    Private m_Filter As New BASE_FILTER
    Private m_dtResult As DataTable

    Private Sub frm_FIN_BillAutomatic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = Var_Color_FormBackground
            pan1.BackColor = Var_Color_PanelBackground
            pan2.BackColor = Var_Color_PanelBackground
            ' Extended selection lets several orders be picked at once, which is what makes the
            ' batch in btnCreate_Click possible.
            grdItems.DisplayLayout.Override.SelectTypeRow = SelectType.Extended
            ' The default range runs from the first day of the current month to now, e.g. on the
            ' 17th it covers the 1st to the 17th.
            dtFrom.Value = New Date(Now.Year, Now.Month, 1)
            dtTo.Value = Now
            ' Load calls the search handler directly so the grid is filled on opening; the handler
            ' reads neither sender nor e, so Nothing is fine.
            btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        Try
            ' Only the date parts are compared, so the same day with different times is accepted.
            If dtFrom.Value.Date > dtTo.Value.Date Then
                MessageBox.Show("Datum od ne može biti veći od datuma do!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            m_Filter.DateFrom = dtFrom.Value.Date
            ' The start is cut to midnight with .Date, while the end goes through DateToMaxHour so
            ' the last chosen day is included in the range.
            m_Filter.DateTo = DateToMaxHour(dtTo.Value)
            m_Filter.FindString = txtFind.Text.Trim
            ' m_Filter lives across searches and only these three fields are set here.
            m_dtResult = New DAL_DB_FINANCE(G_ConString).SELLERORDERS_Get_By_Filter(m_Filter)
            grdItems.DataSource = m_dtResult
            lblInfo.Text = "Naloga: " & m_dtResult.Rows.Count
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Makes a bill for every selected order without one; refuses an empty selection.</summary>
    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        Try
            If grdItems.Selected.Rows.Count = 0 Then
                MessageBox.Show("Odaberite naloge!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim oDB As New DAL_DB_FINANCE(G_ConString)
            Dim aIDs As New List(Of Integer)
            For Each oRow As UltraGridRow In grdItems.Selected.Rows
                aIDs.Add(CInt(GetValue(oRow, "SO_ID")))
            Next
            Dim iCreated As Integer = 0, iSkipped As Integer = 0
            For Each iSO As Integer In aIDs
                If oDB.BILLS_Get_By_SO_ID(iSO).Rows.Count > 0 Then
                    iSkipped += 1
                    Continue For
                End If
                Dim iBill As Integer = 0
                ' Only a True return counts as created; a False one adds to neither counter, so
                ' created plus skipped can be less than the selection.
                If NewBill(Nothing, New FIN_SellerOrder(iSO), Nothing, True, BILL_ID:=iBill) Then iCreated += 1
            Next
            lblInfo.Text = "Kreirano računa: " & iCreated & ", preskočeno (već fakturirano): " & iSkipped
            ' Reloading rebinds the grid, so the current selection is cleared.
            btnFind_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
