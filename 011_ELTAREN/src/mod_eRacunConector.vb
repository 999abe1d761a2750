' Posts e-invoice XML to an external REST service and pulls outgoing-document statuses from three
' separate services, writing the results to the finance database through DAL_DB_FINANCE. Each HTTP
' routine picks a test or production endpoint from G_Postavke_LOCAL.TEST_MODE and reads the whole
' response body before closing it. On status 200 it deserializes the JSON into one of the record
' classes declared below and updates bills one element at a time; any other outcome throws. Two
' lookup functions turn provider status ids into labels or status digits. The remaining classes
' are plain field holders for invoice, import and warehouse documents.
Imports System.Net
Imports System.Net.Http
Imports System.IO
Imports System.Xml
Imports Newtonsoft.Json
Imports System.Text
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main

''' <summary>
''' The functions keep no state between calls and read G_Postavke_LOCAL afresh each time, so a
''' settings change takes effect on the next call.
''' </summary>
Public Module mod_eRacunConector

    ''' <summary>
    ''' Values are fixed explicitly from 1. The literals in eRacun_GetStatusFromID_MER use the same
    ''' numbers without referring to this enum, so renumbering a member here would silently stop
    ''' matching them.
    ''' </summary>
    Public Enum ERACUN_STATUS_TELRAVO
        ZAPRIMLJEN = 1
        U_SLANJU = 2
        POSLAN = 3
        ISPORUČEN = 4
        ODOBREN = 5
        ODBIJEN = 6
        PLACEN_SVE = 7
        PLACEN_DJELOMICNO = 8
        NEUSPJESNA_ISPORUKA = 9
        NIJE_OTVOREN_5_DANA = 10
    End Enum


#Region "FISKALIZACIJA 2.0"

    ''' <summary>
    ''' Returns True only after a 200 response whose id has been stored on the bill. Every other
    ''' path throws, so a caller never receives False.
    ''' </summary>
    Private Function eRacun_Pondi_FISKALIZACIJA2_Send(ByVal oBill As FIN_Bill, ByVal XMLeBILL As XmlDocument) As Boolean

        Try


            Dim oName As String
            ' Both branches give the same softwareId, so only the endpoint differs between test
            ' and production here.
            If G_Postavke_LOCAL.TEST_MODE Then
                oName = "Telravo-001"
            Else
                oName = "Telravo-001"
            End If

            ' The body serializes to JSON with the property names softwareId and document. The
            ' whole XML goes in as one string taken from InnerXml, so it travels escaped inside
            ' JSON.
            Dim request = New With {
                .softwareId = oName,
                .document = XMLeBILL.InnerXml
            }

            Dim json = JsonConvert.SerializeObject(request)
            Dim httpContent As StringContent = New StringContent(json, System.Text.Encoding.UTF8, "application/json")
            Dim response As HttpWebResponse

            'send request
            Dim url As Object
            If G_Postavke_LOCAL.TEST_MODE Then
                url = "https://test.eposlovanje.hr/api/v2/document/send"
            Else
                url = "https://eracun.eposlovanje.hr/api/v2/document/send"
            End If
            ' A non-empty FIN_ERACUN_URL overrides both hosts and gets the same path appended, so
            ' it is treated as a bare base address. A trailing slash in the setting would produce
            ' a double slash.
            If G_Postavke_LOCAL.FIN_ERACUN_URL <> "" Then url = G_Postavke_LOCAL.FIN_ERACUN_URL & "/api/v2/document/send"

            Dim oRequest As WebRequest = WebRequest.Create(url)

            oRequest.ContentType = "application/json"
            ' The token is sent exactly as configured, with no scheme prefix added here.
            oRequest.Headers.Add("Authorization", G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN)

            oRequest.Method = "POST"

            ' ContentLength must be the UTF-8 byte count, not the character count, because
            ' Croatian letters take two bytes. For example, "Račun" is 5 characters but 6 bytes.
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
            oRequest.ContentLength = byteArray.Length

            ' The body has to be written and the stream closed before GetResponse, which is what
            ' actually sends the request.
            Dim dataStream As Stream = oRequest.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()
            ' For 4xx and 5xx statuses GetResponse throws a WebException, so those reach the
            ' WebException handler rather than the Else branch below.
            response = CType(oRequest.GetResponse(), HttpWebResponse)

            Dim stream As Stream = response.GetResponseStream()
            Dim sr = New StreamReader(stream)
            Dim readToEnd = sr.ReadToEnd()
            ' The status code is captured before the response is closed.
            Dim oStatusCode As HttpStatusCode = response.StatusCode
            sr.Close()
            response.Close()

            ' Only 200 counts as success. Any other non-throwing status, such as 201, falls into
            ' Else and throws with the server body in the message.
            If oStatusCode = HttpStatusCode.OK Then
                Dim okZahtjev As DocumentSendResponse = JsonConvert.DeserializeObject(Of DocumentSendResponse)(readToEnd)

                Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
                ' The id returned by the service is saved against the bill together with the local
                ' send time.
                oDB.BILL_Update_Fiskal_F2(oBill.ID, okZahtjev.id, Now)

                Return True
            Else
                Throw New Exception("e-Račun se ne može poslati:" & vbLf & readToEnd)
            End If
        Catch exWeb As WebException
            ' When the server answered with an error status, its body becomes the message text.
            ' The WebException itself is not kept as the inner exception; only its own
            ' InnerException is passed on.
            If exWeb.Response IsNot Nothing Then
                Using response = CType(exWeb.Response, HttpWebResponse)
                    Using stream = New StreamReader(response.GetResponseStream)
                        Dim bodyStr = stream.ReadToEnd()
                        Console.WriteLine()
                        Throw New Exception("ERROR BODY: " & bodyStr, exWeb.InnerException)
                    End Using
                End Using
            Else
                ' No response exists for failures such as name resolution errors or timeouts, so
                ' only the message is kept.
                Throw New Exception(exWeb.Message, exWeb.InnerException)
            End If
        Catch ex As Exception
            ' This catches exceptions raised inside Try, including the non-200 throw above, and
            ' rewraps them with the same message and inner exception. Exceptions thrown from the
            ' WebException handler are not caught here, because sibling Catch blocks do not catch
            ' each other's throws.
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function

    ''' <summary>
    ''' This function has no return type and no Return statement, so it returns Nothing; its effect
    ''' is the database updates. It uses the same endpoint override and Authorization header rules
    ''' as the send routine.
    ''' </summary>
    Public Function eRacun_Pondi_FISKALIZACIJA2_UpdateStatus(ByVal dFromDate As Date, ByVal dModifiedFromDate As Date)
        Try
            Dim cName As String
            If G_Postavke_LOCAL.TEST_MODE Then
                cName = "Telravo-001"
            Else
                cName = "Telravo-001"
            End If

            ' 5. Izlazna pošta (Novi endpoint )

            'https://eracun.eposlovanje.hr/api/v2/document/outgoing?issuedFrom=2024-04-09T19:00:00.000Z&modifiedFrom=2024-04-09T19:00:00.000Z

            Dim url As Object
            If G_Postavke_LOCAL.TEST_MODE Then
                url = "https://test.eposlovanje.hr/api/v2/document/outgoing"
            Else
                url = "https://eracun.eposlovanje.hr/api/v2/document/outgoing"
            End If
            If G_Postavke_LOCAL.FIN_ERACUN_URL <> "" Then url = G_Postavke_LOCAL.FIN_ERACUN_URL & "/api/v2/document/outgoing"
            ' Nothing for a Date is the default value 0001-01-01. Passing that date omits
            ' issuedFrom and requests the list without a date filter.
            If dFromDate <> Nothing Then
                ' The whole query fragment is escaped, which leaves ? and = intact. Because url is
                ' an Object, += is a late-bound string concatenation.
                url += Uri.EscapeUriString("?issuedFrom=" & Mod_Main.Date_to_ISO_8601_string(dFromDate, False))
            End If

            Dim oRequest As WebRequest = WebRequest.Create((url))
            oRequest.ContentType = "application/json"
            oRequest.Headers.Add("Authorization", G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN)
            oRequest.Method = "GET"
            ' Only the response body matters for this GET; the ContentType header describes no
            ' payload.
            Dim response = CType(oRequest.GetResponse(), HttpWebResponse)
            Dim stream As Stream = response.GetResponseStream()
            Dim sr = New StreamReader(stream)
            Dim readToEnd = sr.ReadToEnd()
            Dim oStatusCode As HttpStatusCode = response.StatusCode
            sr.Close()
            response.Close()


            If oStatusCode = HttpStatusCode.OK Then

                ' The body is expected to be a JSON array. An empty array updates nothing. A
                ' literal null leaves Objects as Nothing, so Count throws and the generic handler
                ' rewraps the error.
                Dim Objects As List(Of PONDI_OUT_RN_OBJ) = JsonConvert.DeserializeObject(Of List(Of PONDI_OUT_RN_OBJ))(readToEnd)


                Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
                ' If one element's update throws, the loop stops, and the elements before it have
                ' already been passed to the database.
                For i = 0 To Objects.Count - 1
                    oDB.BILL_Update_Fiskal_STATUS(Objects(i))
                Next
            Else
                Throw New Exception("Greška:" & vbLf & readToEnd)
            End If

        Catch exWeb As WebException
            If exWeb.Response IsNot Nothing Then
                Using response = CType(exWeb.Response, HttpWebResponse)
                    Using stream = New StreamReader(response.GetResponseStream)
                        Dim bodyStr = stream.ReadToEnd()
                        Console.WriteLine()
                        Throw New Exception("ERROR BODY: " & bodyStr, exWeb.InnerException)
                    End Using
                End Using
            Else
                Throw New Exception(exWeb.Message, exWeb.InnerException)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' This follows the same flow as the previous routine, but with a different host, the query
    ''' parameter vrijemeOd and the X-API-KEY header. There is no FIN_ERACUN_URL override. The key
    ''' comes from the same FIN_ERACUN_API_TOKEN setting.
    ''' </summary>
    Public Function eRacun_Zlatni_RN_FISKALIZACIJA2_UpdateStatus(ByVal dFromDate As Date, ByVal dModifiedFromDate As Date)
        Try
            Dim cName As String
            If G_Postavke_LOCAL.TEST_MODE Then
                cName = "Telravo-001"
            Else
                cName = "Telravo-001"
            End If

            ' 5. Izlazna pošta (Novi endpoint )

            Dim url As Object
            If G_Postavke_LOCAL.TEST_MODE Then
                url = "https://test.zlatni-eracun.hr/api/v1/izlazni" 'Do not delete
            Else
                url = "https://app.zlatni-eracun.hr/api/v1/izlazni"
            End If
            ' As above, the default Date omits vrijemeOd and fetches without a date filter.
            If dFromDate <> Nothing Then
                url += Uri.EscapeUriString("?vrijemeOd=" & Mod_Main.Date_to_ISO_8601_string(dFromDate, False))
            End If

            Dim oRequest As WebRequest = WebRequest.Create((url))
            oRequest.ContentType = "application/json"
            oRequest.Headers.Add("X-API-KEY", G_Postavke_LOCAL.FIN_ERACUN_API_TOKEN)
            oRequest.Method = "GET"
            Dim response = CType(oRequest.GetResponse(), HttpWebResponse)
            Dim stream As Stream = response.GetResponseStream()
            Dim sr = New StreamReader(stream)
            Dim readToEnd = sr.ReadToEnd()
            Dim oStatusCode As HttpStatusCode = response.StatusCode
            sr.Close()
            response.Close()


            If oStatusCode = HttpStatusCode.OK Then

                ' Elements here are ZLATNI_OUT_RN_OBJ, which has Croatian field names at the top
                ' level. Its status lists reuse StatusHistory and EReportingRequest with English
                ' field names.
                Dim Objects As List(Of ZLATNI_OUT_RN_OBJ) = JsonConvert.DeserializeObject(Of List(Of ZLATNI_OUT_RN_OBJ))(readToEnd)


                Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
                For i = 0 To Objects.Count - 1
                    ' The same BILL_Update_Fiskal_STATUS name receives ZLATNI_OUT_RN_OBJ here, and
                    ' PONDI_OUT_RN_OBJ and MER_OUT_RN_OBJ in the sibling routines.
                    oDB.BILL_Update_Fiskal_STATUS(Objects(i))
                Next
            Else
                Throw New Exception("Greška:" & vbLf & readToEnd)
            End If

        Catch exWeb As WebException
            If exWeb.Response IsNot Nothing Then
                Using response = CType(exWeb.Response, HttpWebResponse)
                    Using stream = New StreamReader(response.GetResponseStream)
                        Dim bodyStr = stream.ReadToEnd()
                        Console.WriteLine()
                        Throw New Exception("ERROR BODY: " & bodyStr, exWeb.InnerException)
                    End Using
                End Using
            Else
                Throw New Exception(exWeb.Message, exWeb.InnerException)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other two status routines, this one authenticates with credentials and the
    ''' company OIB inside a POST body rather than a header. It always sends a window from dFromDate
    ''' to now, even when dFromDate is the default date. The softwareId also differs between test
    ''' and production here.
    ''' </summary>
    Public Function eRacun_MER_FISKALIZACIJA2_UpdateStatus(ByVal dFromDate As Date, ByVal dModifiedFromDate As Date)
        Try
            Dim cName As String
            If G_Postavke_LOCAL.TEST_MODE Then
                cName = "Test-001"
            Else
                cName = "Telravo-001"
            End If

            ''MOJ eRACUN:
            ' 1. provjera pošte(OUTBOX)

            Dim request = New With {
                .Username = G_Postavke_LOCAL.FIN_ERACUN_USERNAME,
                .Password = G_Postavke_LOCAL.FIN_ERACUN_PASSWORD,
                .CompanyId = G_Postavke_DB.COMPANY.OIB,
                .SoftwareId = cName,
                .From = Date_to_ISO_8601_string(dFromDate, False),
                .To = Date_to_ISO_8601_string(Now(), True)
            }

            ' The JSON property names are taken as written: Username, Password, CompanyId,
            ' SoftwareId, From and To.
            Dim json = JsonConvert.SerializeObject(request)
            Dim httpClient As HttpClient = New HttpClient()
            Dim httpContent As StringContent = New StringContent(json, System.Text.Encoding.UTF8, "application/json")
            Dim response As HttpWebResponse

            'send request
            Dim url As Object
            ' Test and production differ in both scheme and host, and FIN_ERACUN_URL is not
            ' consulted for this service.
            If G_Postavke_LOCAL.TEST_MODE Then
                url = "http://demo.moj-eracun.hr/apis/v2/queryOutbox"
            Else
                url = "https://www.moj-eracun.hr/apis/v2/queryOutbox"
            End If

            Dim oRequest As WebRequest = WebRequest.Create(url)
            ' No Authorization header is set because the credentials already travel in the body.
            oRequest.ContentType = "application/json"

            oRequest.Method = "POST"

            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
            oRequest.ContentLength = byteArray.Length

            Dim dataStream As Stream = oRequest.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()
            response = CType(oRequest.GetResponse(), HttpWebResponse)

            Dim stream As Stream = response.GetResponseStream()
            Dim sr = New StreamReader(stream)
            Dim readToEnd = sr.ReadToEnd()
            Dim oStatusCode As HttpStatusCode = response.StatusCode
            sr.Close()
            response.Close()


            If oStatusCode = HttpStatusCode.OK Then

                ' The outbox reply must also be a JSON array. Each element carries the provider's
                ' own StatusId numbering.
                Dim Objects As List(Of MER_OUT_RN_OBJ) = JsonConvert.DeserializeObject(Of List(Of MER_OUT_RN_OBJ))(readToEnd)


                Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
                For i = 0 To Objects.Count - 1
                    oDB.BILL_Update_Fiskal_STATUS(Objects(i))
                Next
            Else
                Throw New Exception("Greška:" & vbLf & readToEnd)
            End If
        Catch exWeb As WebException
            If exWeb.Response IsNot Nothing Then
                Using response = CType(exWeb.Response, HttpWebResponse)
                    Using stream = New StreamReader(response.GetResponseStream)
                        Dim bodyStr = stream.ReadToEnd()
                        Console.WriteLine()
                        Throw New Exception("ERROR BODY: " & bodyStr, exWeb.InnerException)
                    End Using
                End Using
            Else
                Throw New Exception(exWeb.Message, exWeb.InnerException)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Function


    ''' <summary>
    ''' The labels follow ERACUN_STATUS_TELRAVO values 1 to 9. Value 10 and any unknown id return
    ''' an empty string.
    ''' </summary>
    Public Function eRacun_GetStatusFromID_PONDI_ZLATNI_RN(ByVal iID As Integer) As String
        Dim cStatus As String = ""
        Try
            ' Every comparison runs even after a match. Because the ids are distinct, at most one
            ' assignment takes effect; for example, 7 yields "Plaćen u potpunosti".
            If iID = 1 Then cStatus = "Zaprimljen"
            If iID = 2 Then cStatus = "Na slanju"
            If iID = 3 Then cStatus = "Poslan"
            If iID = 4 Then cStatus = "Isporučen"
            If iID = 5 Then cStatus = "Odobren"
            If iID = 6 Then cStatus = "Odbijen"
            If iID = 7 Then cStatus = "Plaćen u potpunosti"
            If iID = 8 Then cStatus = "Parcijalno plaćen"
            If iID = 9 Then cStatus = "Neuspješna isporuka"


        Catch ex As Exception
        End Try

        Return cStatus
    End Function

    ''' <summary>
    ''' The returned digits are values of ERACUN_STATUS_TELRAVO: 10 and 20 both give "1"
    ''' (ZAPRIMLJEN), 30 gives "3", 40 gives "4" and 45 gives "6". Any other id returns an empty
    ''' string. cStatus is a String, so the integers are stored as text.
    ''' </summary>
    Public Function eRacun_GetStatusFromID_MER(ByVal iID As Integer) As String
        Dim cStatus As String = ""
        Try
            ' Assigning an Integer to a String relies on implicit conversion with Option Strict
            ' Off. A caller that needs the enum must convert back, for example CInt("4") equals
            ' ISPORUČEN.
            If iID = 10 Then cStatus = 1    'kreirana
            If iID = 20 Then cStatus = 1    'prihvaćena
            If iID = 30 Then cStatus = 3    'slanje u posredovanje
            If iID = 40 Then cStatus = 4    'isporučena
            If iID = 45 Then cStatus = 6    ' odbijena (novo 09.2024)

        Catch ex As Exception
        End Try

        Return cStatus
    End Function

