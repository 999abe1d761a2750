''' <summary>
''' Search and delete of the reservation calendar: btnFind loads the reservations of the filter (frm_BASE_DB_Get
''' action 301) into the grid and the calendar, btnDelete removes the chosen reservation (action 306) after a
''' question, for a user allowed to delete reservations.
''' </summary>
Partial Public Class frm_REZERVACIJE

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' The timer is switched off for the whole search and switched back on after the Try, even
        ' if the search threw, but only when a positive auto-refresh interval is set.
        If G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN > 0 Then Timer1.Enabled = False
        Try
            Me.SetFilter()
            Dim frm As New frm_BASE_DB_Get
            frm.SetAction(301, m_Filter)
            frm.ShowDialog()
            ' When the load fails, the grid and the calendar keep the reservations from the
            ' previous search.
            If frm.isOK Then
                Me.m_Reservations = frm.ResObj
                Me.grdItems.DataSource = Me.m_Reservations
                ' The count covers only rows that pass the grid's own filter and are not group-by
                ' rows.
                Me.grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
                Me.lblResult.Text = Me.m_FilterIspis
                Me.LoadAppointments()
            Else
                MessageBox.Show(frm.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()
            ' The flag is cleared after one search, so owners are reloaded only on the search that
            ' follows btnFind2.
            If Me.m_ReloadOwners Then Me.SetBindingsOwner()
            Me.m_ReloadOwners = False
            ' With no start date in the filter, the calendar range is widened to 57 years back and
            ' 60 years ahead of now.
            If m_Filter.DateFrom.Equals(Date.MinValue) Then
                Me.UltraCalendarInfo1.MinDate = Now.AddYears(-57)
                Me.UltraCalendarInfo1.MaxDate = Now.AddYears(60)
            End If
            ' The data time is set even when the load failed.
            m_DatumPodataka = Now
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        If G_Postavke_LOCAL.REZ_AUTOREFRESH_MIN > 0 Then Timer1.Enabled = True
    End Sub

    ''' <summary>The first search, run from the constructor (owners are loaded with it).</summary>
    Private Sub btnFind2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_ReloadOwners = True
        btnFind_Click(sender, e)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If Not (G_Korisnik_Logged.USR_CAN_DELETE_REZERVATION Or G_Korisnik_Logged.IsAdmin) Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim iCurrentId As Integer = 0
            ' The grid's active row supplies the ID while the grid is shown. Otherwise the first
            ' selected appointment's DataKey is used.
            If grdItems.Visible Then
                If grdItems.ActiveRow IsNot Nothing Then iCurrentId = CInt(GetValue(grdItems.ActiveRow, "RR_ID"))
            ElseIf UltraCalendarInfo1.SelectedAppointments.Count > 0 Then
                iCurrentId = CInt(UltraCalendarInfo1.SelectedAppointments(0).DataKey)
            End If
            ' With nothing selected the ID stays 0, so the sub returns without a message.
            If iCurrentId <= 0 Then Exit Sub
            If MessageBox.Show("Jeste li sigurni da želite brisati odabrani unos?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            Dim frm_DB As New frm_BASE_DB_Get
            frm_DB.SetAction(306, iCurrentId)
            frm_DB.ShowDialog()
            If frm_DB.isOK Then
                InsertLog(G_Korisnik_Logged.ID, "Brisanje rezervacije broj: " & iCurrentId.ToString)
                ' The log entry is written first, and then the search reruns to reload the list
                ' without the deleted row.
                btnFind_Click(Nothing, Nothing)
            Else
                MessageBox.Show(frm_DB.m_bw_ErrMess, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            frm_DB.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
