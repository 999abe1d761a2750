' Pushes the current membership card to access hardware and lets the user capture a contact photo
' from a terminal. TerminalRefresh takes one of two paths, chosen by the ISAPI_IS_ACTIVE setting.
' With it set, the card is sent to each configured terminal and the results are gathered into one
' message. Otherwise, the card is synced to an external sale database and, if configured, to a
' remote membership API, and the card's validity date is then updated locally. Both methods read
' terminal rows from G_MEMBERSHIP_TERMINALS and the card from m_ClanskaIskaznica.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.IO
Imports Newtonsoft.Json.Linq
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography

Partial Public Class frm_MEM_ClanskaIskaznicaZaduzenja
    Inherits System.Windows.Forms.Form

    Public Async Sub TerminalRefresh(Optional bShowMessage As Boolean = False)


        If G_Postavke_DB.ISAPI_IS_ACTIVE = True Then
            Dim sMessage As String = ""
            Dim sError_ As String = ""
            Dim bSucces As Boolean = True

            Try
                Dim iT As Integer

                If G_MEMBERSHIP_TERMINALS.Rows.Count > 0 Then
                    ' The credentials are read for each terminal row inside the loop.
                    Dim sUSERNAME_ As String = GetValue(G_MEMBERSHIP_TERMINALS.Rows(iT), "MT_USERNAME")
                    Dim sPASSWORD_ As String = GetValue(G_MEMBERSHIP_TERMINALS.Rows(iT), "MT_PASSWORD")

                    For iT = 0 To G_MEMBERSHIP_TERMINALS.Rows.Count - 1
                        Dim sIPaddress As String = GetValue(G_MEMBERSHIP_TERMINALS.Rows(iT), "MT_IP")
                        sUSERNAME_ = GetValue(G_MEMBERSHIP_TERMINALS.Rows(iT), "MT_USERNAME")
                        sPASSWORD_ = GetValue(G_MEMBERSHIP_TERMINALS.Rows(iT), "MT_PASSWORD")

                        ' Addresses of six characters or fewer are skipped silently and add
                        ' nothing to the message.
                        If sIPaddress.Length > 6 Then
                            If IsNumeric(sIPaddress(0)) = False Then sIPaddress = sIPaddress.Substring(1)

                            _oISAPI = New cls_ISAPI_FARE_FINGERPRINT(sIPaddress, sUSERNAME_, sPASSWORD_)

                            ' An empty string from the terminal call means success; any other text
                            ' is treated as that terminal's error.
                            sError_ = Await _oISAPI.USER_CreateOnTterminal(m_ClanskaIskaznica, bShowMessage)
                            sMessage += vbNewLine
                            If sError_ = "" Then
                                sMessage += sIPaddress + " - OK"
                            Else
                                sMessage += sIPaddress + " - GREŠKA - " + sError_
                                ' A single failing terminal switches the summary box to the error
                                ' icon, even if the other terminals succeeded.
                                bSucces = False
                            End If
                            sMessage = sMessage.Trim
                        End If
                    Next

                    ' With bShowMessage False, per-terminal results are collected but never shown.
                    If bShowMessage = True Then
                        If bSucces = True Then
                            MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        Else
            Dim bSync As Boolean = False
            Dim iSaleID As Integer

            Try
                Dim oDAL As New DAL_DB_CLANARINE(G_Postavke_LOCAL.EXTERNAL_SN_SNACK_DB_PATH)
                ' The returned sale ID decides whether the local update below runs; if this call
                ' throws, iSaleID stays 0.
                iSaleID = oDAL.FENSAVO_TELRAVO_SINC_SALE(m_ClanskaIskaznica.IDENTIFICATION, m_ClanskaIskaznica.IS_ACTIVE, m_ClanskaIskaznica.DATE_VALIDITY, m_ClanskaIskaznica.TYPE_ID, m_ClanskaIskaznica.TYPE)
            Catch ex As Exception
                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                ' An empty setting skips the remote call, so bSync stays False.
                If G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA <> "" Then
                    Dim oAPI As New cls_API_MEMPERSKIP_RENVORIA()
                    Dim oSync As New API_RENVORIA_SYNC()
                    oSync.user = New API_RENVORIA_user()
                    oSync.user.externalIdentifier = m_ClanskaIskaznica.ID.ToString()
                    oSync.user.externalCardNumber = m_ClanskaIskaznica.IDENTIFICATION
                    oSync.user.isActive = m_ClanskaIskaznica.IS_ACTIVE
                    oSync.user.name = m_ClanskaIskaznica.ContactName
                    oSync.user.phone = m_ClanskaIskaznica.CONTACT_MOBILE

                    Dim oMembership As New API_DULR_memberships()
                    ' Expiry is sent as seconds since the Unix epoch, formatted from a Double. For
                    ' example, a validity of 1970-01-02 00:00 gives "86400".
                    oMembership.expDate = (m_ClanskaIskaznica.DATE_VALIDITY - New DateTime(1970, 1, 1, 0, 0, 0, 0)).TotalSeconds.ToString()
                    ' If the sale sync failed, this is sent as "0".
                    oMembership.externalSaleID = iSaleID.ToString()
                    oMembership.membershipType = m_ClanskaIskaznica.TYPE_ID.ToString()
                    oMembership.userExternalId = m_ClanskaIskaznica.ID.ToString()

                    oSync.membership = New List(Of API_DULR_memberships)
                    oSync.membership.Add(oMembership)

                    bSync = oAPI.SINC_Membership(oSync, True)
                End If

                ' The card is only updated and reloaded when the sale sync returned a positive ID;
                ' bSync records whether the remote sync also succeeded.
                If iSaleID > 0 Then
                    m_ClanskaIskaznica.UpdateDateValidity_SYNC(m_ClanskaIskaznica.DATE_VALIDITY, bSync)
                    LoadClanskaIskaznica(m_ClanskaIskaznica)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, SetControlStatic("Greška", "BASE_ERROR", False), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub



    Private Async Sub btnImageCapture_HICVISION_Click(sender As Object, e As EventArgs) Handles btnImageCapture_HICVISION.Click
        Try
            ' The image is stored against the contact, so capture is refused until a contact is
            ' chosen.
            If m_ClanskaIskaznica.CONTACT_ID.Equals(Nothing) Then
                MessageBox.Show("Nije unesen kontakt!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnListContacts.Focus()

            Else
                For i As Integer = 0 To G_MEMBERSHIP_TERMINALS.Rows.Count - 1
                    ' Only the first terminal flagged for face capture is used.
                    If GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IS_CAPTURE_FACE") Then
                        Dim sIPaddress As String = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_IP")
                        Dim sUserName As String = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_USERNAME")
                        Dim sUserPass As String = GetValue(G_MEMBERSHIP_TERMINALS.Rows(i), "MT_PASSWORD")

                        Dim oISAPI = New cls_ISAPI_FARE_FINGERPRINT(sIPaddress, sUserName, sUserPass)
                        Dim img As Image = Await oISAPI.GetPictureFromTerminal()

                        If img Is Nothing = False Then
                            ' The image is copied into a new Bitmap and encoded as JPEG into
                            ' memory, and those bytes are saved to the contact record.
                            Using bmp As New Bitmap(img), setbmp As New MemoryStream()
                            bmp.Save(setbmp, System.Drawing.Imaging.ImageFormat.Jpeg)

                            Dim oBase = New DAL_DB_BASE_MODUL(G_ConString)
                            oBase.BASE_UpdateContactImage(m_ClanskaIskaznica.CONTACT_ID, setbmp.ToArray)
                            End Using
                            ' The form shows the image as received, not the JPEG-encoded copy.
                            PictureBoxMAIN.Image = img

                        End If
                        ' The method returns after the first flagged terminal even when no image
                        ' came back, so the "no terminal" message below appears only when no row
                        ' has the flag.
                        Exit Sub
                    End If
                Next
                MessageBox.Show("Ni na jednom terminalu nije postavljena opcija preuzimanja slike!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

End Class
