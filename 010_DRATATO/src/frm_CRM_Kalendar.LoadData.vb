Partial Public Class frm_CRM_Kalendar

    ''' <summary>The calendar opens on the month view with the events of all users.</summary>
    Private Sub frm_CRM_Kalendar_Load(sender As Object, e As EventArgs) Handles Me.Load
        m_Filter = New BASE_FILTER
        LoadData()
        ViewStyle = ViewStyleEnum.Month
    End Sub

    ''' <summary>
    ''' Reads the events (CRM_KALENDAR_GET_BY_FILTER) by the ticked parts of the filter into the
    ''' grid and the calendar views, and, when "Podsjetnici" is ticked, the reminders
    ''' (REMINDERS_GetALL) of the chosen user (or of the logged one) up to the end of the period.
    ''' m_FilterIspis names the ticked parts for the print.
    ''' </summary>
    Public Sub LoadData()
        Try
            Dim oFilter As New BASE_FILTER
            Dim lIspis As New List(Of String)
            If cbCompany.Checked Then oFilter.CompanyID = m_Filter.CompanyID : lIspis.Add(cbCompany.Text & ": " & lblCompany.Text)
            If cbContact.Checked Then oFilter.ContactID = m_Filter.ContactID : lIspis.Add(cbContact.Text & ": " & lblContact.Text)
            If cbKorisnik.Checked Then oFilter.KorisnikID = m_Filter.KorisnikID : lIspis.Add(cbKorisnik.Text & ": " & lblKorisnik.Text)
            If cbTipKalendara.Checked Then oFilter.TIP_ID = m_Filter.TIP_ID : lIspis.Add(cbTipKalendara.Text & ": " & lblTipKalendara.Text)
            If cbDate.Checked Then
                oFilter.DateFrom = dtStart.Value.Date
                oFilter.DateTo = dtEnd.Value.Date.AddDays(1).AddSeconds(-1)
                lIspis.Add(cbDate.Text & ": " & DateToString(oFilter.DateFrom) & " - " & DateToString(dtEnd.Value.Date))
            End If
            m_FilterIspis = String.Join(vbNewLine, lIspis)
            m_dtKalendar = New DAL_DB_KALENDAR(G_ConString).KALENDAR_Get_By_Filter(oFilter).Tables(0)
            If chk_LoadReminders.Checked Then
                m_dtReminders = New DAL_DB_ZADACI(G_ConString).REMINDERS_GetALL(If(cbKorisnik.Checked, m_Filter.KorisnikID, G_Korisnik_Logged.ID),
                    If(cbDate.Checked, oFilter.DateTo, Now.AddMinutes(G_Postavke_LOCAL.RemindAdvance)), False, 0).Tables(0)
            Else
                m_dtReminders = New DataTable
            End If
            grdItems.DataSource = m_dtKalendar
            lblResult.Text = m_dtKalendar.Rows.Count.ToString
            LoadAppointments()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
