' Manages people and door control on an access-control terminal over HTTP, using ISAPI paths
' appended to the address given to the constructor. Most calls share one HttpClient that is built
' once with NetworkCredential credentials and a 15-second timeout. They go through three helpers
' that send JSON, send XML or issue a GET, and that throw ApplicationException with the status and
' reply body on any non-success status. Syncing a membership card runs existence check, delete,
' create user, then face upload in that order, and failures come back as a returned string.
' Fingerprint, support-check, door and face-capture calls report through message boxes or console
' output instead of throwing.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DRATATO.mod_Config

Public Class cls_ISAPI_FARE_FINGERPRINT

    Private DEVICE_IP As String
    Private USERNAME As String
    Private PASSWORD As String

    Private USE_INSECURE_SSL As Boolean = True
    ''' <summary>
    ''' Created once in the constructor and reused by the status, model, picture and Send helpers,
    ''' so every one of them uses the credentials and timeout fixed at that moment.
    ''' </summary>
    Private http As HttpClient

    ''' <summary>
    ''' USERNAME and PASSWORD must be assigned before BuildHttpClient runs, because the handler
    ''' copies them when it is created. Changing the fields later does not affect the shared client.
    ''' </summary>
    Public Sub New(sDEVICE_IP As String, sUSERNAME As String, sPASSWORD As String)
        DEVICE_IP = "http://" & sDEVICE_IP
        USERNAME = sUSERNAME
        PASSWORD = sPASSWORD
        http = BuildHttpClient()
    End Sub

    ''' <summary>
    ''' The NetworkCredential on the handler lets it answer the device's authentication challenge
    ''' after an initial 401 and resend the request. A device that does not answer within the
    ''' timeout makes the request throw, which callers catch as a general Exception.
    ''' </summary>
    Private Function BuildHttpClient() As HttpClient
        ' HttpClient handler sa Digest/Basic podrškom kroz NetworkCredential
        Dim handler As New System.Net.Http.HttpClientHandler With {
        .Credentials = New System.Net.NetworkCredential(USERNAME, PASSWORD)
    }

        Dim client As New System.Net.Http.HttpClient(handler)
        client.Timeout = TimeSpan.FromSeconds(15)
        Return client
    End Function


    Private _credentialCache As CredentialCache
    ''' <summary>
    ''' The cache is built only on the first call. Later calls return the same cache even when they
    ''' pass a different URL or different credentials, and it holds a Digest entry for the first
    ''' URL's prefix only.
    ''' </summary>
    Private Function GetCredentialCache(ByVal sUrl As String, ByVal strUserName As String, ByVal strPassword As String) As CredentialCache
        If _credentialCache Is Nothing Then
            _credentialCache = New CredentialCache()
            _credentialCache.Add(New Uri(sUrl), "Digest", New NetworkCredential(strUserName, strPassword))
        End If
        Return _credentialCache
    End Function
    ''' <summary>
    ''' Runs synchronously on the caller's thread with HttpWebRequest. employeeNo is inserted into
    ''' the XML as it is, so it must not contain XML markup characters. The finger type is fixed to
    ''' FP.
    ''' </summary>
    Public Sub EnrollFingerprint(ByVal employeeNo As String, ByVal fingerId As Integer)
        Dim url As String = DEVICE_IP & "/ISAPI/AccessControl/FingerPrint/Enroll"

        Dim xmlData As String = String.Format(
            "<FingerPrintEnroll>
                                <employeeNo>{0}</employeeNo>
                                <fingerPrintID>{1}</fingerPrintID>
                                <fingerType>FP</fingerType>
                             </FingerPrintEnroll>",
            employeeNo, fingerId)

        Dim request As HttpWebRequest = WebRequest.Create(url)
        request.Method = "POST"
        request.ContentType = "application/xml"
        request.Credentials = New NetworkCredential(USERNAME, PASSWORD)

        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(xmlData)
        ' ContentLength is the UTF-8 byte count rather than the character count, so non-ASCII
        ' characters in employeeNo are sized correctly.
        request.ContentLength = byteArray.Length

        ' The request stream is opened before the Try, so a connection failure at this step
        ' reaches the caller as a WebException instead of a message box.
        Using stream As Stream = request.GetRequestStream()
            stream.Write(byteArray, 0, byteArray.Length)
        End Using

        Try
            Using response As HttpWebResponse = request.GetResponse()
                Using reader As New StreamReader(response.GetResponseStream())
                    Dim result As String = reader.ReadToEnd()
                    MessageBox.Show("Fingerprint enrollment started." & Environment.NewLine & result)
                End Using
            End Using
        Catch ex As WebException
            ' A WebException without a response means no HTTP reply arrived at all (timeout,
            ' refused connection, name lookup failure), so only the exception text can be shown.
            If ex.Response Is Nothing Then
                MessageBox.Show("Greška: " & ex.Message)
                Return
            End If
            ' A non-success status also raises WebException, but with the reply attached, so the
            ' device's own error body is shown to the user.
            Using reader As New StreamReader(ex.Response.GetResponseStream())
                Dim errorText As String = reader.ReadToEnd()
                MessageBox.Show("Greška: " & errorText)
            End Using
        End Try
    End Sub
    ''' <summary>
    ''' Probes the enrol URL with GET and treats any success status as support. The outcome goes
    ''' only to the console, and nothing is returned to the caller.
    ''' </summary>
    Public Sub CheckFingerprintSupport()
        Dim url As String = DEVICE_IP & "/ISAPI/AccessControl/FingerPrint/Enroll"

        Dim request As HttpWebRequest = WebRequest.Create(url)
        request.Method = "GET"
        request.Credentials = New NetworkCredential(USERNAME, PASSWORD)

        Try
            Using response As HttpWebResponse = request.GetResponse()
                Console.WriteLine("✅ Uređaj podržava ISAPI fingerprint operacije.")
            End Using
        Catch ex As WebException
            Dim resp As HttpWebResponse = ex.Response
            If resp IsNot Nothing Then
                Using reader As New StreamReader(resp.GetResponseStream())
                    Dim respText As String = reader.ReadToEnd()
                    ' Either marker in the error body counts as "not supported". Any other error
                    ' body is printed as is.
                    If respText.Contains("notSupport") Or respText.Contains("Invalid Operation") Then
                        Console.WriteLine("❌ Uređaj NE podržava enrolment otiska prsta preko ISAPI-ja.")
                    Else
                        Console.WriteLine("⚠️ Greška: " & respText)
                    End If
                End Using
            Else
                Console.WriteLine("⚠️ Greška bez odgovora: " & ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Backslashes are escaped first so the backslashes added for quotes are not doubled. For
    ''' example, a"b\ becomes a\"b\\. Other control characters such as tab pass through unchanged,
    ''' and a Nothing argument throws.
    ''' </summary>
    Private Function EscapeJson(s As String) As String
        ' minimalna zaštita (dovoljno za ime; po potrebi proširi)
        Return s.Replace("\", "\\").Replace("""", "\""").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function

    ''' <summary>
    ''' Reads /ISAPI/System/status. A 401 that remains after the handler's credential retry means
    ''' the credentials were rejected.
    ''' </summary>
    Private Async Function CheckAuthenticationAsync() As Task(Of Boolean)
        Try
            Dim response = Await http.GetAsync($"{DEVICE_IP}/ISAPI/System/status")

            If response.StatusCode = HttpStatusCode.Unauthorized Then
                Console.WriteLine("❌ Authentication failed (401 Unauthorized).")
                Return False
            ElseIf response.IsSuccessStatusCode Then
                Console.WriteLine("✅ Authentication successful!")
                Return True
            Else
                ' Any status other than 401 or success still yields True after its body is
                ' printed. Only 401 or an exception such as a timeout yields False.
                Console.WriteLine($"⚠️ Authentication uncertain. Status: {response.StatusCode}")
                ' Prikaži i sadržaj radi dijagnostike
                Console.WriteLine(Await response.Content.ReadAsStringAsync())
                Return True ' Neodređen status ali ne znači da loginovanje nije uspelo 
            End If
        Catch ex As Exception
            Console.WriteLine($"❌ Connection error: {ex.Message}")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the text of the first model element, "UNKNOWN_MODEL" when the reply succeeded but
    ''' had no usable tag, or "ERROR" on a failed status or an exception.
    ''' </summary>
    Private Async Function GetDeviceModelAsync() As Task(Of String)
        Try
            Dim response = Await http.GetAsync($"{DEVICE_IP}/ISAPI/System/deviceInfo")
            Dim xml = Await response.Content.ReadAsStringAsync()

            If response.IsSuccessStatusCode Then
                ' Parsiranje XML-a (prilagodi ako je XML drugačiji)
                Dim tagStart As String = "<model>"
                Dim tagEnd As String = "</model>"
                Dim sIndexEtart As Integer = xml.IndexOf(tagStart)
                If sIndexEtart >= 0 Then
                    ' With "<model>X1</model>" at index 10, the start becomes 17 and the end is
                    ' 19, so Substring(17, 2) gives "X1". An empty element gives end equal to
                    ' start and falls through to UNKNOWN_MODEL.
                    sIndexEtart += tagStart.Length
                    Dim sIndexEnd As Integer = xml.IndexOf(tagEnd, sIndexEtart)
                    If sIndexEnd > sIndexEtart Then
                        Dim modelName = xml.Substring(sIndexEtart, sIndexEnd - sIndexEtart)
                        Console.WriteLine("✅ Model detected: " & modelName)
                        Return modelName
                    End If
                End If
                Console.WriteLine("⚠️ Response received, but model tag not found:")
                Console.WriteLine(xml)
                Return "UNKNOWN_MODEL"
            Else
                Console.WriteLine($"❌ Failed to get model. Status: {response.StatusCode}")
                Return "ERROR"
            End If
        Catch ex As Exception
            Console.WriteLine("❌ Exception while reading model: " & ex.Message)
            Return "ERROR"
        End Try
    End Function

    ''' <summary>
    ''' Returns True both when the user was deleted and when no such user existed. It returns False
    ''' only when a search or delete throws, either as an ApplicationException from a failed status
    ''' or as a network error.
    ''' </summary>
    Public Async Function USER_DeleteOnTerminal(oIskaznica As MEM_MembershipCard, Optional sShowError As Boolean = False) As Task(Of Boolean)
        Try
            If Await CheckIfUserExistsAsync(oIskaznica.ID) = True Then
                Await DeleteUserAsync(oIskaznica.ID)   ' ISAPI: obrisati korisnika
            End If
            Return True
        Catch ex As Exception
            If sShowError = True Then
                MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends PUT to door 1 and ignores the reply body. Any success status gives True. Any exception
    ''' from SendXML is shown and gives False.
    ''' </summary>
    Public Async Function OpenDoor() As Task(Of Boolean)
        Try
            Dim sBody As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" &
                                  vbCrLf &
                                  "<RemoteControlDoor version=""2.0"" xmlns=""http://www.isapi.org/ver20/XMLSchema"">" &
                                  vbCrLf &
                                  "    <cmd>open</cmd>" &
                                  vbCrLf &
                                  "</RemoteControlDoor>"
            Dim sOutput As String = Await SendXML(HttpMethod.Put, $"/ISAPI/AccessControl/RemoteControl/door/1", sBody)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try
        Return True
    End Function

    'USER_GetPicture
    'VRACA SLIKU OSOBE
    Public Async Function GetPictureFromTerminal() As Task(Of Image)
        ' Asks the device to capture a face and answer with a URL, then downloads that URL. Every
        ' failure path ends at the final Return Nothing.
        Try
            ' Create request body for ISAPI face capture command
            Dim requestBody As String = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf &
                        "<CaptureFaceDataCond version=""2.0"" xmlns=""http://www.isapi.org/ver20/XMLSchema"">" & vbCrLf &
                        " <captureInfrared>false</captureInfrared>" & vbCrLf &
                        "  <dataType>url</dataType>" & vbCrLf &
                        " </CaptureFaceDataCond>"
            ' Send request
            Dim sOutput As String = Await SendXML(HttpMethod.Post, "/ISAPI/AccessControl/CaptureFaceData", requestBody)

            ' Parse face photo URL from response (simplified - depends on actual XML structure)
            Dim imageUrl As String = ""
            Dim startTag As Integer = sOutput.IndexOf("<faceDataUrl>")
            ' The test is > 0, so a tag found at position 0 is treated as absent.
            If startTag > 0 Then
                ' 13 is the length of "<faceDataUrl>". If the closing tag is missing, endTag is -1
                ' and Substring throws, which the catch below turns into a message box.
                imageUrl = sOutput.Substring(startTag + 13)
                Dim endTag As Integer = imageUrl.LastIndexOf("</faceDataUrl>")
                imageUrl = imageUrl.Substring(0, endTag)
            End If

            ' Fetch image if URL found
            If imageUrl <> "" Then
                Dim next1 = New HttpRequestMessage(HttpMethod.Get, imageUrl)
                ' The URL comes from the device and is used as an absolute address through the
                ' shared client, so the same credentials apply to the download.
                Dim imageResponse = Await http.GetAsync(imageUrl)

                ' Download and convert image stream to Image object
                Using imageResponse
                    imageResponse.EnsureSuccessStatusCode()
                    Dim imageStream = Await imageResponse.Content.ReadAsByteArrayAsync()
                    Using ms As New MemoryStream(imageStream)
                        Using img As Image = Image.FromStream(ms)
                            ' Image.FromStream needs its stream to stay open. Copying into a new
                            ' Bitmap detaches the result so the MemoryStream and the source image
                            ' can be disposed here.
                            Return New Bitmap(img)
                        End Using
                    End Using
                End Using
            Else
                ' Only a captureTimeout marker in the reply produces a message. Any other reply
                ' without a URL returns Nothing silently.
                If sOutput.IndexOf("captureTimeout") > -1 Then MessageBox.Show("ERROR: timeout - nema osobe u kadru", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Return Nothing
    End Function

    'KREIRA USERS NA UREDJAJU
    Public Async Function USER_CreateOnTterminal(oIskaznica As MEM_MembershipCard, Optional bShowError As Boolean = False) As Task(Of String)
        Try
            Dim sIme As String = oIskaznica.ContactName
            Dim sPrezime As String = oIskaznica.IDENTIFICATION
            Dim sEMPLOYEE_NO As String = oIskaznica.ID

            'UCITAJ SLIKU ISKAZNICE
            Dim oImage As Image = Nothing
            ' oImage stays Nothing when the card has no usable picture, and the face upload below
            ' is then skipped.
            DRATATO.mod_Functions.Byte2Image(oImage, oIskaznica.IMAGE_CLAN)

            'OBRIŠI IZ UREDJAJA
            If Await CheckIfUserExistsAsync(sEMPLOYEE_NO) Then
                ' Deleting first means the create that follows starts with no record for this
                ' employee number, so running the sync again replaces the user.
                Await DeleteUserAsync(sEMPLOYEE_NO)
            End If

            'KREIRAJ USER-A
            Await CreateUserAsync(sEMPLOYEE_NO, sIme, oIskaznica.DATE_VALIDITY)

            'UPLOADUJ SLIKU
            If oImage IsNot Nothing Then
                ' The face is uploaded only after the user record exists, because the upload links
                ' the face to the same employee number. If the upload fails, the user stays on the
                ' device without a face and the error string is returned. Using disposes the image
                ' once the upload finishes.
                Using oImage
                    Await UploadFaceAsync(sEMPLOYEE_NO, oImage)
                End Using
            End If
            Return ""
        Catch ex As Exception
            Return DEVICE_IP & " --> " & ex.Message
        End Try
    End Function

    'CHECK IF DEVICE SUPPORTS ENROLLMENT 
    Public Async Sub CheckFaceEnrollmentSupportedAsync()
        ' Declared Async Sub, so callers cannot await it or see its exceptions. It builds its own
        ' client without the 15-second timeout and prints nothing when the GET succeeds.
        Dim endpoint As String = DEVICE_IP & "/ISAPI/Intelligent/FDLib/FaceDataRecord?format=json"

        Dim handler As New HttpClientHandler()
        handler.Credentials = New NetworkCredential(USERNAME, PASSWORD)

        Using client As New HttpClient(handler)
            Dim request As New HttpRequestMessage(HttpMethod.Get, endpoint)

            Try
                Dim response As HttpResponseMessage = Await client.SendAsync(request)

                Using response
                    Dim respContent As String = Await response.Content.ReadAsStringAsync()
                    If Not response.IsSuccessStatusCode Then
                        ' A failed status whose body names notSupport or methodNotAllowed is
                        ' reported as unsupported. Any other failure prints the status code and
                        ' body.
                        If respContent.Contains("notSupport") OrElse respContent.Contains("methodNotAllowed") Then
                            Console.WriteLine("❌ Remote face enrolment NIJE podržan na ovom uređaju.")
                        Else
                            Console.WriteLine("⚠️ Nešto je pošlo po zlu: " & CInt(response.StatusCode) & " " & respContent)
                        End If
                    End If
                End Using
            Catch ex As Net.Http.HttpRequestException
                ' Some handlers wrap the device's error reply in an inner WebException. Its body
                ' is read only to look for the same two markers.
                If TypeOf ex.InnerException Is WebException Then
                    Dim ex2 As WebException = CType(ex.InnerException, WebException)
                    If ex2.Response IsNot Nothing Then
                        Using reader As New StreamReader(ex2.Response.GetResponseStream())
                            Dim content As String = reader.ReadToEnd()
                            If content.Contains("notSupport") OrElse content.Contains("methodNotAllowed") Then
                                Console.WriteLine("❌ Remote face enrolment NIJE podržan na ovom uređaju.")
                            End If
                        End Using
                    End If
                End If
                ' This line always runs in the catch, even after the "not supported" line has been
                ' printed.
                Console.WriteLine("⚠️ Nešto je pošlo po zlu: " & ex.Message)

            End Try
        End Using
    End Sub



    ''' <summary>
    ''' Shared JSON sender. Disposing the request also disposes its content. Callers receive the raw
    ''' body and never a failed reply, because a failed reply becomes an ApplicationException that
    ''' names the path and the device's error text.
    ''' </summary>
    Private Async Function SendJsonAsync(method As HttpMethod, relativeUrl As String, json As String) As Task(Of String)
        Dim url As String = $"{DEVICE_IP}{relativeUrl}"
        Dim content As New StringContent(json, Encoding.UTF8, "application/json")
        Using req As New HttpRequestMessage(method, url)
            req.Content = content

            Using resp = Await http.SendAsync(req)
                Dim body = Await resp.Content.ReadAsStringAsync()

                If Not resp.IsSuccessStatusCode Then
                    Throw New ApplicationException($"HTTP {CInt(resp.StatusCode)} on {relativeUrl}: {body}")
                End If
                Return body
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same contract as SendJsonAsync but labels the body as application/xml. The XML callers use
    ''' it for the PUT and POST commands.
    ''' </summary>
    Private Async Function SendXML(method As HttpMethod, relativeUrl As String, sXML As String) As Task(Of String)
        Dim url As String = $"{DEVICE_IP}{relativeUrl}"
        Dim content As New StringContent(sXML, Encoding.UTF8, "application/xml")
        Using req As New HttpRequestMessage(method, url)
            req.Content = content
            Using resp = Await http.SendAsync(req)
                Dim body = Await resp.Content.ReadAsStringAsync()

                If Not resp.IsSuccessStatusCode Then
                    Throw New ApplicationException($"HTTP {CInt(resp.StatusCode)} on {relativeUrl}: {body}")
                End If
                Return body
            End Using
        End Using
    End Function

    ''' <summary>
    ''' GET counterpart of the two senders. It has the same rule of throwing on any non-success
    ''' status.
    ''' </summary>
    Private Async Function SendGetAsync(relativeUrl As String) As Task(Of String)
        Dim url As String = $"{DEVICE_IP}{relativeUrl}"

        Using resp = Await http.GetAsync(url)
            Dim body = Await resp.Content.ReadAsStringAsync()

            If Not resp.IsSuccessStatusCode Then
                Throw New ApplicationException($"HTTP {CInt(resp.StatusCode)} on {relativeUrl}: {body}")
            End If
            Return body
        End Using
    End Function

    Private Async Function CheckIfCardExistsAsync(cardNo As String) As Task(Of Boolean)
        ' cardNo is placed into the JSON text unescaped. The search asks for at most 50 results
        ' from position 0.
        Dim json As String = $"{{""CardInfoSearchCond"":{{""searchID"":""1"",""searchResultPosition"":0,""maxResults"":50,""CardInfo"":{{""cardNo"":""{cardNo}""}}}}}}"
        Dim result As String = Await SendJsonAsync(HttpMethod.Post, "/ISAPI/AccessControl/CardInfo/Search?format=json", json)
        ' Primer pravilnog JSON responsa:
        ' {"CardInfoSearch": { "searchID": "1", "totalMatches": 1, "CardInfo": [...] } }
        If result.Contains("""totalMatches"":") Then
            Dim tmIndex As Integer = result.IndexOf("""totalMatches"":", StringComparison.OrdinalIgnoreCase)
            If tmIndex >= 0 Then
                ' 15 is the length of "totalMatches": including both quotes and the colon. A reply
                ' such as "totalMatches":3, takes the digits "3" and returns True. If a space
                ' follows the colon, no digits are taken, TryParse leaves 0 and the result is
                ' False.
                Dim substr As String = result.Substring(tmIndex + 15)
                Dim totalMatchesStr As String = New String(substr.TakeWhile(Function(c) Char.IsDigit(c)).ToArray())
                Dim totalMatches As Integer = 0
                Integer.TryParse(totalMatchesStr, totalMatches)
                Console.WriteLine($"Card search totalMatches = {totalMatches}")
                Return (totalMatches > 0)
            End If
        End If

        ' Fallback: Ako ne možeš da detektuješ ništa (npr. greška), regresuj na staro ponašanje:
        Return result.Contains("""CardInfo""")
    End Function
    Private Async Function CheckIfUserExistsAsync(employeeNo As String) As Task(Of Boolean)
        ' Same search shape as the card check, keyed by one employee number. The value is inserted
        ' unescaped.
        Dim json As String = $"{{""UserInfoSearchCond"":{{""searchID"":""1"",""searchResultPosition"":0,""maxResults"":50,""EmployeeNoList"":[{{""employeeNo"":""{employeeNo.ToString}""}}]}}}}"
        Dim result As String = Await SendJsonAsync(HttpMethod.Post, "/ISAPI/AccessControl/UserInfo/Search?format=json", json)
        If result.Contains("""totalMatches"":") Then
            Dim tmIndex As Integer = result.IndexOf("""totalMatches"":", StringComparison.OrdinalIgnoreCase)
            If tmIndex >= 0 Then
                Dim substr As String = result.Substring(tmIndex + 15)
                Dim totalMatchesStr As String = New String(substr.TakeWhile(Function(c) Char.IsDigit(c)).ToArray())
                Dim totalMatches As Integer = 0
                ' This hand-parsed count is only logged. The decision comes from the JSON parse
                ' below, which throws, with no local catch, if the reply has no UserInfoSearch
                ' object.
                Integer.TryParse(totalMatchesStr, totalMatches)
                Console.WriteLine($"Card search totalMatches = {totalMatches}")
                'PROVERI INTEGER RESULTA CIME PROVERAVAS
                Dim jsonobject As JObject = JObject.Parse(result)
                ' Reading totalMatches from the parsed object also handles whitespace around the
                ' colon, which the substring scan above does not.
                Dim iTotalMAtches As Integer = jsonobject("UserInfoSearch").Item("totalMatches")
                Console.WriteLine("Total Matches: " & iTotalMAtches)
                ' When the reply has no totalMatches, the fallback looks for the key "UserInfo"
                ' with its closing quote, so the key "UserInfoSearch" does not match it.
                Return (iTotalMAtches <> 0)
            End If
        End If

        ' Fallback: Ako ne možeš da detektuješ ništa (npr. greška), regresuj na staro ponašanje:
        Return result.Contains("""UserInfo""")
    End Function
    ''' <summary>
    ''' Probes upward one number at a time from seed, with one GET per probe. If seed is 5 and 5 and
    ''' 6 exist, it returns "7". Because DoesUserExistAsync reports False on any error, an
    ''' unreachable device makes seed itself look free.
    ''' </summary>
    Private Async Function FindAvailableEmployeeNoAsync(seed As Integer) As Task(Of String)
        ' iterira dok u uređaju ne nađe broj koji ne postoji
        Dim candidate As Integer = seed
        While True
            If Not Await DoesUserExistAsync(candidate.ToString) Then
                Console.WriteLine($"Next free employeeNo: {candidate}")
                Return candidate.ToString ' našao sam slobodan employeeNo
            End If
            candidate += 1
            ' The upper limit is 99999999. Going past it throws instead of looping forever.
            If candidate > 99999999 Then Throw New ApplicationException("Ran out of employee numbers.")
        End While
    End Function

    Private Async Function DoesUserExistAsync(employeeNo As String) As Task(Of Boolean)
        Try
            ' Here the employee number is URL-escaped for the query string. Any exception,
            ' including a failed status from SendGetAsync or a timeout, counts as "no such user".
            Dim res = Await SendGetAsync($"/ISAPI/AccessControl/UserInfo/Record?format=json&employeeNo={Uri.EscapeDataString(employeeNo)}")
            Return res.Contains("""UserInfo""")
        Catch ex As Exception
            Return False
        End Try
    End Function

    'user objekat
    '{UserInfo: {
    'employeeNo: 3
    'name:	"..."
    'userType:	"normal"
    'closeDelayEnabled:	false
    'Valid: {
    '    enable:	true
    '    beginTime:	"2025-10-01T00:00:00"
    '    endTime:	"2035-10-07T00:00:00"
    '    timeType:	"local"
    '}
    'password:	""
    'doorRight:	""
    'RightPlan:	[
    '	0: {doorNo: 1, planTemplateNo: "1"}	]
    'maxOpenDoorTime: 0
    'openDoorTime: 0
    'roomNumber:	0
    'floorNumber:	0
    'doubleLockRight:	false
    'alwaysOpenRight:	false
    'checkUser:	true
    '}}
    Private Async Function CreateUserAsync(employeeNo As String, name As String, datValid As DateTime) As Task
        ' Validity starts at the current local time to the second. It ends at 23:59:59 on the
        ' calendar day of datValid when the validity date is mandatory, otherwise on the same
        ' calendar day nine years later (an expired card is then still admitted, and the date
        ' may be empty). With timeType local, the device reads both times by its own clock. name
        ' is escaped; employeeNo goes into the JSON text as it is, so it must not contain a
        ' double quote or a backslash.
        If Not G_POSTAVKE_MEMBERSHIP.IS_VALIDATION_DATE_MANDATORY Then datValid = Now.AddYears(9)
        ' The JSON is built by concatenation, so the field values go out exactly as written: door
        ' right "1", door 1 with plan template "1", and onlyVerify true. The reply body is
        ' discarded. Failure shows up only as the ApplicationException thrown by SendJsonAsync.
        Dim json As String = "{""UserInfo"" : {""employeeNo"": """ & employeeNo.ToString & """,""name"": """ & EscapeJson(name) & """,""userType"": ""normal"", ""Valid"" : {""enable"": true,""beginTime"": """ & Now.ToString("yyyy-MM-ddTHH:mm:ss") & """,""endTime"": """ & datValid.ToString("yyyy-MM-ddT23:59:59") & """, ""timeType"": ""local""},""doorRight"": ""1"",""RightPlan"": [{""doorNo"": 1,""planTemplateNo"": ""1""}],""onlyVerify"":true}}"
        Dim result As String = Await SendJsonAsync(HttpMethod.Post, "/ISAPI/AccessControl/UserInfo/Record?format=json", json)
    End Function

    ''' <summary>
    ''' Deletes by employee number with a single-entry list, sent as PUT. employeeNo is unescaped,
    ''' and the reply is ignored unless its status fails.
    ''' </summary>
    Private Async Function DeleteUserAsync(employeeNo As String) As Task
        Dim json As String = "{""UserInfoDetail"": {""mode"": ""byEmployeeNo"",""employeeNoList"": [{""employeeNo"":""" & employeeNo & """}]}}"
        Dim result As String = Await SendJsonAsync(HttpMethod.Put, "/ISAPI/AccessControl/UserInfoDetail/Delete?format=json", json)
    End Function

    ''' <summary>
    ''' Binds a card number to an employee with PUT. Both values go into the JSON text unescaped,
    ''' and the card type is always normalCard without leader rights.
    ''' </summary>
    Private Async Function AssignCardAsync(employeeNo As String, cardNo As String) As Task
        Dim json As String = $"{{""CardInfo"":{{""employeeNo"":""{employeeNo}"",""cardNo"":""{cardNo}"",""cardType"":""normalCard"",""leaderCard"":false}}}}"
        Dim result As String = Await SendJsonAsync(HttpMethod.Put, "/ISAPI/AccessControl/CardInfo/Record?format=json", json)
    End Function

    ''' <summary>
    ''' Uses its own client with the same credentials but without the shared 15-second timeout, so
    ''' HttpClient's default timeout applies. The caller owns oIMAGE and must keep it undisposed
    ''' until this task completes.
    ''' </summary>
    Private Async Function UploadFaceAsync(employeeNo As String, oIMAGE As Image) As Task
        Dim url As String = $"{DEVICE_IP}/ISAPI/Intelligent/FDLib/FDSetUp?format=json"

        Dim handler As New HttpClientHandler()
        handler.Credentials = New NetworkCredential(USERNAME, PASSWORD)
        Using client As New HttpClient(handler)
            ' The boundary includes the current tick count, so it differs between calls.
            Dim boundary As String = "----hikvb" & DateTime.Now.Ticks.ToString()
            Dim mpc As New MultipartFormDataContent(boundary)
            ' Replacing the header makes the Content-Type carry the generated boundary value as
            ' plain text.
            mpc.Headers.ContentType = MediaTypeHeaderValue.Parse("multipart/form-data; boundary=" & boundary)

            ' JSON meta deo
            Dim jsonMeta As String = $"{{""faceLibType"":""blackFD"",""FDID"":""1"",""FPID"":""{employeeNo}""}}"
            Dim jsonContent As New StringContent(jsonMeta, Encoding.UTF8, "application/json")
            jsonContent.Headers.ContentDisposition = New ContentDispositionHeaderValue("form-data") With {.Name = "FaceDataRecord"}
            mpc.Add(jsonContent)

            'JPG
            Dim jpgBytes As Byte()
            Using ms As New MemoryStream()
                ' The image is always re-encoded as JPEG, whatever its source format, to match the
                ' image/jpeg part header.
                oIMAGE.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                jpgBytes = ms.ToArray()
            End Using

            ' SLIKA 
            Dim imageContent As New ByteArrayContent(jpgBytes)
            imageContent.Headers.ContentType = MediaTypeHeaderValue.Parse("image/jpeg")
            ' Path.GetFileName returns employeeNo unchanged unless it contains a path separator,
            ' in which case only the part after the last separator is kept.
            imageContent.Headers.ContentDisposition = New ContentDispositionHeaderValue("form-data") With {.Name = "img", .FileName = IO.Path.GetFileName(employeeNo)}
            mpc.Add(imageContent)
            Using req As New HttpRequestMessage(HttpMethod.Put, url)
                req.Content = mpc
                Using resp = Await client.SendAsync(req)
                    Dim body = Await resp.Content.ReadAsStringAsync()
                    ' A failed upload throws with the device's reply text. USER_CreateOnTterminal
                    ' turns this into its returned error string.
                    If Not resp.IsSuccessStatusCode Then Throw New ApplicationException($"Face upload failed (HTTP {CInt(resp.StatusCode)}): {body}")
                End Using
            End Using
        End Using
    End Function

End Class
