' Drives the contact part of the seller-order list filter and the per-row look of the order grid.
' Ticking the contact checkbox shows its panel and, once the form has loaded, opens a contact
' picker whose choice is written into the shared m_Filter and mirrored in the contact and company
' labels. While the grid loads each row, overdue unfinished orders get a red status icon and rows
' take their status colour. A toggle flag switches the grid's filter row on or off, and switching
' it off also clears every column filter.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global

Partial Public Class frm_FIN_SellerOrderList_Administration
    Inherits System.Windows.Forms.Form

    Private Sub cbKontakt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKontakt.CheckedChanged
        panKontakt.Visible = cbKontakt.Checked
        ' The m_FORM_LOADED check keeps the picker from opening while the checkbox is being set
        ' during form initialisation.
        If cbKontakt.Checked And m_FORM_LOADED Then btnListContacts_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
        Try
            Dim m_Frm As frm_BASE_ContactList
            ' With the company filter ticked, the picker opens limited to that company; otherwise
            ' 0 and an empty name open it without a company.
            If cbCompany.Checked Then
                m_Frm = New frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)
            Else
                m_Frm = New frm_BASE_ContactList(0, "", True)
            End If

            ' Only an OK result overwrites the filter, and it sets both contact and company, so
            ' the company filter follows the chosen contact.
            If (m_Frm.ShowDialog = DialogResult.OK) Then
                m_Filter.ContactName = m_Frm.CHOSED_CONTACT_NAME
                lblContact.Text = m_Frm.CHOSED_CONTACT_NAME
                m_Filter.ContactID = m_Frm.CHOSED_CONTACT_ID
                m_Filter.CompanyName = m_Frm.CHOSED_COMPANY_NAME
                lblCompany.Text = m_Frm.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = m_Frm.CHOSED_COMPANY_ID


            End If
            m_Frm.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub lblContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblContact.Click
        Try
            ShowContactDetail(m_Filter.ContactID, 2, False)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub pan1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pan1.Paint

    End Sub

    Private Sub grdItems_InitializeRow(sender As Object, e As InitializeRowEventArgs) Handles grdItems.InitializeRow
        Try
            Dim DATE_BUF As Date = GetValue(e.Row, "SO_DATE_PLANED_FINISH")

            ' Date.MinValue means no planned finish date. Because And does not short-circuit,
            ' SOS_IS_FINAL is read even for such rows.
            If Not DATE_BUF.Equals(Date.MinValue) And Not e.Row.Cells("SOS_IS_FINAL").Value Then
                ' For example, a non-final order due yesterday gets the red icon, while one due
                ' tomorrow keeps its icon.
                If DATE_BUF < Now() Then
                    e.Row.Cells("StatusIco").Value = My.Resources.LGH_RED
                End If
            End If

            Dim color_buf As Integer = GetValue(e.Row, "SOS_COLOR")
            ' Both -1 and 0 mean no status colour. Any other value is read as a packed ARGB
            ' integer.
            If Not color_buf = -1 And Not color_buf = 0 Then
                e.Row.Appearance.BackColor = Color.FromArgb(color_buf)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' The flag holds the current state, and SetFilterGrid applies it to the button image and
        ' the grid.
        m_LIST_COLUMN_FILTER_ACTIVE = Not m_LIST_COLUMN_FILTER_ACTIVE
        SetFilterGrid()
    End Sub

    Public Sub SetFilterGrid()
        Try
            If m_LIST_COLUMN_FILTER_ACTIVE Then
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
                ' A filter row appears under the headers. Typed text matches with Contains by
                ' default, and each row has its own clear button.
                grdItems.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
                grdItems.DisplayLayout.Override.FilterClearButtonLocation = Infragistics.Win.UltraWinGrid.FilterClearButtonLocation.Row
            Else
                btnFilter.Appearance.Image = My.Resources.BTN_FILTER
                grdItems.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False

                Dim band As UltraGridBand
                Dim bandEnum As Infragistics.Win.UltraWinGrid.BandEnumerator

                ' Every band's column filters are cleared so rows hidden by an earlier filter show
                ' again once filtering is turned off.
                bandEnum = grdItems.DisplayLayout.Bands.GetEnumerator()
                While bandEnum.MoveNext()
                    band = bandEnum.Current
                    band.ColumnFilters.ClearAllFilters()
                End While

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
