' Handles global events from G_BASE_EVENTS for this main form, plus the Enter key on the password
' box. Most handlers pass the received ID to a shared ELTAREN routine that opens the matching
' detail or CRM view. The reservation-shift and user-evidencija handlers build and show their own
' modal dialogs. The forwarding handlers discard any exception silently, while the two
' dialog-building handlers show the message.
Imports Infragistics.Win
Imports System.Security.Permissions
Imports Infragistics.Win.UltraWinToolbars

Imports DRATATO.TELRAVO_CLIENT_INFO
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports ELTAREN
Imports GALTAREN
Imports SOLROMEX
Imports DRATATO.mod_Global
Imports DRATATO.PRODUCT_DISPLAY
Imports DRATATO.STATUSES
Partial Public Class frm_Main_NEW
    Inherits Form

    ''' <summary>
    ''' Marked Serializable so instances can go through .NET serialization; both members are plain
    ''' strings.
    ''' </summary>
    <Serializable()>
    Public Structure StructLoginInfo
        Public user_name As String
        Public Password As String
    End Structure

    Public Delegate Sub DesktopAlertLinkClickedEventHandler()
    Public Delegate Sub SetActivateForm()
#Region "HOTEL EVENTS"
    Public Sub ShowEvidencijaDetail(iID As Integer) Handles G_BASE_EVENTS.ShowEvidencijaDetail
        ' The Catch is empty, so a failure inside the shared routine produces no message; the
        ' other forwarding handlers follow the same pattern.
        Try
            ELTAREN.mod_Functions.ShowEvidencijaDetail(iID, False)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ShowOfferDetail(iID As Integer) Handles G_BASE_EVENTS.ShowOfferDetail
        Try
            ELTAREN.mod_Functions.ShowOfferDetail(iID)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ShowRezervacijeZaSmjenu(iID As Integer) Handles G_BASE_EVENTS.ShowRezervacijeZaSmjenu
        ' Declared outside the Try so the Catch can dispose a form that was created before the
        ' failure.
        Dim myForm As frm_REZERVACIJE_NEW = Nothing
        Try
            Dim oFilter As New BASE_FILTER
            ' The filter limits the reservation list to entries whose resource user ID equals the
            ' received iID.
            oFilter.REZERVATION_RESOURCE_USER_ID = iID
            myForm = New frm_REZERVACIJE_NEW(0, False, 0, True, oFilter, True, 1, True, "REZERVACIJE")
            ' Uses the primary screen's working area, which excludes the taskbar, so the dialog
            ' fills the usable height.
            myForm.Height = Screen.PrimaryScreen.WorkingArea.Height
            myForm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly here.
            myForm.Dispose()
        Catch ex As Exception
            If myForm IsNot Nothing Then myForm.Dispose()
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub
#End Region
#Region "PRODAJA EVENTS"
    Public Sub ShowProjectDetail_(iID As Integer) Handles G_BASE_EVENTS.ShowProjectDetail
        Try

            ELTAREN.MOD_PROJECT_GLOBAL.ShowProjectDetail(iID)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ShowRezervationeDetail_(iID As Integer) Handles G_BASE_EVENTS.ShowRezervacijatDetail
        Try

            ELTAREN.mod_Functions.ShowRezervationeDetail(iID)
        Catch ex As Exception

        End Try
    End Sub


    Public Sub ShowSellerOrderDetail_(iID As Integer) Handles G_BASE_EVENTS.ShowSellerOrderDetail
        Try

            ELTAREN.mod_Functions.ShowSellerOrderDetail(iID)
        Catch ex As Exception

        End Try
    End Sub


#End Region
#Region "CRM"
    Sub ShowCompani_CRM_Options(iID As Integer, sName As String, sOIB As String) Handles G_BASE_EVENTS.ShowCompany_CRM_Options
        Try

            ELTAREN.mod_Functions.COMPANY_CRM(iID, sName, sOIB)
        Catch e As Exception

        End Try
    End Sub
    Sub ShowContact_CRM_Options(iID As Guid, sName As String, sOIB As String) Handles G_BASE_EVENTS.ShowContact_CRM_Options
        Try

            ELTAREN.mod_Functions.CONTACT_CRM(iID, sName, sOIB)
        Catch e As Exception

        End Try
    End Sub

#End Region
#Region "Evidencije user"

    Sub Show_UserEvidencije_Options(oUser As DRATATO.BASE_User) Handles G_BASE_EVENTS.ShowUserEvidencije
        Try

            Dim bIsAdmin As Boolean
            ' Checks the logged-in user's rights: 0 leaves the handler before any form is created,
            ' 2 opens the list with admin rights, and any other value opens it without them.
            Select Case DRATATO.mod_Global.G_Korisnik_Logged.GetEvidencijaRights(78, 0)
                Case 0
                    Exit Sub
                Case 2
                    bIsAdmin = True
                Case Else
            End Select

            Dim myForm As New ELTAREN.frm_ITEM_LIST(False, 23, True, 800, 0, oUser.ID, False, bIsAdmin, Nothing, Nothing, "", False, "", False, False)
            ' The dialog result is not acted on; the form is only shown and then disposed.
            If myForm.ShowDialog() = DialogResult.OK Then

            End If
            myForm.Dispose()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)

        End Try
    End Sub

#End Region

#Region "Events"


    Private Sub txtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the password box runs the OK button path, passing Nothing for
            ' sender and args, so btnOK_Click must not depend on either.
            Call btnOK_Click(Nothing, Nothing)
        End If

    End Sub


#End Region

End Class
