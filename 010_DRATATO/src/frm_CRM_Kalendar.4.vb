Partial Public Class frm_CRM_Kalendar

    ''' <summary>The calendar opens on the month view with the events of all users.</summary>
    Private Sub frm_CRM_Kalendar_Load(sender As Object, e As EventArgs) Handles Me.Load
        m_Filter = New BASE_FILTER
        LoadData()
        ViewStyle = ViewStyleEnum.Month
    End Sub

    ''' <summary>
    ''' Reads the events (CRM_KALENDAR_GET_BY_FILTER) by the ticked parts of the filter into the
    ''' grid and the calendar views.
    ''' </summary>
    Public Sub LoadData()
        Try
            Dim oFilter As New BASE_FILTER
            If cbCompany.Checked Then oFilter.CompanyID = m_Filter.CompanyID
            If cbContact.Checked Then oFilter.ContactID = m_Filter.ContactID
            If cbKorisnik.Checked Then oFilter.KorisnikID = m_Filter.KorisnikID
            If cbTipKalendara.Checked Then oFilter.TIP_ID = m_Filter.TIP_ID
            If cbDate.Checked Then
                oFilter.DateFrom = dtStart.Value.Date
                oFilter.DateTo = dtEnd.Value.Date.AddDays(1).AddSeconds(-1)
            End If
            m_dtKalendar = New DAL_DB_KALENDAR(G_ConString).KALENDAR_Get_By_Filter(oFilter).Tables(0)
            m_dtReminders = New DataTable
            grdItems.DataSource = m_dtKalendar
            lblResult.Text = m_dtKalendar.Rows.Count.ToString
            LoadAppointments()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
