' Builds the filter for an item report by letting the user pick values from list dialogs, storing
' each choice in the shared m_Filter object and in a label beside its picker. Each filter has a
' checkbox that shows or hides its panel. Most checkboxes also open the matching picker at once,
' but only once m_FORM_LOADED is true. A picker writes into m_Filter only after its dialog returns
' OK, and most also require a positive id or an active grid row. Other handlers toggle grid row
' filtering, expand or collapse grid rows, and open detail views for the chosen company, article
' or contact.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.Mod_Main
Imports DRATATO.mod_UltraGridTools
Imports DRATATO.mod_Global

Partial Public Class frm_IZV_FIN_BILL_ARTIKLI_POJEDINACNI
    Inherits System.Windows.Forms.Form

    'Global variables

#Region "BUTTONS FOR FILTERING"
    ''' <summary>
    ''' Opens the article list in selection mode and reads the choice straight from that list's grid
    ''' active row. ART_NAZIV fills both m_Filter.ARTIKL and the label, and ART_ID becomes
    ''' m_Filter.ARTIKL_ID. Cancelling, or OK with no active row, leaves the earlier filter values
    ''' untouched.
    ''' </summary>
    Private Sub btnListArtikli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListArtikli.Click
        Try
            Dim L = New frm_FIN_ArticleList(True)
            If L.ShowDialog = Windows.Forms.DialogResult.OK Then
                If L.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.ARTIKL = GetValue(L.grdItems.ActiveRow, "ART_NAZIV")
                    lblArtikl.Text = GetValue(L.grdItems.ActiveRow, "ART_NAZIV")
                    m_Filter.ARTIKL_ID = GetValue(L.grdItems.ActiveRow, "ART_ID")
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the article picker's pattern, but only the group id goes into m_Filter; the group
    ''' name is shown in the label alone.
    ''' </summary>
    Private Sub btnListGrupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListGrupe.Click
        Try
            Dim L = New frm_FIN_ArtikalGrupaLista(True)
            If L.ShowDialog = Windows.Forms.DialogResult.OK Then
                If L.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.GROUP_ID = GetValue(L.grdItems.ActiveRow, "AG_ID")
                    lblGrupa.Text = GetValue(L.grdItems.ActiveRow, "AG_NAME")
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The panel always follows the box. The picker opens only when the box is checked while
    ''' m_FORM_LOADED is true, so setting the box while it is false toggles the panel without a
    ''' dialog. Unchecking hides the panel but leaves m_Filter.ARTIKL and ARTIKL_ID as they were.
    ''' </summary>
    Private Sub cbArtikal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbArtikal.CheckedChanged
        panArtical.Visible = cbArtikal.Checked
        If cbArtikal.Checked And m_FORM_LOADED Then
            btnListArtikli_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub cbGrupaArtikala_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrupaArtikala.CheckedChanged
        panGroup.Visible = cbGrupaArtikala.Checked
        If cbGrupaArtikala.Checked And m_FORM_LOADED Then
            Me.btnListGrupe_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' The year and date filters have no picker; their boxes only show or hide the input controls.
    ''' </summary>
    Private Sub cbGodina_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGodina.CheckedChanged
        cmbYear.Visible = cbGodina.Checked
    End Sub
    Private Sub cbDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDate.CheckedChanged
        panDate.Visible = cbDate.Checked
    End Sub
    ''' <summary>
    ''' A returned id of zero or less counts as no choice, so m_Filter keeps its previous company
    ''' after such an OK.
    ''' </summary>
    Private Sub btnListComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListComp.Click
        Try
            Dim L = New DRATATO.frm_BASE_CompanyList(1, True, False)
            If L.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If L.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName = L.CHOSED_COMPANY_NAME
                    lblCompany.Text = L.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID = L.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same show-then-pick pattern as the article box, with the picker guarded by m_FORM_LOADED.
    ''' </summary>
    Private Sub cbCompanyKupac_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompany.CheckedChanged
        panCompanyKupac.Visible = cbCompany.Checked
        If cbCompany.Checked And m_FORM_LOADED Then btnListComp_Click(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Passes whatever CompanyID m_Filter holds at the moment, whether it came from this picker or
    ''' from the contact picker.
    ''' </summary>
    Private Sub lblCompanyKupac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click

        DRATATO.mod_Functions.ShowCompanyDetail(m_Filter.CompanyID)

    End Sub

    ''' <summary>
    ''' Uses the id stored by the article picker, with 0 as the second argument.
    ''' </summary>
    Private Sub lblArtikl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblArtikl.Click

        ELTAREN.mod_Functions.ShowArticalDetail(m_Filter.ARTIKL_ID, 0)

    End Sub
    ''' <summary>
    ''' Only a positive payment type id updates the filter. The label is then read back from
    ''' m_Filter.PAYMENT_TYPE, so it shows the name just stored.
    ''' </summary>
    Private Sub btnListNacinPlacanja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListNacinPlacanja.Click
        Try
            Dim L = New DRATATO.frm_BASE_PaymentTypeista(True, False, False, False, False)
            If L.ShowDialog = Windows.Forms.DialogResult.OK Then
                If L.CHOSED_PT_ID > 0 Then
                    m_Filter.PAYMENT_TYPE_ID = L.CHOSED_PT_ID
                    m_Filter.PAYMENT_TYPE = L.CHOSED_PT_NAME
                    lblNacinPlacanja.Text = m_Filter.PAYMENT_TYPE
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub cbNacinPlacanja_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbNacinPlacanja.CheckedChanged
        panNacinPlacanja.Visible = cbNacinPlacanja.Checked
        If cbNacinPlacanja.Checked And m_FORM_LOADED Then btnListNacinPlacanja_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Passing True collapses child rows at every level of the grid's band hierarchy, not just the
    ''' top-level rows; the expand button below does the same in reverse.
    ''' </summary>
    Private Sub btnColapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColapse.Click
        Try
            grdItems.Rows.CollapseAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        Try
            grdItems.Rows.ExpandAll(True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Each click flips FILTER_ACTIVE. When it becomes true, the button shows the cancel icon and
    ''' the grid gets a filter row whose default operator is Contains. When it becomes false, row
    ''' filtering is turned off and every band's column filters are cleared, so rows hidden by
    ''' earlier filter entries reappear.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Try
            FILTER_ACTIVE = Not FILTER_ACTIVE
            If FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                Dim B As UltraGridBand
                For Each B In grdItems.DisplayLayout.Bands
                    B.ColumnFilters.ClearAllFilters()
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the other filter boxes: the panel follows the box and the picker opens only
    ''' after m_FORM_LOADED is set.
    ''' </summary>
    Private Sub cbDokument_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDokument.CheckedChanged
        panDocument.Visible = cbDokument.Checked
        If cbDokument.Checked And m_FORM_LOADED Then btnDocumentList_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Opens frm_ITEM_LIST with the same argument layout as the upper-group picker below but
    ''' different second and third arguments. Only an OK result with a positive CHOSED_ID updates
    ''' the document filter and its label.
    ''' </summary>
    Private Sub btnDocumentList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentList.Click
        Try
            Dim L = New frm_ITEM_LIST(True, 1, False, 550, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If L.ShowDialog = Windows.Forms.DialogResult.OK Then
                If L.CHOSED_ID > 0 Then
                    m_Filter.DOKUMENT_ID = L.CHOSED_ID
                    m_Filter.DOKUMENT = L.CHOSED_NAME
                    lblDocument.Text = L.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike most pickers, any OK result is copied into m_Filter and the label without checking
    ''' the returned id. The dialog is disposed once it has closed.
    ''' </summary>
    Private Sub btnListNU_Click(sender As Object, e As EventArgs) Handles btnListNU.Click
        Try
            Dim fn As New frm_FIS_NaplatniUredjajLista(True, Nothing)
            If fn.ShowDialog = DialogResult.OK Then
                LBLNU.Text = fn.CHOSED_OZNAKA_NU

                m_Filter.NAPLATNI_UREDJAJ_ID = fn.CHOSED_NU_ID
                m_Filter.NAPLATNI_UREDJAJ = fn.CHOSED_OZNAKA_NU

            End If
            fn.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub btnListaPoslovniProstori_Click(sender As Object, e As EventArgs) Handles btnListaPoslovniProstori.Click
        Try
            Dim L = New frm_FIS_PoslovniProstorLista(True)
            If L.ShowDialog = Windows.Forms.DialogResult.OK Then
                If L.CHOSED_ID > 0 Then
                    m_Filter.POSLOVNI_PROSTOR_ID = L.CHOSED_ID
                    m_Filter.POSLOVNI_PROSTOR = L.CHOSED_NAME
                    lblPoslovniProstor.Text = L.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The business-space box only toggles its panel; the picker runs from its button alone.
    ''' </summary>
    Private Sub cbPoslovniProstor_CheckedChanged(sender As Object, e As EventArgs) Handles cbPoslovniProstor.CheckedChanged
        panPoslovniProstor.Visible = cbPoslovniProstor.Checked

    End Sub
    Private Sub cbNU_CheckedChanged(sender As Object, e As EventArgs) Handles cbNU.CheckedChanged
        panNU.Visible = cbNU.Checked
        If cbNU.Checked And m_FORM_LOADED Then btnListNU_Click(Nothing, Nothing)
    End Sub

#End Region

#Region "Kontakt"

    Private Sub cbKontakt_CheckedChanged(sender As Object, e As EventArgs) Handles cbKontakt.CheckedChanged
        panKontakt.Visible = cbKontakt.Checked
        If cbKontakt.Checked And m_FORM_LOADED Then btnListContacts_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' When the company box is checked, the contact list opens with the current company id and
    ''' name; otherwise it gets 0 and an empty name. On OK the chosen contact's company also
    ''' replaces the company filter and label, so picking a contact can overwrite a company chosen
    ''' earlier. The dialog is disposed after use.
    ''' </summary>
    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            Dim CNTS As DRATATO.frm_BASE_ContactList
            If cbCompany.Checked() Then
                CNTS = New DRATATO.frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            Else
                CNTS = New DRATATO.frm_BASE_ContactList(0, "", True)
            End If
            If CNTS.ShowDialog() = Windows.Forms.DialogResult.OK Then

                m_Filter.ContactName = CNTS.CHOSED_CONTACT_NAME
                lblContact.Text = CNTS.CHOSED_CONTACT_NAME
                m_Filter.ContactID = CNTS.CHOSED_CONTACT_ID

                m_Filter.CompanyName = CNTS.CHOSED_COMPANY_NAME
                lblCompany.Text = CNTS.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = CNTS.CHOSED_COMPANY_ID

            End If
            CNTS.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' ContactID is a Guid, and Guid.Empty is treated as no contact, so the detail view opens only
    ''' for a chosen contact.
    ''' </summary>
    Private Sub lblContact_Click(sender As Object, e As EventArgs) Handles lblContact.Click
        Try
            If Not m_Filter.ContactID.Equals(Guid.Empty) Then
                DRATATO.mod_Functions.ShowContactDetail(m_Filter.ContactID, 2, False)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

#End Region


    Private Sub cbNadGrupa_CheckedChanged(sender As Object, e As EventArgs) Handles cbNadGrupa.CheckedChanged
        panNadGrupa.Visible = cbNadGrupa.Checked
        If cbNadGrupa.Checked And m_FORM_LOADED Then btnListNadGroups_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Treats an active grid row in the list as the sign of a selection, but takes the id and name
    ''' from CHOSED_ID and CHOSED_NAME, storing them as the main group filter.
    ''' </summary>
    Private Sub btnListNadGroups_Click(sender As Object, e As EventArgs) Handles btnListNadGroups.Click
        Try
            Dim L = New frm_ITEM_LIST(True, 4, True, 550, 0, 0, False, False, Nothing, Guid.Empty, "", False, "", False, False)
            If L.ShowDialog = Windows.Forms.DialogResult.OK Then
                If L.grdItems.ActiveRow IsNot Nothing Then
                    m_Filter.GROUP_MAIN_ID = L.CHOSED_ID
                    m_Filter.GROUP_MAIN = L.CHOSED_NAME
                    lblNadGrupa.Text = L.CHOSED_NAME
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "SETTINGS"
    Private Sub btnGridSettings_Click(sender As Object, e As EventArgs) Handles btnGridSettings.Click
    End Sub
#End Region

    ''' <summary>
    ''' Uses the same company list as btnListComp but writes to the separate _Uvoznik fields, so the
    ''' two company filters do not affect each other.
    ''' </summary>
    Private Sub btnListCompUvoznik_Click(sender As Object, e As EventArgs) Handles btnListCompUvoznik.Click
        Try
            Dim L = New DRATATO.frm_BASE_CompanyList(1, True, False)
            If L.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If L.CHOSED_COMPANY_ID > 0 Then
                    m_Filter.CompanyName_Uvoznik = L.CHOSED_COMPANY_NAME
                    lblCompanyUvoznik.Text = L.CHOSED_COMPANY_NAME
                    m_Filter.CompanyID_Uvoznik = L.CHOSED_COMPANY_ID
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like the business-space box, this only toggles its panel; the importer picker runs from its
    ''' button alone.
    ''' </summary>
    Private Sub cbCompanyUvoznik_CheckedChanged(sender As Object, e As EventArgs) Handles cbCompanyUvoznik.CheckedChanged
        panCompanyUvoznik.Visible = cbCompanyUvoznik.Checked

    End Sub
End Class
