' Sends an electronic bill, given as an XmlDocument, to one of several e-invoicing web services
' and records the result on the bill. Each sender method puts the XML's inner text into a JSON
' body with credentials or a software id, picks a test or production endpoint from
' G_Postavke_LOCAL.TEST_MODE, posts it, and either returns True or throws an exception whose
' message is the text meant for the user. The fiscalization and reporting senders also parse the
' reply and write the returned identifier back to the bill through UpdateFiskal2 or
' UpdateFiskal_EVID_DOC. The _RESPONSE field keeps the last HttpWebResponse of whichever
' HttpWebRequest-based sender ran. The completion handler of the _BW_ERACUN_SEND worker closes the
' wait window and shows m_SEND_MESSAGE.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Xml
Imports DRATATO.mod_Global
Imports DALCI.FIN.BILLS
Imports Newtonsoft.Json
Imports DRATATO
Imports WooCommerceNET.WooCommerce.v3
Imports System.Net.Http
Imports System.Text

Partial Public Class FIN_Bill

    ''' <summary>
    ''' Runs when the send worker finishes. The only step outside the Try is the re-dispatch to the
    ''' wait window's thread, so work in the Try runs at most once, on that thread.
    ''' </summary>
    Private Sub _BW_ERACUN_SEND_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _BW_ERACUN_SEND.RunWorkerCompleted
        ' Under Mono a worker's completion comes to the program's first window thread: it is handed on to the wait window's.
        If _FRM_PROGRESS_ROTOR.InvokeRequired Then _FRM_PROGRESS_ROTOR.BeginInvoke(New RunWorkerCompletedEventHandler(AddressOf _BW_ERACUN_SEND_RunWorkerCompleted), sender, e) : Exit Sub
        ' The empty Catch below swallows any failure in closing the window or showing the message,
        ' so no exception escapes this handler.
        Try

            ' Closing or disposing an already disposed form would throw, and the Catch would then
            ' skip the message box.
            ' Closed only: Send_E_RACUN's ShowDialog then returns (a modal form disposed from outside never leaves
            ' its loop under Mono).
            If _FRM_PROGRESS_ROTOR.IsDisposed = False Then
                _FRM_PROGRESS_ROTOR.Close()

            End If

            ' In VB a Nothing string compares equal to "", so both an unset and an empty
            ' m_SEND_MESSAGE skip the box.
            If m_SEND_MESSAGE <> "" Then
                MessageBox.Show(m_SEND_MESSAGE, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Writes the internal note back to the database with the " -ERN-" tag appended. If
    ''' BL_DESC_NO_PRINT is Nothing, the tag alone is written. A database error is passed on to the caller.
    ''' </summary>
    Public Sub UpdateBiljeskaWith_DESC_NO_PRINT()
        Try
            ' When the note is Nothing, VB's += on a Nothing string yields just " -ERN-".
            Dim NewBiljeska = Me.BL_DESC_NO_PRINT
            ' For example, "paid cash" becomes "paid cash -ERN-". A note that already holds
            ' "-ERN-" is written back unchanged, so repeated calls do not stack the tag.
            If Me.BL_DESC_NO_PRINT Is Nothing OrElse Not Me.BL_DESC_NO_PRINT.IndexOf("-ERN-") > -1 Then
                NewBiljeska += " -ERN-"
            End If

            ' A new data-access object is built on the global connection string for each call.
            Dim DAL = New DAL_DB_FINANCE(G_ConString)
            DAL.FIN_BILLS_UpdateBiljeska(Me.ID, NewBiljeska)
            ' Refresh is reached only after the update succeeded. A failed write skips it and goes
            ' straight to the rethrow.
            Me.Refresh()
        Catch ex As Exception
            ' A bare Throw passes the original exception on with its stack trace intact.
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Posts the bill as JSON with the local username and password, the company's OIB and a
    ''' software id. The call counts as sent only if the reply body contains "ElectronicId"; any
    ''' other reply becomes an exception carrying the service's text. Nothing is written back to the
    ''' bill.
    ''' </summary>
    Private Function Send_eRacun_MojeRacun(ByVal XMLeBILL As XmlDocument) As Boolean
        Try
            ' MOJ eRACUN CREDENTIALS AND ENPOINT

            Dim SOFTVER_ID As String
            ' Test mode switches both the software id here and the endpoint host below, so the two
            ' must stay in step.
            If G_Postavke_LOCAL.TEST_MODE = True Then
                SOFTVER_ID = "Test-001"
            Else
                SOFTVER_ID = "Produx-001"

            End If
            ' Newtonsoft uses the anonymous type's property names as JSON keys, so their spelling
            ' and case are exactly what the service receives.
            Dim moj_credentials = New With {.Username = G_Postavke_LOCAL.FIN_ERACUN_USERNAME,
                                            .Password = G_Postavke_LOCAL.FIN_ERACUN_PASSWORD,
                                            .CompanyId = G_Postavke_DB.COMPANY.OIB,
                                            .SoftwareId = SOFTVER_ID,
                                            .File = XMLeBILL.InnerXml}

            Dim infoJson As String = JsonConvert.SerializeObject(moj_credentials)


            ' A new HttpClient is made for this one call and disposed once the reply body has been
            ' read.
            Dim client As New HttpClient()
            Dim content = New StringContent(infoJson, Encoding.UTF8, "application/json")


            Dim moj_eracun_response
            If G_Postavke_LOCAL.TEST_MODE = True Then
                ' .Result blocks the calling thread until the reply arrives. A transport failure
                ' then surfaces as an AggregateException, of which the Catch keeps only the
                ' message and inner exception.
                moj_eracun_response = client.PostAsync("http://demo.moj-eracun.hr/apis/v2/send", content).Result
            Else
                moj_eracun_response = client.PostAsync("https://www.moj-eracun.hr/apis/v2/send", content).Result
            End If


            ' HttpClient does not throw for error status codes, so the body is read and inspected
            ' whatever the status is.
            Dim responseString = moj_eracun_response.Content.ReadAsStringAsync().Result
            moj_eracun_response.Dispose()
            client.Dispose()

            ' Success is decided by the text "ElectronicId" appearing anywhere in the body, not by
            ' the HTTP status.
            If responseString.Contains("ElectronicId") Then
                Return True
            Else

                ' The message starts 12 characters after the start of "Messages". If "Messages"
                ' starts at index 40, the text shown starts at index 52. If the word is absent,
                ' IndexOf gives -1 and the text from index 11 onward is shown, or the whole body if it is shorter.
                Dim pos1 = responseString.IndexOf("Messages")
                Dim pos2 = If(pos1 + 14 <= responseString.Length, responseString.IndexOf("""", pos1 + 14), -1)

                Dim message = If(pos1 + 12 <= responseString.Length, responseString.Substring(pos1 + 12), responseString)
                ' Chr(10) puts the service's text on its own line below the fixed header, which is
                ' what the user sees.
                Throw New Exception("e-Račun se ne može poslati:" & Chr(10) & message)

            End If

        Catch ex As Exception
            ' Every error, including the one thrown just above, is rethrown as a new Exception
            ' with the same message and inner exception. Callers get the text, but not the
            ' original exception type or stack trace.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same request shape, success test and error text as Send_eRacun_MojeRacun, but
    ''' against a different pair of test and production hosts. The software id is the same in both
    ''' modes.
    ''' </summary>
    Private Function Send_eRacun_Pondi(ByVal XMLeBILL As XmlDocument) As Boolean
        Try
            ' PONDI CREDENTIALS AND ENPOINT

            Dim SOFTVER_ID As String

            If G_Postavke_LOCAL.TEST_MODE = True Then
                SOFTVER_ID = "Produx-001"
            Else
                SOFTVER_ID = "Produx-001"
            End If

            Dim pondi_credentials = New With {.Username = G_Postavke_LOCAL.FIN_ERACUN_USERNAME,
                                              .Password = G_Postavke_LOCAL.FIN_ERACUN_PASSWORD,
                                              .CompanyId = G_Postavke_DB.COMPANY.OIB,
                                              .SoftwareId = SOFTVER_ID,
                                              .File = XMLeBILL.InnerXml}

            Dim infoJson As String = JsonConvert.SerializeObject(pondi_credentials)


            Dim client As New HttpClient()
            Dim content = New StringContent(infoJson, Encoding.UTF8, "application/json")

            Dim pondi_eracun_response
            If G_Postavke_LOCAL.TEST_MODE = True Then
                ' Only the host differs between test and production; the path is the same.
                pondi_eracun_response = client.PostAsync("https://test.eposlovanje.hr/apis/v2/send", content).Result
            Else
                pondi_eracun_response = client.PostAsync("https://eracun.eposlovanje.hr/apis/v2/send", content).Result
            End If


            Dim responseString = pondi_eracun_response.Content.ReadAsStringAsync().Result
            pondi_eracun_response.Dispose()
            client.Dispose()

            ' As in Send_eRacun_MojeRacun, a reply is accepted by the presence of "ElectronicId"
            ' alone, and no identifier is stored on the bill.
            If responseString.Contains("ElectronicId") Then
                Return True
            Else

                Dim pos1 = responseString.IndexOf("Messages")
                Dim pos2 = If(pos1 + 14 <= responseString.Length, responseString.IndexOf("""", pos1 + 14), -1)

                ' The text shown starts 12 characters past "Messages", the same offset
                ' Send_eRacun_MojeRacun uses.
                Dim message = If(pos1 + 12 <= responseString.Length, responseString.Substring(pos1 + 12), responseString)
                Throw New Exception("e-Račun se ne može poslati:" & Chr(10) & message)

            End If


        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Reports the XML as a document of type "IR" to the e-reporting endpoint, authenticating with
    ''' the API token instead of a username and password. On a 200 reply it stores the returned
    ''' responseId in BL_FISK2_ID_POREZNA_EVID_DOC and saves it through UpdateFiskal_EVID_DOC.
    ''' </summary>
    Private Function Send_eRacun_Pondi_EVIDENTIRANJE_DOKUMENTA(ByVal XMLeBILL As XmlDocument) As Boolean
        Try
            ' PONDI CREDENTIALS AND ENPOINT
            Dim pondi_credentials = New With {.type = "IR", .document = XMLeBILL.InnerXml}

            Dim infoJson As String = JsonConvert.SerializeObject(pondi_credentials)
            Dim content As StringContent


            Dim myHttpWebRequest As HttpWebRequest


            Dim pondi_eracun_end_point
            If G_Postavke_LOCAL.TEST_MODE = True Then
                pondi_eracun_end_point = "https://test.eposlovanje.hr/api/v2/ereporting/reportdocument"
            Else
                pondi_eracun_end_point = "https://eracun.eposlovanje.hr/api/v2/ereporting/reportdocument"
            End If
            ' A non-empty FIN_ERACUN_URL replaces both fixed hosts, and the fixed path is appended
            ' to it. The setting must therefore hold only the base address, with no path and no
            ' trailing slash.
            If G_Postavke_LOCAL.FIN_ERACUN_URL <> "" Then pondi_eracun_end_point = G_Postavke_LOCAL.FIN_ERACUN_URL & "/api/v2/ereporting/reportdocument"
            myHttpWebRequest = HttpWebRequest.Create(pondi_eracun_end_point)
            myHttpWebRequest.ContentType = "application/json"
            ' The token is sent as the raw Authorization value; no scheme prefix is added here.
            myHttpWebRequest.Headers.Add("Authorization", G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN)
            myHttpWebRequest.Method = "POST"
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(infoJson)
            ' ContentLength counts UTF-8 bytes, not characters. A letter such as č takes two
            ' bytes, so using the string length would cut the body short.
            myHttpWebRequest.ContentLength = byteArray.Length
            Dim datastream As Stream = myHttpWebRequest.GetRequestStream()
            datastream.Write(byteArray, 0, byteArray.Length)
            datastream.Close()

            ' GetResponse throws a WebException for 4xx and 5xx codes, so those go to the
            ' WebException handler. The status check below only ever sees other codes, such as 201
            ' or 204, which are also treated as failures.
            _RESPONSE = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)

            Dim istream_out As Stream = _RESPONSE.GetResponseStream()
            Dim responseReaderPondi As New StreamReader(istream_out)
            Dim responsePondi As String = responseReaderPondi.ReadToEnd()
            responseReaderPondi.Close()

            ' Only exactly 200 counts as success here.
            If _RESPONSE.StatusCode <> HttpStatusCode.OK Then
                Throw New Exception("e-Račun se ne može poslati:" & vbLf & responsePondi)
            Else
                Dim poNDoResponse As DocumentSendResponse_EvidentirajDokument = JsonConvert.DeserializeObject(Of DocumentSendResponse_EvidentirajDokument)(responsePondi)
                ' The identifier is set on the bill before the save call, because
                ' UpdateFiskal_EVID_DOC is called right after it with no argument.
                Me.BL_FISK2_ID_POREZNA_EVID_DOC = poNDoResponse.responseId
                Me.UpdateFiskal_EVID_DOC()
                Return True
            End If

        Catch myWebException As WebException
            'This exception will be raised if the server didn't return 200 - OK
            'Try to retrieve more information about the network error
            If myWebException.Response IsNot Nothing Then
                ' The Using blocks dispose the error response and its reader even though the block
                ' is left by a Throw.
                Using errorResponse As HttpWebResponse = DirectCast(myWebException.Response, HttpWebResponse)

                    Using reader As New StreamReader(errorResponse.GetResponseStream())
                        Dim errorText As String = reader.ReadToEnd()
                        Console.WriteLine()
                        ' An exception thrown inside this Catch is not caught by the general Catch
                        ' below, so the "ERROR BODY:" text reaches the caller as it stands.
                        Throw New Exception("ERROR BODY: " & errorText, myWebException.InnerException)
                    End Using
                End Using
            Else
                ' A WebException with no response is a failure before any reply, such as an
                ' unreachable host. Only its message and inner exception are passed on.
                Throw New Exception(myWebException.Message, myWebException.InnerException)
            End If

        Catch ex As Exception

            ' Other failures, for example a reply that Newtonsoft cannot deserialize, are rethrown
            ' with the same message and inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Sends the document for fiscalization with a software id and the API token. The reply's id is
    ''' stored in BL_FISK2_ID and the current local time in BL_FISK2_DATE, and both are saved with
    ''' UpdateFiskal2. It shares the base-address override and error handling with
    ''' Send_eRacun_Pondi_EVIDENTIRANJE_DOKUMENTA.
    ''' </summary>
    Private Function Send_eRacun_Pondi_FISKALIZACIJA2(ByVal XMLeBILL As XmlDocument) As Boolean
        Try
            ' PONDI CREDENTIALS AND ENPOINT

            Dim SOFTVER_ID As String

            If G_Postavke_LOCAL.TEST_MODE = True Then
                SOFTVER_ID = "Produx-001"
            Else
                SOFTVER_ID = "Produx-001"
            End If

            ' These keys are camel case (softwareId, document), unlike the Username/File keys of
            ' the body-credential senders.
            Dim pondi_credentials = New With {.softwareId = SOFTVER_ID, .document = XMLeBILL.InnerXml}

            Dim infoJson As String = JsonConvert.SerializeObject(pondi_credentials)


            Dim content = New StringContent(infoJson, Encoding.UTF8, "application/json")

            Dim pondi_end_point
            If G_Postavke_LOCAL.TEST_MODE = True Then
                pondi_end_point = "https://test.eposlovanje.hr/api/v2/document/send"
            Else
                pondi_end_point = "https://eracun.eposlovanje.hr/api/v2/document/send"
            End If
            ' The same FIN_ERACUN_URL override applies, with this method's own path appended.
            If G_Postavke_LOCAL.FIN_ERACUN_URL <> "" Then pondi_end_point = G_Postavke_LOCAL.FIN_ERACUN_URL & "/api/v2/document/send"

            Dim myHttpWebRequest As HttpWebRequest = HttpWebRequest.Create(pondi_end_point)
            myHttpWebRequest.ContentType = "application/json"
            myHttpWebRequest.Headers.Add("Authorization", G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN)
            myHttpWebRequest.Method = "POST"
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(infoJson)
            myHttpWebRequest.ContentLength = byteArray.Length
            Dim datastream As Stream = myHttpWebRequest.GetRequestStream()
            datastream.Write(byteArray, 0, byteArray.Length)
            datastream.Close()

            ' As in the reporting sender, 4xx and 5xx replies raise a WebException here instead of
            ' reaching the status check.
            _RESPONSE = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)

            Dim istream_out As Stream = _RESPONSE.GetResponseStream()
            Dim responseReaderPondi As New StreamReader(istream_out)
            Dim responsePondi As String = responseReaderPondi.ReadToEnd()
            responseReaderPondi.Close()

            If _RESPONSE.StatusCode <> HttpStatusCode.OK Then
                Throw New Exception("e-Račun se ne može poslati:" & vbLf & responsePondi)
            Else
                Dim poNDoResponse As DocumentSendResponse = JsonConvert.DeserializeObject(Of DocumentSendResponse)(responsePondi)
                ' The bill's fields are set first and then saved together by UpdateFiskal2. A
                ' failure in the save propagates as an exception after the fields have already
                ' changed in memory.
                Me.BL_FISK2_ID = poNDoResponse.id
                ' Now is local time, not UTC.
                Me.BL_FISK2_DATE = Now
                Me.UpdateFiskal2()
                Return True
            End If

        Catch myWebException As WebException
            If myWebException.Response IsNot Nothing Then
                Using errorResponse As HttpWebResponse = DirectCast(myWebException.Response, HttpWebResponse)

                    Using reader As New StreamReader(errorResponse.GetResponseStream())
                        Dim errorText As String = reader.ReadToEnd()
                        Console.WriteLine()
                        ' The reply body is put into the message, so the user sees the service's
                        ' own error text after "ERROR BODY: ".
                        Throw New Exception("ERROR BODY: " & errorText, myWebException.InnerException)
                    End Using
                End Using
            Else
                Throw New Exception(myWebException.Message, myWebException.InnerException)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Follows the same flow as Send_eRacun_Pondi_FISKALIZACIJA2, with three differences. The key
    ''' goes in an X-API-KEY header, the JSON keys are erp and xml, and there is no FIN_ERACUN_URL
    ''' override, so only the two fixed hosts are ever used.
    ''' </summary>
    Private Function Send_eRacun_ZlatniRacun_FISKALIZACIJA2(ByVal XMLeBILL As XmlDocument) As Boolean
        Try
            Dim SOFTVER_ID As String
            If G_Postavke_LOCAL.TEST_MODE = True Then
                SOFTVER_ID = "Produx-001"
            Else
                SOFTVER_ID = "Produx-001"
            End If
            Dim pondi_credentials = New With {.erp = SOFTVER_ID, .xml = XMLeBILL.InnerXml}


            Dim infoJson As String = JsonConvert.SerializeObject(pondi_credentials)



            Dim content = New StringContent(infoJson, Encoding.UTF8, "application/json")
            Dim pondi_end_point
            If G_Postavke_LOCAL.TEST_MODE = True Then
                pondi_end_point = "https://test.zlatni-eracun.hr/api/v1/posalji"
            Else
                pondi_end_point = "https://app.zlatni-eracun.hr/api/v1/posalji"
            End If

            Dim myHttpWebRequest As HttpWebRequest = HttpWebRequest.Create(pondi_end_point)

            myHttpWebRequest.ContentType = "application/json"
            ' This service reads the token from X-API-KEY; the Authorization header is not set.
            myHttpWebRequest.Headers.Add("X-API-KEY", G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN)
            myHttpWebRequest.Method = "POST"
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(infoJson)
            myHttpWebRequest.ContentLength = byteArray.Length
            Dim datastream As Stream = myHttpWebRequest.GetRequestStream()
            datastream.Write(byteArray, 0, byteArray.Length)
            datastream.Close()

            _RESPONSE = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)

            Dim istream_out As Stream = _RESPONSE.GetResponseStream()
            Dim responseReaderPondi As New StreamReader(istream_out)
            Dim responsePondi As String = responseReaderPondi.ReadToEnd()
            responseReaderPondi.Close()

            If _RESPONSE.StatusCode <> HttpStatusCode.OK Then
                Throw New Exception("e-Račun se ne može poslati:" & vbLf & responsePondi)
            Else
                ' The reply is read into the same DocumentSendResponse type as the other
                ' fiscalization sender, and only its id is kept.
                Dim poNDoResponse As DocumentSendResponse = JsonConvert.DeserializeObject(Of DocumentSendResponse)(responsePondi)
                Me.BL_FISK2_ID = poNDoResponse.id
                Me.BL_FISK2_DATE = Now
                Me.UpdateFiskal2()
                Return True
            End If

        Catch myWebException As WebException
            'This exception will be raised if the server didn't return 200 - OK
            'Try to retrieve more information about the network error
            If myWebException.Response IsNot Nothing Then
                Using errorResponse As HttpWebResponse = DirectCast(myWebException.Response, HttpWebResponse)

                    Using reader As New StreamReader(errorResponse.GetResponseStream())
                        Dim errorText As String = reader.ReadToEnd()
                        Console.WriteLine()
                        ' As in the other senders, this Throw bypasses the general Catch and keeps
                        ' the "ERROR BODY:" prefix.
                        Throw New Exception("ERROR BODY: " & errorText, myWebException.InnerException)
                    End Using
                End Using
            Else
                Throw New Exception(myWebException.Message, myWebException.InnerException)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' Posts the same JSON as Send_eRacun_MojeRacun, credentials included, through HttpWebRequest
    ''' with no auth header. A 200 reply that still contains "Messages": counts as a failure;
    ''' otherwise the reply's ElectronicId is saved as BL_FISK2_ID with the current time.
    ''' </summary>
    Private Function Send_eRacun_MojeRacun_FISKALIZACIJA2(ByVal XMLeBILL As XmlDocument) As Boolean
        Try
            ' MOJ eRACUN CREDENTIALS AND ENPOINT

            Dim SOFTVER_ID As String
            If G_Postavke_LOCAL.TEST_MODE = True Then
                SOFTVER_ID = "Test-001"
            Else
                SOFTVER_ID = "Produx-001"

            End If
            Dim moj_credentials = New With {.Username = G_Postavke_LOCAL.FIN_ERACUN_USERNAME,
                                            .Password = G_Postavke_LOCAL.FIN_ERACUN_PASSWORD,
                                            .CompanyId = G_Postavke_DB.COMPANY.OIB,
                                            .SoftwareId = SOFTVER_ID,
                                            .File = XMLeBILL.InnerXml}

            Dim infoJson As String = JsonConvert.SerializeObject(moj_credentials)


            Dim client As New HttpClient()
            Dim content = New StringContent(infoJson, Encoding.UTF8, "application/json")
            client.Dispose()

            Dim moj_eracun_end_point

            Dim myHttpWebRequest As WebRequest

            If G_Postavke_LOCAL.TEST_MODE = True Then
                moj_eracun_end_point = "http://demo.moj-eracun.hr/apis/v2/send"
            Else
                moj_eracun_end_point = "https://www.moj-eracun.hr/apis/v2/send"
            End If
            ' No FIN_ERACUN_URL override here; only the fixed test or production host is used.
            myHttpWebRequest = HttpWebRequest.Create(moj_eracun_end_point)

            myHttpWebRequest.ContentType = "application/json"
            myHttpWebRequest.Method = "POST"
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(infoJson)
            myHttpWebRequest.ContentLength = byteArray.Length
            Dim datastream As Stream = myHttpWebRequest.GetRequestStream()
            datastream.Write(byteArray, 0, byteArray.Length)
            datastream.Close()

            ' Error status codes raise a WebException, which is handled in the WebException Catch
            ' below.
            _RESPONSE = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)

            Dim istream_out As Stream = _RESPONSE.GetResponseStream()
            Dim responseReader As New StreamReader(istream_out)
            Dim response As String = responseReader.ReadToEnd()
            responseReader.Close()

            If _RESPONSE.StatusCode <> HttpStatusCode.OK Then
                Throw New Exception("e-Račun se ne može poslati:" & vbLf & response)
            Else
                ' The match is on the exact key with quotes and colon. A 200 body such as
                ' {"Messages":[...]} throws with the whole body shown, while a plain word Messages
                ' elsewhere in the text does not.
                If response.IndexOf("""Messages"":") > -1 Then
                    Throw New Exception("e-Račun se ne može poslati:" & vbLf & response)
                End If
                ' The reply is deserialized into MERD_RN_SEND_Response only after the check above,
                ' so its ElectronicId is read from bodies that passed it.
                Dim moj_response = JsonConvert.DeserializeObject(Of MERD_RN_SEND_Response)(response)
                Me.BL_FISK2_ID = moj_response.ElectronicId
                Me.BL_FISK2_DATE = Now
                ' The id and time are saved only after both the status check and the Messages
                ' check have passed.
                Me.UpdateFiskal2()
                Return True
            End If

        Catch myWebException As WebException
            'This exception will be raised if the server didn't return 200 - OK
            'Try to retrieve more information about the network error
            If myWebException.Response IsNot Nothing Then
                Using errorResponse As HttpWebResponse = DirectCast(myWebException.Response, HttpWebResponse)

                    Using reader As New StreamReader(errorResponse.GetResponseStream())
                        Dim errorText As String = reader.ReadToEnd()
                        Console.WriteLine()
                        Throw New Exception("ERROR BODY: " & errorText, myWebException.InnerException)
                    End Using
                End Using
            Else
                Throw New Exception(myWebException.Message, myWebException.InnerException)
            End If

        Catch ex As Exception
            ' Errors from the checks above and from deserializing or saving end here and are
            ' rethrown with their message and inner exception.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Has the same payload, X-API-KEY header, fixed hosts and reply handling as
    ''' Send_eRacun_ZlatniRacun_FISKALIZACIJA2, and likewise stores the returned id and time through
    ''' UpdateFiskal2.
    ''' </summary>
    Private Function Send_eRacun_ZlatniRacun(ByVal XMLeBILL As XmlDocument) As Boolean
        Try
            Dim SOFTVER_ID As String
            If G_Postavke_LOCAL.TEST_MODE = True Then
                SOFTVER_ID = "Produx-001"
            Else
                SOFTVER_ID = "Produx-001"
            End If
            Dim pondi_credentials = New With {.erp = SOFTVER_ID, .xml = XMLeBILL.InnerXml}


            Dim infoJson As String = JsonConvert.SerializeObject(pondi_credentials)



            Dim content = New StringContent(infoJson, Encoding.UTF8, "application/json")
            Dim pondi_end_point
            If G_Postavke_LOCAL.TEST_MODE = True Then
                pondi_end_point = "https://test.zlatni-eracun.hr/api/v1/posalji"
            Else
                pondi_end_point = "https://app.zlatni-eracun.hr/api/v1/posalji"
            End If

            Dim myHttpWebRequest As HttpWebRequest = HttpWebRequest.Create(pondi_end_point)

            myHttpWebRequest.ContentType = "application/json"
            myHttpWebRequest.Headers.Add("X-API-KEY", G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN)
            myHttpWebRequest.Method = "POST"
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(infoJson)
            myHttpWebRequest.ContentLength = byteArray.Length
            Dim datastream As Stream = myHttpWebRequest.GetRequestStream()
            datastream.Write(byteArray, 0, byteArray.Length)
            datastream.Close()

            ' A non-200 success code such as 201 leads to the "cannot be sent" exception below,
            ' even though the service replied.
            _RESPONSE = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)

            Dim istream_out As Stream = _RESPONSE.GetResponseStream()
            Dim responseReaderPondi As New StreamReader(istream_out)
            Dim responsePondi As String = responseReaderPondi.ReadToEnd()
            responseReaderPondi.Close()

            If _RESPONSE.StatusCode <> HttpStatusCode.OK Then
                Throw New Exception("e-Račun se ne može poslati:" & vbLf & responsePondi)
            Else
                Dim poNDoResponse As DocumentSendResponse = JsonConvert.DeserializeObject(Of DocumentSendResponse)(responsePondi)
                ' BL_FISK2_ID receives the reply's id. If the JSON lacks that key, Newtonsoft
                ' leaves the property at its default value, and that value is what gets saved.
                Me.BL_FISK2_ID = poNDoResponse.id
                Me.BL_FISK2_DATE = Now
                Me.UpdateFiskal2()
                Return True
            End If

        Catch myWebException As WebException
            'This exception will be raised if the server didn't return 200 - OK
            'Try to retrieve more information about the network error
            If myWebException.Response IsNot Nothing Then
                Using errorResponse As HttpWebResponse = DirectCast(myWebException.Response, HttpWebResponse)

                    Using reader As New StreamReader(errorResponse.GetResponseStream())
                        Dim errorText As String = reader.ReadToEnd()
                        Console.WriteLine()
                        ' The error body is the only detail kept; the HTTP status code itself is
                        ' not part of the message.
                        Throw New Exception("ERROR BODY: " & errorText, myWebException.InnerException)
                    End Using
                End Using
            Else
                Throw New Exception(myWebException.Message, myWebException.InnerException)
            End If

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function



End Class
