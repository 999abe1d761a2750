' Holds the values shared across the campaign module and opens the detail view for one campaign.
' ShowCampaignDetail runs its checks in order: module licence, then a non-zero ID, then a modal
' fetch form driven by a BW action code, then the user's view right on the returned campaign. Only
' after all of these pass does it show the detail form. Failures at any step end in a message box.
Imports DRATATO

Public Module mod_Global

    Public G_CampaignStatuses As DataTable

    Public Enum DialogMode
        Edit = 1
        Show = 2
        Insert = 3
        Delete = 4
    End Enum

    ''' <summary>
    ''' Members without an explicit value take the previous value plus one, so CAMP_GroupMail is
    ''' 401, CAMP_GET_by_ID is 402 and CAMP_FILTER is 425, while 403, 409 to 413 and 418 to 419 stay
    ''' unused.
    ''' </summary>
    Enum BW
        CAMP_CampaignsList = 400
        CAMP_GroupMail
        CAMP_GET_by_ID
        CAMP_INSERT_ITEMS = 404
        CAMP_UPDATE_ITEM
        CAMP_GET_ITEM_BY_ID
        CAMP_GET_ITEM_HISTORY
        CAMP_DELETE_ITEM

        CAMP_NOTE_UPDATE = 414

        CAMP_INSERT = 415
        CAMP_UPDATE
        CAMP_DELETE

        CAMP_USERS_ALL = 420
        CAMP_USER_INSERT
        CAMP_USER_UPDATE
        CAMP_USER_DELETE
        CAMP_USER_GET_BY_ID

        CAMP_FILTER
    End Enum

    Public Enum Opcije_Kampanje
        FIRME = 1
        KONTAKTI
        KAMPANJE
        GRUPE
        IZLAZ
    End Enum

    Public Sub ShowCampaignDetail(ByVal iID As Integer)
        Try

            If Not G_LicenceStruct.IS_Campaigns_Registered Then
                MessageBox.Show("Nelicencirani modul!" & vbCrLf & "Modul za kampanja nije licenciran.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'MODULE NOT LICENCED
                Exit Sub
            End If

            ' An ID of 0 is treated as no campaign and returns silently, and this is checked only
            ' after the licence check.
            If iID = 0 Then Exit Sub

            Dim frmGET_Campaign As New frm_BASE_DB_Get
            ' The fetch form gets the action code and ID before ShowDialog, and its isOK, ResObj
            ' and m_bw_ErrMess are read only after it closes.
            frmGET_Campaign.SetAction(BW.CAMP_GET_by_ID, iID)
            frmGET_Campaign.ShowDialog()
            If frmGET_Campaign.isOK Then
                ' DirectCast expects a CAMP_Campaign here, and any other type throws and ends in
                ' the Catch below.
                Dim NewCampaignItem As CAMP_Campaign = DirectCast(frmGET_Campaign.ResObj, CAMP_Campaign)
                If NewCampaignItem.CanUserLoggedView() Then
                    Dim frmDetail As New frm_CAMP_Campaign
                    frmDetail.LoadData(NewCampaignItem)
                    frmDetail.ShowDialog()
                    frmDetail.Dispose()
                Else
                    MessageBox.Show("Logirani korisnik nema prava pregleda kampanje!" & vbCrLf & "Javite se odgovornom korisniku kampanje za dodjeljivanje istih.", "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    'NOTE YOU CANNOT VIEW CAMPAIGN BECOUSE YOU ARE NOT USER OF CAMPAIGN.
                End If
            Else
                MessageBox.Show(frmGET_Campaign.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' This call sits inside the Try, so an exception earlier in the block skips it.
            frmGET_Campaign.Dispose()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Module
