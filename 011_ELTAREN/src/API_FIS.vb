' Talks to a FIS web service over JSON: it verifies a participant, verifies a product list,
' submits sales and downloads a catalog, all against a base URL fixed in the constructor and with
' an X-API-KEY header. FIS_VERIFIKACIJA_BILL_CUSTOMER reads a scanned card and calls
' FIS_VERIFIKACIJA_SUDIONIKA, which leaves the returned level code in m_CUSTOMER_LEVEL for the
' bill. FIS_KATALOG_GET fills _RES, then starts a BackgroundWorker that writes each item to the
' database while a modal progress form, fed by ProgressChanged and closed on completion, holds the
' caller. Failures are shown in message boxes and reported as False rather than thrown.
' GetFIS_Product_by_Artical_ID reads the global G_FIS_KATALOG table, not the service.
Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Net.Http
Imports DRATATO
Imports Newtonsoft.Json

Public Class API_FIS
    ''' <summary>
    ''' Read from local settings when the instance is created, and sent as the X-API-KEY header on
    ''' every request.
    ''' </summary>
    Dim m_API_KEY As String = G_Postavke_LOCAL.FIS_API_KEY

    ''' <summary>
    ''' Each request method strips one trailing slash from this before appending its endpoint path,
    ''' so the trimmed value persists for later calls.
    ''' </summary>
    Dim m_API_URL As String

    ''' <summary>
    ''' Set only when a participant verification returns 200; FIS_VERIFIKACIJA_BILL_CUSTOMER copies
    ''' it straight after its own successful call.
    ''' </summary>
    Dim m_CUSTOMER_LEVEL As Integer

    ''' <summary>
    ''' Shared by all request methods and overwritten by each one; it holds only the latest response
    ''' that arrived without an exception.
    ''' </summary>
    Dim _RESPONSE As HttpWebResponse

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whichever worker FIS_KATALOG_GET
    ''' assigns here.
    ''' </summary>
    Dim WithEvents m_bwWORK As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Shared between FIS_KATALOG_GET, which shows it, and the worker handlers, which update and
    ''' close it.
    ''' </summary>
    Dim _FRM_PROGRESS As frm_HELP_PROGRES

    ''' <summary>
    ''' Catalog items from the latest download; DoWork reads it on the worker thread, so it must be
    ''' set before the worker starts.
    ''' </summary>
    Dim _RES As FIS_KATALOG_ITEM()

    Public Sub New()
        ' The host is chosen once at construction, so a change to TEST_MODE needs a new instance; the local setting
        ' FIS_API_URL, when set, replaces it.
        If G_Postavke_LOCAL.TEST_MODE = True Then
            m_API_URL = "https://fis-test.mps.hr/fis/fis-sales-connector"
        Else
            m_API_URL = "https://fis.mps.hr/fis-sales-connector"
        End If
        If G_Postavke_LOCAL.FIS_API_URL <> "" Then m_API_URL = G_Postavke_LOCAL.FIS_API_URL
    End Sub

    ''' <summary>
    ''' Returns False on a cancelled dialog, a scan shorter than 11 characters, a failed
    ''' verification or any exception, which is caught here without a message; on success the bill
    ''' gets the OIB and the verified level code.
    ''' </summary>
    Public Function FIS_VERIFIKACIJA_BILL_CUSTOMER(ByRef oBill As FIN_Bill) As Boolean
        '---------------------------------------
        Try
            Dim oFRM As New frm_HELP_EditTxt_ORIG("", False, "Provjera ovlaštenja kupca SZB od strane FIS-a. " & vbNewLine & "Skenirajte iskaznicu", 11, False, True, False)
            oFRM.ShowDialog()
            ' Any result other than OK, including closing the dialog, ends without contacting the
            ' service.
            If oFRM.DialogResult <> Windows.Forms.DialogResult.OK Then Return False
            ' The check runs after Trim, so "  1234567890  " counts as 10 characters and is
            ' refused.
            If oFRM.CHOSED_VALUE.Trim.Length < 11 Then
                MessageBox.Show("Neispravan OIB. Mora inati 11 karaktera.!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return False
            End If
            ' Only the first 11 characters of the trimmed scan are used as the OIB, so a card that
            ' yields a longer string still verifies.
            If FIS_VERIFIKACIJA_SUDIONIKA(oFRM.CHOSED_VALUE.Trim.Substring(0, 11), 2) = True Then
                oBill.BL_FIS_CUST_OIB = oFRM.CHOSED_VALUE.Trim.Substring(0, 11)
                ' m_CUSTOMER_LEVEL was set by the verification call just above, so it belongs to
                ' this OIB.
                oBill.BL_FIS_CUST_USAGETYPECODE = m_CUSTOMER_LEVEL
                oFRM.Dispose()
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' iTip 1 posts type "seller" and 2 posts "customer"; any other value is refused before a
    ''' request is built. On HTTP 200 the body's expertLevelCode goes to m_CUSTOMER_LEVEL and True
    ''' is returned, while every other path returns False after showing a message.
    ''' </summary>
    Public Function FIS_VERIFIKACIJA_SUDIONIKA(ByVal sOIB As String, ByVal iTip As Integer) As Boolean

        Dim serialiser As New System.Web.Script.Serialization.JavaScriptSerializer()
        Dim sJSON As String = ""
        Try

            If iTip > 2 Or iTip < 1 Then
                MessageBox.Show("Neispravan tip sudionika Tip='" & iTip.ToString & "'!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Return False
            End If

            Dim ver_SUDIONIK As New FIS_VERIFIKACIJA_SUDIONIKA
            ver_SUDIONIK.oib = sOIB
            If iTip = 1 Then
                ver_SUDIONIK.type = "seller"
            ElseIf iTip = 2 Then
                ver_SUDIONIK.type = "customer"
            End If

            ' ServicePointManager is process-wide, so forcing TLS 1.2 here also applies to every
            ' later request in the process.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            ' Only one slash is removed, so "…/x//" becomes "…/x/" and the path appended below
            ' would still carry a doubled slash.
            If m_API_URL.EndsWith("/") Then
                m_API_URL = m_API_URL.Substring(0, m_API_URL.Length - 1)
            End If

            Dim Client As New HttpClient()
            Dim encoding As New UTF8Encoding()

            ' JavaScriptSerializer uses the property names as keys, giving a body like
            ' {"oib":"12345678901","type":"customer"}.
            sJSON = serialiser.Serialize(ver_SUDIONIK)

            Dim request As WebRequest = WebRequest.Create(m_API_URL & "/api/external/v1/verify/participant")
            request.ContentType = "application/json"
            request.Headers.Add("X-API-KEY", m_API_KEY)
            request.Method = "POST"
            Dim byteArray As Byte() = encoding.GetBytes(sJSON)
            ' ContentLength is the UTF-8 byte count, not the character count; a character such as
            ' "č" takes two bytes.
            request.ContentLength = byteArray.Length

            Dim dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            ' HttpWebRequest raises WebException for 4xx and 5xx statuses, so those bodies are
            ' read in the WebException catch; the Else below sees only other non-200 statuses.
            _RESPONSE = request.GetResponse()
            Dim dataStream_In As Stream = _RESPONSE.GetResponseStream()

            Dim reader As New StreamReader(dataStream_In)
            Dim responseFromServer As String = reader.ReadToEnd()
            If _RESPONSE.StatusCode = HttpStatusCode.OK Then
                Dim fisRes As FIS_RESPONSE_VERIFY_PARTICIPANT_200 = serialiser.Deserialize(Of FIS_RESPONSE_VERIFY_PARTICIPANT_200)(responseFromServer)
                m_CUSTOMER_LEVEL = fisRes.expertLevelCode
                Return True
            Else
                ' Bodies of 10 characters or fewer produce no message at all; longer ones are
                ' shown with the sent JSON, which is also copied to the clipboard.
                If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                    Clipboard.SetText(sJSON)
                    MessageBox.Show(responseFromServer & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Catch ex As WebException When ex.Response IsNot Nothing
            Dim respStream As HttpWebResponse = ex.Response

            Dim reader As New StreamReader(respStream.GetResponseStream())
            Dim responseFromServer As String = reader.ReadToEnd()

            If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                ' The error body is read as one object, and only its local-language message is
                ' displayed.
                Dim fisRes_400 As FIS_RESPONSE_400_VERIFY_PARTICIPANT = serialiser.Deserialize(Of FIS_RESPONSE_400_VERIFY_PARTICIPANT)(responseFromServer)
                MessageBox.Show(fisRes_400.verificationErrorMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(responseFromServer & vbNewLine & ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            Return False
        Catch ex As Exception
            ' Shows the exception text together with the JSON that was sent, which is empty if
            ' serialization itself failed.
            MessageBox.Show(ex.Message & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Follows the same request pattern as participant verification, posting the serialized
    ''' FIS_VERIFIKACIJA to the product endpoint; True only on HTTP 200.
    ''' </summary>
    Public Function FIS_VERIFIKACIJA_PRODUCT_LIST(ByVal oFIS_VERIFIKACIJA As FIS_VERIFIKACIJA) As Boolean

        Dim serialiser As New System.Web.Script.Serialization.JavaScriptSerializer()
        Dim sJSON As String = ""
        Try

            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            If m_API_URL.EndsWith("/") Then
                m_API_URL = m_API_URL.Substring(0, m_API_URL.Length - 1)
            End If

            Dim Client As New HttpClient()
            Dim encoding As New UTF8Encoding()

            sJSON = serialiser.Serialize(oFIS_VERIFIKACIJA)

            Dim request As WebRequest = WebRequest.Create(m_API_URL & "/api/external/v1/verify/product")
            request.ContentType = "application/json"
            request.Headers.Add("X-API-KEY", m_API_KEY)
            request.Method = "POST"
            Dim byteArray As Byte() = encoding.GetBytes(sJSON)
            request.ContentLength = byteArray.Length

            Dim dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            _RESPONSE = request.GetResponse()
            Dim dataStream_In As Stream = _RESPONSE.GetResponseStream()

            Dim reader As New StreamReader(dataStream_In)
            Dim responseFromServer As String = reader.ReadToEnd()
            If _RESPONSE.StatusCode = HttpStatusCode.OK Then
                Return True
            Else
                If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                    Clipboard.SetText(sJSON)
                    MessageBox.Show(responseFromServer & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Catch ex As WebException When ex.Response IsNot Nothing
            Dim respStream As HttpWebResponse = ex.Response

            Dim reader As New StreamReader(respStream.GetResponseStream())
            Dim responseFromServer As String = reader.ReadToEnd()

            If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                ' Here the error body is a JSON array of per-product results, and only element 0's
                ' message is shown, so a second failing product is not reported.
                Dim fisRes_400 As List(Of FIS_RESPONSE_400_VERIFY_PRODUCT_LIST) = serialiser.Deserialize(Of List(Of FIS_RESPONSE_400_VERIFY_PRODUCT_LIST))(responseFromServer)
                MessageBox.Show(fisRes_400(0).verificationErrorMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                ' Unlike the other methods, short error bodies are shown without ex.Message.
                MessageBox.Show(responseFromServer, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Posts the whole list of bill items as one JSON array to the sales endpoint. Both exception
    ''' paths also pass the sent JSON to ErrorFileWrite, but a non-200 status that raises no
    ''' exception does not.
    ''' </summary>
    Public Function FIS_SEND_BILL_DATA(ByVal oBill_items As List(Of FIS_BILL_ITEM_SEND)) As Boolean
        Dim serialiser As New System.Web.Script.Serialization.JavaScriptSerializer()
        Dim sJSON As String = ""
        Try

            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            If m_API_URL.EndsWith("/") Then
                m_API_URL = m_API_URL.Substring(0, m_API_URL.Length - 1)
            End If

            Dim Client As New HttpClient()
            Dim encoding As New UTF8Encoding()

            sJSON = serialiser.Serialize(oBill_items)

            Dim request As WebRequest = WebRequest.Create(m_API_URL & "/api/external/v1/sales")
            request.ContentType = "application/json"
            request.Headers.Add("X-API-KEY", m_API_KEY)
            request.Method = "POST"
            Dim byteArray As Byte() = encoding.GetBytes(sJSON)
            request.ContentLength = byteArray.Length

            Dim dataStream As Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            _RESPONSE = request.GetResponse()
            Dim dataStream_In As Stream = _RESPONSE.GetResponseStream()

            Dim reader As New StreamReader(dataStream_In)
            Dim responseFromServer As String = reader.ReadToEnd()
            If _RESPONSE.StatusCode = HttpStatusCode.OK Then
                Return True
            Else
                If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                    Clipboard.SetText(sJSON)
                    MessageBox.Show(responseFromServer & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Catch ex As WebException When ex.Response IsNot Nothing
            Dim respStream As HttpWebResponse = ex.Response

            Dim reader As New StreamReader(respStream.GetResponseStream())
            Dim responseFromServer As String = reader.ReadToEnd()

            If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                ' Sales errors are read with the participant error shape, and only
                ' verificationErrorMessage is displayed.
                Dim fisRes_400 As FIS_RESPONSE_400_VERIFY_PARTICIPANT = serialiser.Deserialize(Of FIS_RESPONSE_400_VERIFY_PARTICIPANT)(responseFromServer)
                MessageBox.Show(fisRes_400.verificationErrorMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(responseFromServer & vbNewLine & ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

            ' Runs after the message box is dismissed and receives the exact JSON that was posted.
            ErrorFileWrite(sJSON)

            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ErrorFileWrite(sJSON)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Exactly one matching catalog row yields a FIS_PRODUCT with packagingId and pppId and sets
    ''' iType through ByRef to the row's usage type code. With more than one match a message is
    ''' shown and Nothing returned; iType changes only in the single-row case.
    ''' </summary>
    Public Function GetFIS_Product_by_Artical_ID(ByVal iART_ID As Integer, ByRef iType As Integer) As FIS_PRODUCT
        'FISK_PACKAGING_ID,FISK_PPPID
        Try
            ' The global table is loaded once on first use; later calls reuse it without
            ' refreshing.
            If G_FIS_KATALOG Is Nothing Then GetFIS_Katalog()
            ' The filter is built by concatenation, e.g. article 42 gives "ART_ID=42".
            Dim dtROWS As DataRow() = G_FIS_KATALOG.Select("ART_ID=" & iART_ID.ToString)
            ' DataTable.Select returns an empty array when nothing matches, so zero matches pass
            ' both branches below and end in Return Nothing without a message.
            If dtROWS Is Nothing Then Return Nothing
            If dtROWS.Count = 1 Then
                Dim oFIS_PRODUCT As New FIS_PRODUCT
                ' If CInt cannot convert what GetValue returns, the exception is shown by the
                ' catch below and Nothing is returned.
                oFIS_PRODUCT.packagingId = CInt(GetValue(dtROWS(0), "FISK_PACKAGING_ID"))
                oFIS_PRODUCT.pppId = CInt(GetValue(dtROWS(0), "FISK_PPPID"))
                iType = CInt(GetValue(dtROWS(0), "FISK_PACKAGING_USAGETYPECODE"))
                Return oFIS_PRODUCT
            ElseIf dtROWS.Count > 1 Then
                SHOW_EXCEPTION_MESSAGE("Sredstvo je vezano za više artikala!!!!")
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        Return Nothing
    End Function


    '----------------------------------------------------------------------------------------
    '-----------FIS CALATAG SHODA---------------
    '-------------------------------------------------------------------------
    Public Function FIS_KATALOG_GET() As Boolean

        ' Downloads the catalog with a GET, deserializes it into _RES, then starts the database
        ' import and shows progress modally. It returns True once the dialog closes, whether the
        ' import finished or was cancelled.
        Dim serialiser As New System.Web.Script.Serialization.JavaScriptSerializer()
        Dim sJSON As String = ""
        Try

            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            If m_API_URL.EndsWith("/") Then
                m_API_URL = m_API_URL.Substring(0, m_API_URL.Length - 1)
            End If

            Dim Client As New HttpClient()
            Dim encoding As New UTF8Encoding()

            '?startDate=2021-08-04&endDate=2021-09-27&usageTypesContains=true

            Dim sURL As String = m_API_URL & "/api/external/v1/plant-protection-product"
            ' Start and end are both built from Now, so the query covers only the current date in
            ' the format DateToSQL_StringFormat produces.
            sURL = sURL & "?startDate=" & DateToSQL_StringFormat(Now, False) & "&endDate=" & DateToSQL_StringFormat(Now, False) & "&usageTypesContains=true"

            Dim request As WebRequest = WebRequest.Create(sURL)
            request.ContentType = "application/json"
            request.Headers.Add("X-API-KEY", m_API_KEY)
            request.Method = "GET"

            _RESPONSE = request.GetResponse()
            Dim dataStream_In As Stream = _RESPONSE.GetResponseStream()

            Dim reader As New StreamReader(dataStream_In)
            Dim responseFromServer As String = reader.ReadToEnd()
            If _RESPONSE.StatusCode = HttpStatusCode.OK Then
                ' Newtonsoft is used here rather than JavaScriptSerializer; an empty body would
                ' leave _RES as Nothing and _RES.Count below would throw into the general catch.
                _RES = Newtonsoft.Json.JsonConvert.DeserializeObject(Of FIS_KATALOG_ITEM())(responseFromServer)

                ' A fresh worker is made for each download; assigning the WithEvents field rebinds
                ' the handlers to it.
                m_bwWORK = New System.ComponentModel.BackgroundWorker()
                m_bwWORK.WorkerSupportsCancellation = True
                m_bwWORK.WorkerReportsProgress = True

                ' When this runs on the UI thread, progress and completion events are posted back
                ' to it and handled only once ShowDialog pumps messages, so they reach the form
                ' created next.
                m_bwWORK.RunWorkerAsync()

                ' The bar runs from 0 to the item count, and each report carries a 0-based row
                ' index, so with 3 items the last report is 2.
                _FRM_PROGRESS = New frm_HELP_PROGRES("", "Rekapitulacija prodaje po artiklima", 0, _RES.Count, True)
                ' Cancel only sets CancellationPending; DoWork checks it before each item, so the
                ' item being written still completes.
                If _FRM_PROGRESS.ShowDialog = DialogResult.Cancel Then
                    m_bwWORK.CancelAsync()
                End If
                Return True

                '-------------------------------------------------------------------------------------------
            Else
                ' A GET sends no body, so sJSON is empty here and only the server text appears.
                If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                    MessageBox.Show(responseFromServer & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Catch ex As WebException When ex.Response IsNot Nothing
            Dim respStream As HttpWebResponse = ex.Response

            Dim reader As New StreamReader(respStream.GetResponseStream())
            Dim responseFromServer As String = reader.ReadToEnd()

            If Not responseFromServer Is Nothing And responseFromServer.Length > 10 Then
                ' Catalog errors are read with the participant error shape.
                Dim fisRes_400 As FIS_RESPONSE_400_VERIFY_PARTICIPANT = serialiser.Deserialize(Of FIS_RESPONSE_400_VERIFY_PARTICIPANT)(responseFromServer)
                MessageBox.Show(fisRes_400.verificationErrorMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(responseFromServer & vbNewLine & ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & sJSON, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Runs on the worker thread and writes each downloaded item through DAL_DB_FIS on G_ConString,
    ''' checking for cancellation before each item. A failed item shows a message and the loop goes
    ''' on, and progress is reported after every item, failed or not.
    ''' </summary>
    Private Sub bwPrint_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles m_bwWORK.DoWork
        Try

            Dim iROW As Integer
            Dim DC As New DAL_DB_FIS(G_ConString)
            Try

                For iROW = 0 To _RES.Count - 1
                    Try
                        If m_bwWORK.CancellationPending Then
                            Exit For
                        End If
                        DC.FIS_KATALOG_INSRT_UPDATE(_RES(iROW))
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    End Try
                    ' The percent argument is always 0; the row index travels in UserState, which
                    ' ProgressChanged passes to SetProgres.
                    m_bwWORK.ReportProgress(0, iROW)
                Next
            Catch ex As Exception
                SHOW_EXCEPTION_MESSAGE(ex.Message)
            End Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Guards against a form that is Nothing or already disposed, for example after the user
    ''' cancelled and the dialog closed.
    ''' </summary>
    Private Sub bwPrint_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles m_bwWORK.ProgressChanged
        Try
            If Not _FRM_PROGRESS Is Nothing Then
                If Not _FRM_PROGRESS.IsDisposed Then
                    _FRM_PROGRESS.SetProgres(CInt(e.UserState), 0)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes and disposes the form when DoWork ends, after all items or on cancellation, which
    ''' ends the ShowDialog call in FIS_KATALOG_GET if it is still open.
    ''' </summary>
    Private Sub m_bwWORK_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles m_bwWORK.RunWorkerCompleted
        Try
            If Not _FRM_PROGRESS.IsDisposed Then
                _FRM_PROGRESS.Close()
                _FRM_PROGRESS.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

''' <summary>
''' Request body for participant verification; the lowercase property names become the JSON keys as
''' they stand.
''' </summary>
Public Class FIS_VERIFIKACIJA_SUDIONIKA 'JSON
    Public Property oib As String
    Public Property type As String
End Class

''' <summary>
''' Success body of participant verification; only expertLevelCode is read.
''' </summary>
Public Class FIS_RESPONSE_VERIFY_PARTICIPANT_200 'JSON
    Public Property expertLevel As String
    Public Property expertLevelCode As Integer
End Class

''' <summary>
''' Single-object error body, used for participant, sales and catalog errors.
''' </summary>
Public Class FIS_RESPONSE_400_VERIFY_PARTICIPANT 'JSON
    Public Property verificationErrorCode As Integer
    Public Property verificationErrorMessage As String
    Public Property verificationErrorMessageEng As String
End Class

''' <summary>
''' One element of the product verification error array, tying each error to its pppId and
''' packagingId.
''' </summary>
Public Class FIS_RESPONSE_400_VERIFY_PRODUCT_LIST 'JSON
    Public Property pppId As Integer
    Public Property packagingId As Integer

    Public Property verificationErrorCode As Integer
    Public Property verificationErrorMessage As String
    Public Property verificationErrorMessageEng As String
End Class
