' Lets the user narrow m_Filter by a group and by a contact. Ticking either checkbox shows its
' panel and opens the matching pick dialog at once, unless _LOAD_ACTIV is True. A confirmed pick
' writes the chosen IDs and names into the shared m_Filter and the labels. Unticking only hides
' the panel and leaves m_Filter as it was.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Web
Imports DRATATO.Mod_Main
Imports DRATATO.ModCompFunctionality

Partial Public Class frm_REZERVACIJE_NEW
    Inherits System.Windows.Forms.Form

    Private Sub btnListGrup2_Click(sender As Object, e As EventArgs) Handles btnListGrup2.Click
        Try
            Dim FORM As New DRATATO.frm_BASE_GrupaLista(True, False)
            If FORM.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' This runs only on OK, so a cancelled dialog keeps the previous GROUP_ID_NO and
                ' label.
                m_Filter.GROUP_ID_NO = FORM.CHOSED_GRUPA_ID
                lblGrup2.Text = FORM.CHOSED_GRUPA_NAME
            End If
            FORM.Dispose()
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub cbGroup2_CheckedChanged(sender As Object, e As EventArgs) Handles cbGroup2.CheckedChanged
        panGrupa2.Visible = cbGroup2.Checked
        ' While _LOAD_ACTIV is True, setting the checkbox in code only toggles the panel and opens
        ' no dialog.
        If _LOAD_ACTIV <> True And cbGroup2.Checked = True Then btnListGrup2_Click(Nothing, Nothing)
    End Sub

    Private Sub cbContact_CheckedChanged(sender As Object, e As EventArgs) Handles cbContact.CheckedChanged
        panContact.Visible = cbContact.Checked
        If _LOAD_ACTIV <> True And cbContact.Checked = True Then btnListContacts_Click(Nothing, Nothing)
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The list opens seeded with the company currently held in m_Filter.
            Dim FORMLIST As New DRATATO.frm_BASE_ContactList(m_Filter.CompanyID, m_Filter.CompanyName, True)

            If FORMLIST.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_Filter.ContactName = FORMLIST.CHOSED_CONTACT_NAME
                lblContact.Text = FORMLIST.CHOSED_CONTACT_NAME
                m_Filter.ContactID = FORMLIST.CHOSED_CONTACT_ID
                ' The company is overwritten too, so picking a contact from another company
                ' replaces the earlier company filter.
                m_Filter.CompanyName = FORMLIST.CHOSED_COMPANY_NAME
                m_Filter.CompanyID = FORMLIST.CHOSED_COMPANY_ID
            End If
            FORMLIST.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, DRATATO.mod_Language.SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
