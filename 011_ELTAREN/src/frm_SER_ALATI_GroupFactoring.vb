''' <summary>
''' Billing of several service orders of one partner at once. Osvježi lists the partner's orders of the period that
''' have no bill yet (SERVISNI_NALOZI_Get_By_Filter, SN_BL_ID empty); the user ticks them (column ODABRAN); Fakturiraj
''' opens the wholesale bill of the first ticked order (partner and order link) with the articles of all ticked
''' orders (NewBill with the rows ART_ID, ODSTUPANJE = quantity, DISCOUNT, PRICE_VPC).
''' </summary>
Public Class frm_SER_ALATI_GroupFactoring

    ''' <summary>
    ''' Partner picked through btnListPartner. It stays 0 until a partner is chosen, and btnRefresh
    ''' refuses to load orders while it is 0.
    ''' </summary>
    Private m_COMPANY_ID As Integer
    ''' <summary>
    ''' Full result of the last refresh, including billed orders that the grid's view hides. Ticks
    ''' made in the grid land in these rows, and btnSave reads the ticked rows from here.
    ''' </summary>
    Private m_dt As DataTable

    Public Sub New()
        InitializeComponent()
        ' Default period runs from the first day of the current month to today, e.g. on the 17th
        ' it covers the 1st to the 17th.
        dtOd.Value = DateSerial(Today.Year, Today.Month, 1)
        dtDo.Value = Today
    End Sub

    Private Sub btnListPartner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnListPartner.Click
        Try
            Dim frm As New frm_BASE_CompanyList(1, True, False)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frm.CHOSED_COMPANY_ID > 0 Then
                m_COMPANY_ID = frm.CHOSED_COMPANY_ID
                txtPartner.Text = frm.CHOSED_COMPANY_NAME
                ' Reloads the order list straight away for the newly chosen partner. The refresh
                ' handler does not use sender or e, so Nothing is passed for both.
                btnRefresh_Click(Nothing, Nothing)
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        Try
            If m_COMPANY_ID = 0 Then
                MessageBox.Show("Odaberite partnera.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim oFilter As New BASE_FILTER
            oFilter.CompanyID = m_COMPANY_ID
            oFilter.INDEX = 2 ' all orders, open and closed
            oFilter.DateFrom = dtOd.Value.Date
            ' Stretches DateTo to the last second of the chosen day, so orders from that whole day
            ' are included: dtDo on the 15th gives the 15th at 23:59:59.
            oFilter.DateTo = dtDo.Value.Date.AddDays(1).AddSeconds(-1)
            Dim oDB As New DAL_DB_SERVIS(G_ConString)
            m_dt = oDB.SERVISNI_NALOZI_Get_By_Filter(oFilter)
            ' The tick column is added only once, at ordinal 0, so it appears as the first grid
            ' column.
            If Not m_dt.Columns.Contains("ODABRAN") Then m_dt.Columns.Add("ODABRAN", GetType(Boolean)).SetOrdinal(0)
            For Each oRow As DataRow In m_dt.Rows
                ' Every row starts unticked with a real False rather than DBNull, so the grid
                ' checkbox shows cleanly and the later Select("ODABRAN = True") has a definite
                ' value to test.
                oRow("ODABRAN") = False
            Next
            Dim dv As New DataView(m_dt)
            ' ISNULL turns a null bill ID into 0, so orders with a null or 0 bill stay visible. If
            ' the column is absent, no filter is set and every order shows.
            If m_dt.Columns.Contains("SN_BL_ID") Then dv.RowFilter = "ISNULL(SN_BL_ID, 0) = 0"
            grdItems.DataSource = dv
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            If m_dt Is Nothing Then Exit Sub
            ' Selects from the whole table. Rows hidden by the view cannot be ticked, because each
            ' refresh resets them to False.
            Dim aChosed As DataRow() = m_dt.Select("ODABRAN = True")
            If aChosed.Length = 0 Then
                MessageBox.Show("Odaberite naloge za fakturiranje.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim dtArt As New DataTable
            dtArt.Columns.Add("ART_ID", GetType(Integer))
            dtArt.Columns.Add("ODSTUPANJE", GetType(Double))
            dtArt.Columns.Add("DISCOUNT", GetType(Double))
            dtArt.Columns.Add("PRICE_VPC", GetType(Double))
            Dim oFirst As SER_Nalog = Nothing
            For Each oRow As DataRow In aChosed
                Dim oNalog As New SER_Nalog(CInt(GetValue(oRow, "SN_ID")))
                ' The first ticked order in table order supplies the partner and order link of the
                ' new bill, even when it has no articles of its own.
                If oFirst Is Nothing Then oFirst = oNalog
                If oNalog.dtArticals Is Nothing Then Continue For
                For Each oArt As DataRow In oNalog.dtArticals.Rows
                    ' Values are added in dtArt's column order, with the order's article count
                    ' going into ODSTUPANJE.
                    dtArt.Rows.Add(GetValue(oArt, "SNA_ART_ID"), GetValue(oArt, "SNA_COUNT"), GetValue(oArt, "SNA_DISCOUNT"), GetValue(oArt, "SNA_PRICE"))
                Next
            Next
            ' Refreshes only when NewBill reports success, so the orders just billed drop out of
            ' the list.
            If NewBill(Nothing, Nothing, oFirst, True, dtArt) Then btnRefresh_Click(Nothing, Nothing)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