#End Region

End Module


#Region "CLASSES"

#Region "eRACUN - MER"


''' <summary>
''' This is the deserialization target for each outbox array element, with JSON names matched to
''' these public fields. Sent and Delivered stay as strings, so no date parsing happens here.
''' </summary>
Public Class MER_OUT_RN_OBJ
    Public ElectronicId As Integer
    Public DocumentNr As String
    Public DocumentTypeId As Integer
    Public DocumentTypeName As String
    Public StatusId As Integer
    Public StatusName As String
    Public SenderBusinessName As String
    Public SenderBusinessNumber As String
    Public Sent As String
    Public Delivered As String
End Class

#End Region

#Region "eRacun - PONDI 2.0"

''' <summary>
''' Each element of the outgoing-document list maps here. DateTime and Double fields are
''' non-nullable, so a JSON null in any of them makes deserialization fail.
''' </summary>
Public Class PONDI_OUT_RN_OBJ
    Public id As Integer
    Public insertedOn As DateTime
    Public modifiedOn As DateTime
    Public documentId As String
    Public documentType As String
    Public issuedOn As DateTime
    Public amount As Double
    Public currency As String
    Public supplierPartyName As String
    Public supplierPartyVATId As String
    Public supplierPartyBusinessUnit As String
    Public supplierPartyGLN As String
    Public customerPartyName As String
    Public customerPartyVATId As String
    Public customerPartyBusinessUnit As String
    Public customerPartyGLN As String

    Public status As Integer
    ''' <summary>
    ''' Json.NET creates these lists from the JSON. They stay Nothing when the property is absent,
    ''' so code reading them must check for that.
    ''' </summary>
    Public statusHistory As List(Of StatusHistory)

    Public eReportingRequests As List(Of EReportingRequest)
