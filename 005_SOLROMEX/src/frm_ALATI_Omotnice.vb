' Asks the user which source the envelope recipients come from, opens that source's picker, and
' passes the picked rows to LoadItemsToAdd with a source code from 1 to 4. Companies, groups and
' contacts use one picker each. Campaigns go through three modal dialogs in turn: the campaign
' list, a database fetch of the picked campaign, and its contact list. Each dialog is made, shown
' and disposed inside its own branch, so no state is kept between clicks. Only the global
' logged-in user is read, to filter the campaigns.
Imports DRATATO
''' <summary>
''' Overrides only the add handler of the DRATATO envelope form, so recipients can come from
''' four sources.
''' </summary>
Public Class frm_ALATI_Omotnice
    ''' <summary>
    ''' Rows are added only when the picker returns OK with at least one row. A cancel, an empty
    ''' pick, or an OptionChosed outside 1 to 4 changes nothing.
    ''' </summary>
    Protected Overrides Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim fobj As New frm_ALATI_ChoseOption
            If fobj.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' The branches run in the order 1, 4, 2, 3. The branch number is the second
                ' argument passed to LoadItemsToAdd.
                If fobj.OptionChosed = 1 Then
                    Dim ffCompanies As New frm_BASE_CompanyList(3, True, True)  'company contacts

                    If ffCompanies.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If ffCompanies.CHOSED_ROWS.Count > 0 Then
                            LoadItemsToAdd(ffCompanies.CHOSED_ROWS, 1)
                        End If
                    End If
                    ffCompanies.Dispose()

                ElseIf fobj.OptionChosed = 4 Then

                    Dim ffGrupa As New frm_IZV_BASE_Grupa_CompanyContacts_2(True)

                    If ffGrupa.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If ffGrupa.CHOSED_ROWS.Count > 0 Then
                            If ffGrupa.CHOSED_ROWS.Count > 0 Then
                                LoadItemsToAdd(ffGrupa.CHOSED_ROWS, 4)
                            End If
                        End If
                    End If
                    ffGrupa.Dispose()

                ElseIf fobj.OptionChosed = 2 Then   'contacts

                    Dim ffContacts As New frm_BASE_ContactList(True, True)

                    If ffContacts.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If ffContacts.CHOSED_ROWS.Count > 0 Then
                            LoadItemsToAdd(ffContacts.CHOSED_ROWS, 2)
                        End If
                    End If
                    ffContacts.Dispose()

                ElseIf fobj.OptionChosed = 3 Then   'campaigns
                    Dim fltr As New DRATATO.BASE_FILTER

                    ' The campaign list shows only what matches the logged-in user's ID and the
                    ' name FIRST_NAME, a space, LAST_NAME. INDEX is set to 0.
                    fltr.KorisnikID = DRATATO.mod_Global.G_Korisnik_Logged.ID
                    fltr.Korisnik = DRATATO.mod_Global.G_Korisnik_Logged.FIRST_NAME & " " & DRATATO.mod_Global.G_Korisnik_Logged.LAST_NAME
                    fltr.INDEX = 0

                    Dim ffCampaigns As New frm_CAMP_CampaignsList(fltr, True)

                    If ffCampaigns.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The active row in grdStavke is the chosen campaign. If there is no
                        ' active row, the branch does nothing more.
                        If Not ffCampaigns.grdStavke.ActiveRow Is Nothing Then

                            Dim fff As New frm_BASE_DB_Get
                            ' Action 402 loads the campaign by its CMP_ID. The result is judged by
                            ' isOK rather than by ShowDialog, and ResObj then feeds LoadCampaign.
                            fff.SetAction(402, ffCampaigns.grdStavke.ActiveRow.Cells("CMP_ID").Value)
                            fff.ShowDialog()
                            If fff.isOK = True Then
                                Dim fcampContact As New frm_CAMP_CampaignItemList
                                fcampContact.LoadCampaign(fff.ResObj)
                                fcampContact.ShowDialog()
                                ' How the item list was closed is not checked. Its currently
                                ' selected grdCampaignContacts rows are added with code 3.
                                If fcampContact.grdCampaignContacts.Selected.Rows.Count > 0 Then
                                    LoadItemsToAdd(fcampContact.grdCampaignContacts.Selected.Rows, 3)
                                End If
                                fcampContact.Dispose()
                            Else
                                ' On a failed fetch, m_bw_ErrMess is shown and the contact list is
                                ' never opened.
                                MessageBox.Show(fff.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

                            End If
                            fff.Dispose()
                        End If
                    End If
                    ffCampaigns.Dispose()
                End If


            End If
            fobj.Dispose()
        Catch ex As Exception
            ' Exceptions from any dialog or from LoadItemsToAdd end up here, and only their
            ' message is shown.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
