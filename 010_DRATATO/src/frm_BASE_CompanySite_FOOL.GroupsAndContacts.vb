' Edits the site's group links and contacts on the site card. Each change writes through a new
' DAL_DB_BASE_MODUL built from G_ConString and then rebinds the affected grid to a fresh read by
' m_Company.Company_ID. Adding a group waits on a modal group picker, while deleting a group or a
' contact acts on the grid's active row. The contact grid's button cells go through the contact
' detail handler, and the two InitializeLayout handlers choose the captions, widths and order of
' the listed columns.
Partial Public Class frm_BASE_CompanySite_FOOL

    ' The site's groups and contacts on the card.

    Private Sub btnGroupAdd_Click(sender As Object, e As EventArgs) Handles btnGroupAdd.Click
        Try
            ' Without a positive Company_ID there is no stored site to link a group to, so the
            ' click does nothing.
            If m_Company.Company_ID <= 0 Then Exit Sub
            Dim frm As New frm_BASE_GrupaLista(True)
            ' The link is written only when the picker closes with OK and reports a positive group
            ' ID; otherwise the picker is just disposed.
            If frm.ShowDialog = DialogResult.OK AndAlso frm.CHOSED_GRUPA_ID > 0 Then
                Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
                DL.BASE_COMPANYBUSSINES_Insert(m_Company.Company_ID, frm.CHOSED_GRUPA_ID)
                grdItems.DataSource = DL.BASE_BUSSINES_GetByCompanyID(m_Company.Company_ID)
            End If
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnGroupDelete_Click(sender As Object, e As EventArgs) Handles btnGroupDelete.Click
        Try
            If grdItems.ActiveRow Is Nothing Then Exit Sub
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            ' Deletes by the ID column of the active row, then reloads the whole list from the
            ' database rather than removing the row locally.
            DL.BASE_COMPANYBUSSINES_Delete(CInt(GetValue(grdItems.ActiveRow, "ID")))
            grdItems.DataSource = DL.BASE_BUSSINES_GetByCompanyID(m_Company.Company_ID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnContactDelete_Click(sender As Object, e As EventArgs) Handles btnContactDelete.Click
        Try
            If grdContacts.ActiveRow Is Nothing Then Exit Sub
            ' The prompt names the contact by its Kontakt column, and any answer but Yes,
            ' including closing the box, leaves the contact in place.
            If MessageBox.Show("Obrisati kontakt " & CStr(GetValue(grdContacts.ActiveRow, "Kontakt")) & "?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            ' Contact keys are Guids, unlike the integer keys of the group rows, so the ID cell is
            ' cast to Guid.
            DL.BASE_DeleteContact(CType(GetValue(grdContacts.ActiveRow, "ID"), Guid))
            grdContacts.DataSource = DL.BASE_Contacts_GetByCompanyID(m_Company.Company_ID)
        Catch ex As Exception
            ' Delete errors are passed through GetErrorMessage and shown as information rather
            ' than as an error.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>The link opens the head company of the site.</summary>
    Private Sub lblCompanyMain_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCompanyMain.LinkClicked
        If m_Company IsNot Nothing AndAlso m_Company.HEAD_COMPANY_ID > 0 Then ShowCompanyDetail(m_Company.HEAD_COMPANY_ID)
    End Sub

    Private Sub grdContacts_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdContacts.ClickCellButton
        ' A button-cell click goes through the same handler as the contact detail button, with the
        ' clicked row made the grid's active row beforehand.
        grdContacts.ActiveRow = e.Cell.Row
        btnContactDetail_Click(sender, e)
    End Sub

    Private Sub grdContacts_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdContacts.InitializeLayout
        GridSettingsColors(grdContacts, True)
        ' Each call names the data field, its caption, width and position; the contact grid sets
        ' up these four fields at positions 0 to 3.
        GridSettingsColumns(grdContacts, "Kontakt", "Kontakt", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdContacts, "PHONE_MOBILE", "Mobitel", 90, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdContacts, "EMAIL", "E-mail", 140, 2, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdContacts, "Pozicija", "Pozicija", 90, 3, Infragistics.Win.HAlign.Left, Nothing)
    End Sub

    Private Sub grdItems_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        GridSettingsColors(grdItems, True)
        ' Only the NAME field is set up, captioned Grupa at position 0.
        GridSettingsColumns(grdItems, "NAME", "Grupa", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
    End Sub

End Class
