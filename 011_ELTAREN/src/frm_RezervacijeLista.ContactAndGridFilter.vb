' Lets the user pick a contact, open the chosen contact's details, color grid rows and turn the
' grid's column filter row on and off. Picking a contact stores its contact and company IDs and
' names in the shared m_Filter and shows the names in the two labels. Clicking the contact label
' then reads m_Filter.ContactID back. The filter button flips m_LIST_COLUMN_FILTER_ACTIVE and
' SetFilterGrid applies that flag to the grid, so the flag must change before the call.
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared

Partial Public Class frm_RezervacijeLista
    Inherits System.Windows.Forms.Form

#Region "PRIVATE PROPERTIES"
#End Region

#Region "FORM PARAMETERS"
#End Region

#Region "CONTACTS "
	'----------------------------------------------------------------------------
	' Procedure : btnListContacts_Click
	'----------------------------------------------------------------------------
	Private Sub btnListContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListContacts.Click
		'ovdje se prikazuje lista kontakata
		Try
			Dim ContactList As DRATATO.frm_BASE_ContactList
			If cbCompany.Checked Then
				ContactList = New DRATATO.frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True) 'prikazuje kontakte vezane uz tvrtu
			Else
				ContactList = New DRATATO.frm_BASE_ContactList(0, "", True) 'ne filtriraj
			End If
			' Only an OK result changes the filter, and the company is taken from the chosen
			' contact, so an earlier company choice is replaced.
			If ContactList.ShowDialog() = Windows.Forms.DialogResult.OK Then
				' odaberi contact
				m_Filter.ContactName = ContactList.CHOSED_CONTACT_NAME
				Me.lblContact.Text = ContactList.CHOSED_CONTACT_NAME
				m_Filter.ContactID = ContactList.CHOSED_CONTACT_ID
				'odaberi company
				m_Filter.CompanyName = ContactList.CHOSED_COMPANY_NAME
				Me.lblCompany.Text = ContactList.CHOSED_COMPANY_NAME
				m_Filter.CompanyID = ContactList.CHOSED_COMPANY_ID
			End If

			ContactList.Dispose()

		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try

	End Sub
#End Region

#Region "LABELS"
	Private Sub lblContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblContact.Click
		Try
			' Uses the ID stored when a contact was last picked in btnListContacts_Click.
			ShowContactDetail(m_Filter.ContactID, 2, False)
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
#End Region

#Region "PANELS"
	Private Sub pan1_Paint(ByVal sender As System.Object, ByVal e As PaintEventArgs) Handles pan1.Paint

	End Sub
#End Region

#Region "GRID"
	Private Sub grdItems_InitializeRow(ByVal sender As Object, e As InitializeRowEventArgs) Handles grdItems.InitializeRow
		Try
			' RRS_HEADER_COLOR is read as an ARGB integer, and -1 or 0 leaves the default color;
			' for example -65536 (&HFFFF0000) gives opaque red. Any error is caught and ignored,
			' so a bad value leaves the row uncolored.
			Dim boja As Integer = CInt(GetValue(e.Row, "RRS_HEADER_COLOR"))
			If boja <> -1 And boja <> 0 Then
				e.Row.Appearance.BackColor = System.Drawing.Color.FromArgb(boja)
			End If

		Catch ex As Exception

		End Try

	End Sub


	''' <summary>
	''' SHOW/HIDE FILTER I USER SE KLIKNE NA BUTON Top FILTER
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
		m_LIST_COLUMN_FILTER_ACTIVE = Not m_LIST_COLUMN_FILTER_ACTIVE
		SetFilterGrid()
	End Sub

	''' <summary>
	''' SET FILTER GRID
	''' </summary>
	''' <remarks></remarks>
	Public Sub SetFilterGrid()
		Try

			If m_LIST_COLUMN_FILTER_ACTIVE Then
				btnFilter.Appearance.Image = My.Resources.BTN_FILTER_CANCEL
				' The value 1 pairs with the 2 used below to switch filtering off.
				grdItems.DisplayLayout.Override.AllowRowFiltering = 1
				grdItems.DisplayLayout.Override.FilterOperatorDefaultValue = 15

				grdItems.DisplayLayout.Override.FilterUIType = FilterUIType.FilterRow
				grdItems.DisplayLayout.Override.FilterClearButtonLocation = FilterClearButtonLocation.RowAndCell
			Else
				btnFilter.Appearance.Image = My.Resources.BTN_FILTER
				grdItems.DisplayLayout.Override.AllowRowFiltering = 2 'DefaultableBoolean.False
				Dim oBand As Infragistics.Win.UltraWinGrid.UltraGridBand
				' Filters are cleared on every band so rows hidden by filter-row entries show
				' again once filtering is off.
				For Each oBand In grdItems.DisplayLayout.Bands
					oBand.ColumnFilters.ClearAllFilters()
				Next
			End If

		Catch ex As Exception

		End Try

	End Sub
#End Region

End Class