End Class

''' <summary>
''' This class is shared by the PONDI and ZLATNI records. Renaming a field changes the JSON mapping
''' for both.
''' </summary>
Public Class StatusHistory

    Public createdOn As DateTime
    Public status As Integer
    Public statusText As String
End Class

''' <summary>
''' paymentDate and rejectionDate are kept as strings, while createdOn and completedOn are parsed
''' into DateTime.
''' </summary>
Public Class EReportingRequest
    Public type As Integer
    Public description As String
    Public createdOn As DateTime

    Public success As Boolean
    Public errorCode As String
    Public errorDescription As String
    Public completedOn As DateTime

    Public referenceId As String
    Public paymentDate As String
    Public paidAmount As Double
    Public paymentType As Integer

    Public rejectionDate As String
    Public rejectionType As Integer
    Public rejectionReason As String

End Class

#End Region

#Region "eRacun - ZLATNI RN 2.0"

Public Class ZLATNI_OUT_RN_OBJ
    ''' <summary>
    ''' Unlike PONDI_OUT_RN_OBJ, the id here is a String, so the two records cannot share an integer
    ''' key field.
    ''' </summary>
    Public id As String
    Public brojDokumenta As String
    Public tipDokumenta As String
    Public vrijemeIzdavanja As DateTime
    Public iznos As Double
    Public valuta As String
    Public nazivProdavatelja As String
    Public oibProdavatelja As String
    Public poslovnaJedinicaProdavatelja As String
    Public nazivKupca As String
    Public oibKupca As String
    Public poslovnaJedinicaKupca As String


    Public trenutniStatus As Integer
    Public sviStatusi As List(Of StatusHistory)

    Public eIzvjestavanjeZahtjevi As List(Of EReportingRequest)
