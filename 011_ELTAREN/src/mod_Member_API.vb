' Sends a member and their memberships as JSON to an external card service and reports whether it
' was accepted. SINC_Membership requires a phone number, serializes an API_RENVORIA_SYNC with
' JavaScriptSerializer, posts it to the configured base URL plus "sync", and returns True only on
' HTTP 200. The classes below shape the posted JSON, and their property names become the field
' names.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports System.Net
Imports System.Net.Http
Imports System.IO
Imports System.Data

Public Class cls_API_MEMPERSKIP_RENVORIA
    Public Function SINC_Membership(ByVal oMemDataSync As API_RENVORIA_SYNC, Optional SHOW_RESPONSE_IF_FAIL As Boolean = True) As Boolean
        Dim JSON_STRING As String = ""
        Try

            ' An empty phone stops before any network call, and the message appears only when
            ' SHOW_RESPONSE_IF_FAIL is set.
            If oMemDataSync.user.phone = "" Then
                If SHOW_RESPONSE_IF_FAIL = True Then
                    MessageBox.Show("Za sinkronizaciju s VS FACTORY aplikacijom obavezan je unos broja mobitela za kontakt!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Return False
            End If

            'SERIALIZACIJA PODATAKA
            Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer()
            ' Adds TLS 1.2 to the enabled protocols without removing others, and the setting
            ' applies to the whole process.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.ServicePointManager.SecurityProtocol Or System.Net.SecurityProtocolType.Tls12
            Dim MEM_EXTERNAL_RENVORIA_API_URI As String = G_Postavke_LOCAL.EXTERNAL_CARD_APP_RENVORIA

            ' A trailing slash makes "sync" a path segment under the base URL.
            If Not MEM_EXTERNAL_RENVORIA_API_URI.EndsWith("/") Then MEM_EXTERNAL_RENVORIA_API_URI = MEM_EXTERNAL_RENVORIA_API_URI & "/"
            Dim oHttpClient As HttpClient = New HttpClient()
            Dim oWebResponse As HttpWebResponse
            Dim oEncoding As UTF8Encoding = New UTF8Encoding()
            JSON_STRING = serializer.Serialize(oMemDataSync)
            Dim req = WebRequest.Create(MEM_EXTERNAL_RENVORIA_API_URI + "sync")
            req.ContentType = "application/json"
            req.Method = "POST"
            Dim reqBytes = oEncoding.GetBytes(JSON_STRING)
            req.ContentLength = reqBytes.Length
            Dim oStream = req.GetRequestStream()
            oStream.Write(reqBytes, 0, reqBytes.Length)
            oStream.Close()

            ' GetResponse throws WebException for error statuses, so most failures reach the Catch
            ' rather than the Else branch.
            oWebResponse = req.GetResponse

            Dim rstream = oWebResponse.GetResponseStream()
            Dim sr = New StreamReader(rstream)

            'READ RESPONSE FROM SERVER
            Dim RESPONSE_DATA As String = sr.ReadToEnd()
            sr.Close()


            If oWebResponse.StatusCode = HttpStatusCode.OK Then
                Return True
            Else
                ' The server reply is shown only when it is longer than 10 characters, and the
                ' sent JSON is copied to the clipboard for inspection.
                If RESPONSE_DATA Is Nothing = False And RESPONSE_DATA.Length > 10 And SHOW_RESPONSE_IF_FAIL Then
                    Clipboard.SetText(JSON_STRING)
                    MessageBox.Show(RESPONSE_DATA + vbCrLf + JSON_STRING, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

        Catch ex As Exception

            If SHOW_RESPONSE_IF_FAIL = True Then
                Clipboard.SetText(JSON_STRING)
                MessageBox.Show(ex.Message + vbCrLf + JSON_STRING, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End Try
        ' Every path that does not return True ends here with False.
        Return False
    End Function

End Class

Public Class ResponseStruct
    Property externalIdentifier As String
    Property externalCardNumber As String
    Property sentToServer As Integer
    Property uuid As String
End Class
Public Class API_RENVORIA_user
    Property name As String
    Property phone As String
    Property externalIdentifier As String
    Property externalCardNumber As String
    Property isActive As Boolean
End Class
Public Class API_DULR_memberships
    Property expDate As String
    Property membershipType As String

    Property userExternalId As String
    Property externalSaleID As String
End Class

''' <summary>
''' The root object posted by SINC_Membership, holding one user and a list of memberships.
''' </summary>
Public Class API_RENVORIA_SYNC
    Property user As API_RENVORIA_user
    Property membership As List(Of API_DULR_memberships)
End Class
