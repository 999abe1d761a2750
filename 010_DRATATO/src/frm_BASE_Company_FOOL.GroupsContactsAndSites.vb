' Edits the partner's group links, contacts and sites on the partner card. Each change goes
' through a new DAL_DB_BASE_MODUL and is followed by a reload of the affected grid for
' m_Company.Company_ID. Sites are company records of their own: LoadSites reads them through
' BASE_COMPANY_GetSites_ByCompanyID, deleting one calls DeleteCompany, and adding one opens the
' site card in create mode with this partner prefilled as head company. Opening a site goes
' through ShowCompanyDetail, and a result other than Nothing triggers a reload of the site grid.
' The group and contact handlers behave as on the site card.
Partial Public Class frm_BASE_Company_FOOL

    ' The partner's groups, contacts and sites (podružnice) on the card.

    Private Sub btnGroupAdd_Click(sender As Object, e As EventArgs) Handles btnGroupAdd.Click
        Try
            ' Without a positive Company_ID there is no stored partner to link a group to, so the
            ' click does nothing.
            If m_Company.Company_ID <= 0 Then Exit Sub
            Dim frm As New frm_BASE_GrupaLista(True)
            ' The link is written only when the picker closes with OK and a positive group ID; in
            ' every other case the picker is just disposed.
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
            ' Deletes by the ID column of the active row, then reloads the list from the database
            ' instead of removing the row locally.
            DL.BASE_COMPANYBUSSINES_Delete(CInt(GetValue(grdItems.ActiveRow, "ID")))
            grdItems.DataSource = DL.BASE_BUSSINES_GetByCompanyID(m_Company.Company_ID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnContactDelete_Click(sender As Object, e As EventArgs) Handles btnContactDelete.Click
        Try
            If grdContacts.ActiveRow Is Nothing Then Exit Sub
            ' Any answer but Yes, including closing the box, leaves the contact in place.
            If MessageBox.Show("Obrisati kontakt " & CStr(GetValue(grdContacts.ActiveRow, "Kontakt")) & "?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            ' Contact keys are Guids, unlike the integer keys of group rows, so the ID cell is
            ' cast to Guid.
            DL.BASE_DeleteContact(CType(GetValue(grdContacts.ActiveRow, "ID"), Guid))
            grdContacts.DataSource = DL.BASE_Contacts_GetByCompanyID(m_Company.Company_ID)
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnSiteDelete_Click(sender As Object, e As EventArgs) Handles btnSiteDelete.Click
        Try
            If grdCompanys.ActiveRow Is Nothing Then Exit Sub
            ' The prompt names the site by its CompanyName column, and only Yes goes on to delete.
            If MessageBox.Show("Obrisati podružnicu " & CStr(GetValue(grdCompanys.ActiveRow, "CompanyName")) & "?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim DL As New DAL_DB_BASE_MODUL(G_ConString)
            ' The site is removed as a whole company record by its COMPANY_ID, not just unlinked
            ' from this partner, and the site list is then read again.
            DL.DeleteCompany(CInt(GetValue(grdCompanys.ActiveRow, "COMPANY_ID")))
            LoadSites()
        Catch ex As Exception
            ' Delete errors are passed through GetErrorMessage and shown as information.
            MessageBox.Show(GetErrorMessage(ex.Message), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>A new site of this partner on the site card, as its head company.</summary>
    Private Sub btnSiteAdd_Click(sender As Object, e As EventArgs) Handles btnSiteAdd.Click
        Try
            ' A new site takes this partner's ID as its head company, so the partner must already
            ' have a positive Company_ID.
            If m_Company.Company_ID <= 0 Then Exit Sub
            Dim frm As New frm_BASE_CompanySite_FOOL
            ' SetMode must come first: in create mode it replaces frm.m_Company with a new
            ' BASE_Company, so head-company values set before it would be lost.
            frm.SetMode(G_enumFormMode.CREATE_NEW_RECORD)
            frm.m_Company.HEAD_COMPANY_ID = m_Company.Company_ID
            frm.m_Company.HeadCompanyName = m_Company.CompanyName
            ' The link label is set directly because LoadData, which otherwise fills it from
            ' HeadCompanyName, is not called on this path.
            frm.lblCompanyMain.Text = m_Company.CompanyName
            frm.ShowDialog()
            ' The site list is reread only when the site card reports IsChanged, so a cancelled
            ' dialog causes no database read.
            If frm.IsChanged Then LoadSites()
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSiteDetail_Click(sender As Object, e As EventArgs) Handles btnSiteDetail.Click
        If grdCompanys.ActiveRow Is Nothing Then Exit Sub
        ' A result other than Nothing from ShowCompanyDetail is the cue to reread the site list.
        If ShowCompanyDetail(CInt(GetValue(grdCompanys.ActiveRow, "COMPANY_ID"))) IsNot Nothing Then LoadSites()
    End Sub

    Private Sub LoadSites()
        ' Without a company, or with an ID of 0 or less, there is nothing to look up and the grid
        ' keeps its current data.
        If m_Company Is Nothing OrElse m_Company.Company_ID <= 0 Then Exit Sub
        ' The partner's ID is passed as the ID of a new BASE_FILTER.
        grdCompanys.DataSource = New DAL_DB_BASE_MODUL(G_ConString).BASE_COMPANY_GetSites_ByCompanyID(New BASE_FILTER With {.ID = m_Company.Company_ID})
    End Sub

    ''' <summary>A button cell opens the site or the contact of its row.</summary>
    Private Sub grdCompanys_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdCompanys.ClickCellButton
        ' Uses the clicked cell's row directly, without making it active, unlike the contact grid
        ' below.
        If ShowCompanyDetail(CInt(GetValue(e.Cell.Row, "COMPANY_ID"))) IsNot Nothing Then LoadSites()
    End Sub

    Private Sub grdContacts_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdContacts.ClickCellButton
        ' A button-cell click goes through the contact detail handler, with the clicked row made
        ' active first.
        grdContacts.ActiveRow = e.Cell.Row
        btnContactDetail_Click(sender, e)
    End Sub

    Private Sub grdCompanys_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdCompanys.InitializeLayout
        GridSettingsColors(grdCompanys, True)
        ' The site grid sets up name, street and city at positions 0 to 2, with the given captions
        ' and widths.
        GridSettingsColumns(grdCompanys, "CompanyName", "Naziv", 200, 0, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdCompanys, "ADDRES_STREET", "Adresa", 160, 1, Infragistics.Win.HAlign.Left, Nothing)
        GridSettingsColumns(grdCompanys, "ADDRESS_CITY", "Grad", 110, 2, Infragistics.Win.HAlign.Left, Nothing)
    End Sub

    Private Sub grdContacts_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdContacts.InitializeLayout
        GridSettingsColors(grdContacts, True)
        ' The contact grid sets up the same four fields, captions and widths as on the site card.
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