End Class

#End Region

#Region "API "
''' <summary>
''' This flat import header holds a VAT base and amount for each of the 25, 13 and 5 rates, partner
''' details, and up to three payment lines. Nothing in the class computes or checks these values.
''' </summary>
Public Class cls_NAVA_ZAGLAVLJE
    Public Status As String
    Public PoslovnaGodina As Integer
    Public ProdajnoMjesto As String
    Public VrstaDokumenta As String
    Public BrojDokumenta As String
    Public DatumKnjizenja As DateTime
    Public DatumDokumenta As DateTime
    Public DatumDospjeca As DateTime
    Public DatumIzmjene As DateTime


    Public PoslovniPartnerID As Integer
    Public PoslovniPartnerOib As String
    Public PoslovniPartnerNaziv As String
    Public PoslovniPartnerAdresa As String
    Public PoslovniPartnerZip As String
    Public PoslovniPartnerMjesto As String
    Public PoslovniPartnerDrzavaSifra As String


    Public VrstaRacuna As String
    Public IznosRacuna As Double

    Public Neoporezivo As Double


    ''' <summary>
    ''' Each rate has an Osnovica and Iznos pair. For example, a 100.00 base at 25 goes with 25.00
    ''' only if whoever fills the record computes it.
    ''' </summary>
    Public Porez_25_Osnovica As Double
    Public Porez_25_Iznos As Double
    Public Porez_13_Osnovica As Double
    Public Porez_13_Iznos As Double
    Public Porez_5_Osnovica As Double
    Public Porez_5_Iznos As Double
    Public PovratnaNaknada As Double

    Public NabavnaVrijednostRobe As Double
    Public ProdajnaVrijednostRobe As Double
    Public ProdajnaVrijednostRobeSaPdv As Double
    Public RazlikaUCijeni As Double
    Public IznosRabata As Double
    Public ZavisniTrosak As Double

    Public ProdajnaVrijednostUsluge As Double
    Public ProdajnaVrijednostUslugeSaPdv As Double

    Public SkladistaVrsta As String
    Public SkladisteNaziv As String
    Public MjestoTroska As String

    Public ProdajnoMjestoOdrediste As String

    Public AvansBezPdv As Double
    Public AvansSaPdv As Double
    Public Opis As String

    Public IznosRacunaPrimke As Double
    Public ZavisniTrosakNeRacun As Double

    ''' <summary>
    ''' Payment method n pairs with IznosPlacanja_n by the shared suffix.
    ''' </summary>
    Public NacinPlacanja_1 As String
    Public NacinPlacanja_2 As String
    Public NacinPlacanja_3 As String

    Public IznosPlacanja_1 As Double
    Public IznosPlacanja_2 As Double
    Public IznosPlacanja_3 As Double


    Public Poduzece_OIB As String

    ''' <summary>
    ''' A single Char holds the source marker.
    ''' </summary>
    Public Source As Char
    Public Imported As Boolean

    Public SO_Telravo_Poveznica As String
    Public StorniraRacun As String

End Class

''' <summary>
''' This import line record keeps its prices as Decimal, unlike the Double amounts in the header.
''' The _OLD fields keep the previous MPC and VAT rate beside the current ones.
''' </summary>
Public Class cls_NAVA_STAVKA

    Public UvozPodatakaID As Integer
    Public ArtikalNaziv As String
    Public ArtikalSIFRA As String
    Public ArtikalGrupaID As Integer
    Public ArtikalGrupaNaziv As String
    Public ArtikalJedinicaMjere As String
    Public Artiklal_PDV_Stopa As Decimal
    Public Artiklal_PN As Decimal
    Public Artiklal_VPC As Decimal
    Public Artiklal_MPC As Decimal
    Public Artiklal_MPC_SaPopustom As Decimal
    Public Artical_PopustPostotak As Decimal

    Public Artiklal_Usluga As Boolean

    Public StavkaKolicina As Decimal
    Public PopustIznos_MPC As Decimal

    Public Stavka_NC As Decimal
    Public Stavka_VPC As Decimal
    Public Stavka_MPC As Decimal

    Public Artiklal_MPC_OLD As Decimal
    Public Artiklal_PDV_Stopa_OLD As Decimal

    Public UvozPodatakaStavkaID_G As System.Guid

End Class
#End Region

#Region "WMS"

''' <summary>
''' This warehouse document header carries partner details and document-level totals as Double
''' values.
''' </summary>
Public Class cls_SWING_WMS_ZAGLAVLJE
    Public SkladisteSifra As String 'Izvorišno skladište u slučaju internog prijenosa
    Public SkladisteSifra2 As String 'Odredišno skladište u slučaju internog prijenosa
    Public PoslovnaGodina As Integer
    Public VrstaDokumenta As String
    Public BrojDokumenta As String
    Public TELRAVO_DOC_NAME As String
    Public DatumDokumenta As Date
    Public SDZ_UUID As System.Guid 'Vraća i upisuje ID zaglavlja
    Public PoslovniPartnerOib As String
    Public PoslovniPartnerNaziv As String
    Public PoslovniPartnerAdresa As String
    Public PoslovniPartnerZIP As String
    Public PoslovniPartnerMjesto As String
    Public PoslovniPartnerDrzava As String
    Public PREDMET_NALOGA As String
    Public SO_LABEL As String
    Public DOC_NC As Double
    Public DOC_VPC As Double
    Public DOC_MPC As Double
    Public DOC_RABAT As Double
    Public DOC_PN As Double
End Class

''' <summary>
''' This warehouse line record pairs per-unit prices with their _IZNOS totals. TAX_PERCENT is a
''' String while every other amount is numeric.
''' </summary>
Public Class cls_SWING_WMS_STAVKA
    Public DOC_TYPE_ID As Integer 'SWING =46

    Public SDS_UUID As System.Guid 'VRAĆA ID STAVKE NA POČETKU I MORA ŠĆI PRILIKOM UPDATE-A
    Public dok_wms_id As Integer   'VRAĆA ID ZAGLAVLJA NA POČETKU I MORA ŠĆI PRILIKOM UPDATE-A

    Public ART_SIFRA As String
    Public ART_NAZIV As String
    Public ART_MJERA As String
    Public COUNT As Double
    Public NC_NO_ZT As Double
    Public NC_NO_ZT_IZNOS As Double
    Public NC As Double
    Public NC_IZNOS As Double
    Public VPC As Double
    Public VPC_IZNOS As Double
    Public MPC As Double
    Public RABAT As Double
    Public PN As Double
    Public TAX_PERCENT As String
End Class

#End Region

#End Region
