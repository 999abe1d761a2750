' Builds and reads the fiscal messages for a bill and drives sending of its electronic invoice.
' GetXML_Provjera assembles a check request from the bill's fiscal fields and tax tables. Once a
' response sits in XML_result, FillResultData and FillResultData_provjera read the processing
' time, error text and JIR through the XML_Dohvati helpers, and two of those helpers also write
' the response to a log file. Send_E_RACUN validates the bill, collects optional PDF attachments
' into m_ATTACHMENT_DATA, then runs _BW_ERACUN_SEND_DoWork on a BackgroundWorker or inline. That
' method builds the e-invoice XML, saves it to m_XMP_PATH and dispatches it by FIN_ERACUN_TYPE.
' Results flow back only through m_SEND_OK and m_SEND_MESSAGE, which DoWork sets in just some
' branches, so Send_E_RACUN resets m_SEND_OK first.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml
Imports DRATATO

Partial Public Class FIN_Bill
    '---//
    '---BILJEŠKE------------------------------
    '---//
    'FISKALIZACIJA

#Region "E-RACUN"
    ''' <summary>
    ''' Returns the check request as a loaded XmlDocument whose root is tns:ProvjeraZahtjev. The
    ''' root's Id attribute is "IK" followed by the bill ID, so ID 57 gives Id="IK57". Any failure,
    ''' including malformed text at LoadXml, is rethrown as a plain Exception that carries only the
    ''' inner message.
    ''' </summary>
    Public Function GetXML_Provjera() As XmlDocument
        Try
            ' Runs before any Fisk_ field is read below, so the header and body use whatever
            ' values it leaves on the bill.
            FixBillToFiskal()

            Dim i, iCount As Integer
            Dim iPdvStopa, iPdvOsnovica, iPdvIznos As Double

            Dim xmlResults As New XmlDocument

            ' The document is built by string concatenation and values are inserted as they stand,
            ' so a value containing XML markup characters only surfaces as an error at LoadXml.
            Dim sXML As String = ""
            sXML &= "<tns:ProvjeraZahtjev "
            sXML &= "xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"" "
            sXML &= "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" "
            sXML &= "Id = ""IK" & Me.ID.ToString & """ "
            sXML &= "xsi:schemaLocation=""http://www.apis-it.hr/fin/2012/types/f73 ../schema/FiskalizacijaSchema.xsd"">"

            sXML &= "<tns:Zaglavlje>"
            sXML &= "<tns:IdPoruke>" & Me.Fisk_uuid & "</tns:IdPoruke>"
            sXML &= "<tns:DatumVrijeme>" & Get_String_DateTime_ForService(Me.Fisk_fis_vrijeme_slanja) & "</tns:DatumVrijeme>"
            sXML &= "</tns:Zaglavlje>"

            sXML &= "<tns:Racun>"

            sXML &= "<tns:Oib>" & G_Postavke_DB.COMPANY.OIB & "</tns:Oib>"

            If G_Postavke_DB.FIN_IS_IN_PDV Then
                sXML &= "<tns:USustPdv>true</tns:USustPdv>"
            Else
                sXML &= "<tns:USustPdv>false</tns:USustPdv>"
            End If

            sXML &= "<tns:DatVrijeme>" & Get_String_DateTime_ForService(Me.DATE_DOCUMENT) & "</tns:DatVrijeme>"
            sXML &= "<tns:OznSlijed>" & Me.Fisk_sljednost & "</tns:OznSlijed>"

            sXML &= "<tns:BrRac>"
            sXML &= "<tns:BrOznRac>" & Me.BROJ.ToString & "</tns:BrOznRac>"
            sXML &= "<tns:OznPosPr>" & Me.Fisk_ozn_pos_pros & "</tns:OznPosPr>"
            sXML &= "<tns:OznNapUr>" & Me.Fisk_ozn_nap_uredaja & "</tns:OznNapUr>"
            sXML &= "</tns:BrRac>"

            ' Runs before PDV_DTable is read, so the VAT rows used below are the ones this call
            ' leaves in the table.
            RekapitulacijaPoreza_RecalculateAll(True)

            iCount = Me.PDV_DTable.Rows.Count
            Dim dPDV_oslobodeno_osnovica As Double = 0.0

            ' A lone VAT row at rate 0 produces no tns:Pdv element; its base only feeds
            ' IznosOslobPdv further down.
            If iCount <> 0 Then
                iPdvStopa = GetValue(Me.PDV_DTable.Rows(0), "PDV_postotak")

                If iCount = 1 And iPdvStopa = 0 Then
                    If iPdvStopa = 0 Then dPDV_oslobodeno_osnovica = GetValue(Me.PDV_DTable.Rows(0), "PDV_osnovica")
                Else
                    sXML &= "<tns:Pdv>"

                    ' Only non-zero rates become tns:Porez entries. Zero-rate rows overwrite
                    ' dPDV_oslobodeno_osnovica rather than add to it, so only the last such row
                    ' counts. Example: rows 25%/100/25 and 0%/40/0 give one Porez (25, 100, 25)
                    ' and an exempt base of 40.
                    For i = 0 To iCount - 1
                        iPdvStopa = GetValue(Me.PDV_DTable.Rows(i), "PDV_postotak")
                        iPdvOsnovica = GetValue(Me.PDV_DTable.Rows(i), "PDV_osnovica")
                        iPdvIznos = GetValue(Me.PDV_DTable.Rows(i), "PDV_iznos")

                        If iPdvStopa = 0 Then
                            dPDV_oslobodeno_osnovica = iPdvOsnovica

                        Else
                            sXML &= "<tns:Porez>"
                            sXML &= "<tns:Stopa>" & Get_String_Double_WebService(iPdvStopa) & "</tns:Stopa>"
                            sXML &= "<tns:Osnovica>" & Get_String_Double_WebService(iPdvOsnovica) & "</tns:Osnovica>"
                            sXML &= "<tns:Iznos>" & Get_String_Double_WebService(iPdvIznos) & "</tns:Iznos>"
                            sXML &= "</tns:Porez>"

                        End If
                    Next

                    sXML &= "</tns:Pdv>"
                End If
            End If

            iCount = Me.PNP_DTable.Rows.Count
            ' Unlike VAT, every PNP row is written, a zero rate included, and the Pnp element is
            ' left out only when the table is empty.
            If iCount <> 0 Then
                Dim iPNPStopa, dPNPOsnovica, dPNPIznos As Double

                sXML &= "<tns:Pnp>"

                For i = 0 To iCount - 1
                    iPNPStopa = DB_Database_To_App_GetDouble(Me.PNP_DTable.Rows(i)("PNP_postotak"))
                    dPNPOsnovica = DB_Database_To_App_GetDouble(Me.PNP_DTable.Rows(i)("PNP_osnovica"))
                    dPNPIznos = DB_Database_To_App_GetDouble(Me.PNP_DTable.Rows(i)("PNP_iznos"))

                    sXML &= "<tns:Porez>"
                    sXML &= "<tns:Stopa>" & Get_String_Double_WebService(iPNPStopa) & "</tns:Stopa>"
                    sXML &= "<tns:Osnovica>" & Get_String_Double_WebService(dPNPOsnovica) & "</tns:Osnovica>"
                    sXML &= "<tns:Iznos>" & Get_String_Double_WebService(dPNPIznos) & "</tns:Iznos>"
                    sXML &= "</tns:Porez>"
                Next

                sXML &= "</tns:Pnp>"
            End If

            'IF PP
            If Me.PP_IZNOS <> 0 Then
                ' The special tax is sent with a fixed name text and only when its amount is
                ' non-zero.
                sXML &= "<tns:OstaliPor>"
                sXML &= "<tns:Porez>"
                sXML &= "<tns:Naziv>Posebni porez na motorna vozila</tns:Naziv>"
                sXML &= "<tns:Stopa>" & Get_String_Double_WebService(Me.PP_PERCENTAGE) & "</tns:Stopa>"
                sXML &= "<tns:Osnovica>" & Get_String_Double_WebService(Me.PP_OSNOVICA) & "</tns:Osnovica>"
                sXML &= "<tns:Iznos>" & Get_String_Double_WebService(Me.PP_IZNOS) & "</tns:Iznos>"
                sXML &= "</tns:Porez>"
                sXML &= "</tns:OstaliPor>"
            End If

            ' The exempt base is reported only for a company inside the VAT system. Outside it,
            ' the exempt amount is dropped even when non-zero.
            If dPDV_oslobodeno_osnovica <> 0 And G_Postavke_DB.FIN_IS_IN_PDV Then
                sXML &= "<tns:IznosOslobPdv>" & Get_String_Double_WebService(dPDV_oslobodeno_osnovica) & "</tns:IznosOslobPdv>"
            End If

            If Me.BL_PP_MARZA_TOTAL_IZNOS <> 0 Then
                sXML &= "<tns:IznosMarza>" & Get_String_Double_WebService(Me.BL_PP_MARZA_TOTAL_IZNOS) & "</tns:IznosMarza>"
            End If

            ' The return fee goes out as a single Naknada with a fixed name, and only when
            ' PN_IZNOS is non-zero.
            If Me.PN_IZNOS <> 0 Then
                sXML &= "<tns:Naknade>"
                sXML &= "<tns:Naknada>"

                sXML &= "<tns:NazivN>Povratna naknada</tns:NazivN>"
                sXML &= "<tns:IznosN>" & Get_String_Double_WebService(Me.PN_IZNOS) & "</tns:IznosN>"
                sXML &= "</tns:Naknada>"
                sXML &= "</tns:Naknade>"
            End If


            sXML &= "<tns:IznosUkupno>" & Get_String_Double_WebService(Me.Fisk_total) & "</tns:IznosUkupno>"
            sXML &= "<tns:NacinPlac>" & Me.PAYMENT_TYPE_FISKAL_SIGN & "</tns:NacinPlac>"
            sXML &= "<tns:OibOper>" & Me.USER_FACTURED_OIB & "</tns:OibOper>"

            ' The protective code and the later-delivery flag are copied from the bill as stored.
            ' Neither is computed here.
            sXML &= "<tns:ZastKod>" & Me.Fisk_zastitni_kod & "</tns:ZastKod>"

            If Me.Fisk_naknadna_dostava Then
                sXML &= "<tns:NakDost>true</tns:NakDost>"
            Else
                sXML &= "<tns:NakDost>false</tns:NakDost>"
            End If

            ' The paragon number element is written only when that field is non-empty.
            If Me.Fisk_fis_paragon_broj <> "" Then
                sXML &= "<tns:ParagonBrRac>" & Me.Fisk_fis_paragon_broj & "</tns:ParagonBrRac>"
            End If

            ' The receiver's OIB is added only from a fixed cut-off date on, for a bill that has a
            ' company, and only when the payment sign is not "T". Those "T" bills are the ones
            ' Send_E_RACUN routes to e-invoice sending.
            If Me.DATE_DOCUMENT >= "2026-1-1" And Me.COMPANY_ID > 0 And Me.PAYMENT_TYPE_FISKAL_SIGN <> "T" Then
                sXML &= "<tns:OibPrimateljaRacuna>" & Me.COMPANY_OIB & "</tns:OibPrimateljaRacuna>"
            End If

            sXML &= "</tns:Racun>"


            sXML &= "</tns:ProvjeraZahtjev>"

            ' LoadXml both parses the document and checks that it is well formed. Each element was
            ' concatenated in the order the schema sequence expects, so reordering the appends
            ' above changes the request.
            xmlResults.LoadXml(sXML)

            Return xmlResults
        Catch ex As Exception
            Throw New Exception("Greška GetXML!  Greška: " & ex.Message)
        End Try
    End Function

#Region "ERACUN-POSTOJEĆI KOJI RADI FISKALIZACIJU 1"

    '--result (odgovor)

    Public Sub FillResultData()
        Try
            ' The fields are filled in this order: time, error, then JIR. If one step throws, the
            ' JIR is cleared and the error field holds the exception message.
            Fisk_fis_vrijeme_obrade = XML_DohvatiVrijemeObrade()
            Fisk_greska = XML_DohvatiGresku()
            Fisk_fis_jir = XML_DohvatiJIR()
        Catch ex As Exception
            ' Clearing the JIR ensures a failed read never leaves a JIR from an earlier response
            ' on the bill. XML_DohvatiGresku runs before the JIR is read, so a failed log write
            ' there also empties the JIR.
            Fisk_fis_jir = Nothing
            Fisk_greska = ex.Message
            ErrorFileWrite("77090432" & vbNewLine &
                           ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads only the processing time and the check-error text; no JIR is taken from a check
    ''' response. On failure nothing is reset, only logged under the same code as FillResultData, so
    ''' the fields keep their earlier values.
    ''' </summary>
    Public Sub FillResultData_provjera()
        Try

            Fisk_fis_vrijeme_obrade = XML_DohvatiVrijemeObrade()
            Fisk_greska = XML_DohvatiGresku_Provjera()

        Catch ex As Exception
            ErrorFileWrite("77090432" & vbNewLine &
                           ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Formats the first tns:SifraGreske and the first tns:PorukaGreske into one line, returning an
    ''' empty string when both are absent. Code "E1" with message "Bad" gives "Greška: (E1) - Bad",
    ''' and a message alone gives "Greška: () - Bad".
    ''' </summary>
    Private Function XML_DohvatiGresku() As String
        Try
            Dim oSifraGreskeNodeList As XmlNodeList
            Dim oPorukaGreskeNodeList As XmlNodeList

            Dim sSIFRA_GRESKE As String
            Dim sPORUKA_GRESKE As String

            Dim sFull As String

            ' GetElementsByTagName matches the qualified name, so this finds elements only when
            ' the response uses the "tns" prefix. The check-response reader looks for "f73"
            ' instead.
            oSifraGreskeNodeList = Me.XML_result.GetElementsByTagName("tns:SifraGreske")
            oPorukaGreskeNodeList = Me.XML_result.GetElementsByTagName("tns:PorukaGreske")

            sSIFRA_GRESKE = ""
            sPORUKA_GRESKE = ""

            If oSifraGreskeNodeList.Count <> 0 Then sSIFRA_GRESKE = oSifraGreskeNodeList.Item(0).InnerText
            If oPorukaGreskeNodeList.Count <> 0 Then sPORUKA_GRESKE = oPorukaGreskeNodeList.Item(0).InnerText

            'Greška: (201) - Dobro došli u Demo sustav, prilikom procesa testiranja molimo Vas da koristite demo certifikat. Dodatne informacije vezane uz certifikat možete pročitati na linku: <a href="http://www.finahrvatska.hr/Default.aspx?sec=593">www.finahrvatska.hr/euprava/zahtjev-za-ishodenje-certifikata</a>.

            If sSIFRA_GRESKE = "" And sPORUKA_GRESKE = "" Then
                sFull = ""
            Else
                sFull = "Greška: (" & sSIFRA_GRESKE & ") - " & sPORUKA_GRESKE
            End If


            ' The whole response is logged on every call unless logging is disabled, whether or
            ' not it holds an error.
            If G_Postavke_LOCAL.LOG_POREZNA_DISABLED = False Then
                Dim sFinSavePath As String = ""
                ' When the configured log folder does not exist, the log subfolder of the
                ' application path is used instead and created on demand.
                If Directory.Exists(G_Postavke_LOCAL.LogDirectory) Then
                    sFinSavePath = G_Postavke_LOCAL.LogDirectory
                Else
                    If Not Directory.Exists(G_ApplicationPath & "\log") Then Directory.CreateDirectory(G_ApplicationPath & "\log")
                    sFinSavePath = G_ApplicationPath & "\log"
                End If


                ' The file name is RES_, the bill number and a timestamp to the second, so two
                ' responses for one bill in the same second share a name.
                sFinSavePath &= "\RES_" + Me.BROJ.ToString + "_" + Now.ToString("yyyyMMddHHmmss") + ".txt"
                ' A failing save throws here and is rewrapped below, so the error text is lost to
                ' the caller along with the log file.
                Me.XML_result.Save(sFinSavePath)
            End If

            Return sFull
            'Ucitaj XML potvrde ili odbijanja
            'Sifra Greske UR-070005 Greška greška: Podatak JedinicaUpravljanja ne zadovoljava XML schemu.



        Catch ex As Exception
            Throw New Exception("Greška u dohvaćanju opisa greške iz povratne poruke!  Greška: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same lookup and logging as XML_DohvatiGresku, but it reads the "f73"-prefixed elements of a
    ''' check response. The result starts with " --&gt; (" instead of "Greška: (", so code "E1" with
    ''' message "Bad" gives " --&gt; (E1) - Bad".
    ''' </summary>
    Private Function XML_DohvatiGresku_Provjera() As String
        Try

            Dim oSifraGreskeNodeList As XmlNodeList
            Dim oPorukaGreskeNodeList As XmlNodeList

            Dim sSIFRA_GRESKE As String
            Dim sPORUKA_GRESKE As String

            Dim sFull As String

            oSifraGreskeNodeList = Me.XML_result.GetElementsByTagName("f73:SifraGreske")
            oPorukaGreskeNodeList = Me.XML_result.GetElementsByTagName("f73:PorukaGreske")

            sSIFRA_GRESKE = ""
            sPORUKA_GRESKE = ""

            If oSifraGreskeNodeList.Count <> 0 Then sSIFRA_GRESKE = oSifraGreskeNodeList.Item(0).InnerText
            If oPorukaGreskeNodeList.Count <> 0 Then sPORUKA_GRESKE = oPorukaGreskeNodeList.Item(0).InnerText

            'Greška: (201) - Dobro došli u Demo sustav, prilikom procesa testiranja molimo Vas da koristite demo certifikat. Dodatne informacije vezane uz certifikat možete pročitati na linku: <a href="http://www.finahrvatska.hr/Default.aspx?sec=593">www.finahrvatska.hr/euprava/zahtjev-za-ishodenje-certifikata</a>.

            If sSIFRA_GRESKE = "" And sPORUKA_GRESKE = "" Then
                sFull = ""
            Else
                sFull = " --> (" & sSIFRA_GRESKE & ") - " & sPORUKA_GRESKE
            End If


            If G_Postavke_LOCAL.LOG_POREZNA_DISABLED = False Then
                Dim sFinSavePath As String = ""
                If Directory.Exists(G_Postavke_LOCAL.LogDirectory) Then
                    sFinSavePath = G_Postavke_LOCAL.LogDirectory
                Else
                    If Not Directory.Exists(G_ApplicationPath & "\log") Then Directory.CreateDirectory(G_ApplicationPath & "\log")
                    sFinSavePath = G_ApplicationPath & "\log"
                End If
                sFinSavePath &= "\RES_" + Me.BROJ.ToString + "_" + Now.ToString("yyyyMMddHHmmss") + ".txt"
                Me.XML_result.Save(sFinSavePath)
            End If

            Return sFull
            'Ucitaj XML potvrde ili odbijanja
            'Sifra Greske UR-070005 Greška greška: Podatak JedinicaUpravljanja ne zadovoljava XML schemu.



        Catch ex As Exception
            Throw New Exception("Greška u dohvaćanju opisa greške iz povratne poruke!  Greška: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the first tns:DatumVrijeme in the response, parsed by Get_Date_FromWebServiceString.
    ''' When the element is absent the default Date value comes back and no error is raised.
    ''' </summary>
    Private Function XML_DohvatiVrijemeObrade() As Date
        Try

            Dim sDate As String
            Dim dDate As Date = Nothing
            Dim oNodeList As XmlNodeList

            oNodeList = Me.XML_result.GetElementsByTagName("tns:DatumVrijeme")
            If oNodeList.Count <> 0 Then
                sDate = oNodeList.Item(0).InnerText
                dDate = Get_Date_FromWebServiceString(sDate)
            End If

            Return dDate
            'Ucitaj XML potvrde ili odbijanja
            'Sifra Greske UR-070005 Greška greška: Podatak JedinicaUpravljanja ne zadovoljava XML schemu.



        Catch ex As Exception
            Throw New Exception("Greška u dohvaćanju vremena obrade iz povratne poruke!  Greška: " & ex.Message)
        End Try
    End Function

    Private Function XML_DohvatiJIR() As String
        Try

            ' Stays Nothing when the response has no tns:Jir element, so a rejected request leaves
            ' the JIR empty rather than failing.
            Dim sJir As String = Nothing
            Dim oNodeList As XmlNodeList

            oNodeList = Me.XML_result.GetElementsByTagName("tns:Jir")
            If oNodeList.Count <> 0 Then
                sJir = oNodeList.Item(0).InnerText
            End If

            Return sJir
            'Ucitaj XML potvrde ili odbijanja
            'Sifra Greske UR-070005 Greška greška: Podatak JedinicaUpravljanja ne zadovoljava XML schemu.



        Catch ex As Exception
            Throw New Exception("Greška u dohvaćanju JIR broja iz povratne poruke!  Greška: " & ex.Message)
        End Try
    End Function

    Private Function XML_CHECK_RESPONSE_SIGNATURE() As Boolean
        Try

        Catch ex As Exception
            Throw New Exception("Greška u dohvaćanju JIR broja iz povratne poruke!  Greška: " & ex.Message)
        End Try
    End Function

#End Region

#Region "eIzvjestavanje"

#Region "BW_ERACUN_SEND"
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on _BW_ERACUN_SEND_DoWork binds to whichever
    ''' worker instance is assigned here. Send_E_RACUN assigns a new one for each background send.
    ''' </summary>
    Private WithEvents _BW_ERACUN_SEND As System.ComponentModel.BackgroundWorker
#End Region

    ''' <summary>
    ''' Returns m_SEND_OK as the send leaves it, and False on any early exit: the feature is
    ''' unavailable, the bill does not qualify, the user declines, attachment picking fails or the
    ''' dialog is cancelled. Exceptions are shown to the user and also stored in m_SEND_MESSAGE.
    ''' </summary>
    Public Function Send_E_RACUN(Optional bUseBackgroundWorker As Boolean = True) As Boolean
        Try
            Send_E_RACUN = False

            If G_Postavke_DB.FIN_HAVE_ERACUN = False Then

                MessageBox.Show("Nedostupna opcija!", "Info",
                                               MessageBoxButtons.OK,
                                               MessageBoxIcon.Information)
                Exit Function

            End If


            ' Only bills with a company and payment sign "T" qualify. From G_DATE_FISKAL2 on they
            ' also need a business process and, unless BS_ID is 19, a KPD code on every article.
            ' Earlier-dated qualifying bills pass with no extra checks.
            If Me.DATE_DOCUMENT >= G_DATE_FISKAL2 And Me.COMPANY_ID > 0 And Me.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                'OBAVEZA SLANJA ELEKTRONIČKOG RAČUNA PREMA DRŽAVNOM TIJELU I DRŽAVNOM TIJELU KORISNIKU PRORAČUNA

                If Me.BL_FISK2_PROCES = "" Then
                    MessageBox.Show("Nije odabran 'Poslovni proces'!", "Info",
                                               MessageBoxButtons.OK,
                                               MessageBoxIcon.Information)
                    Exit Function
                End If

                If Me.BS_ID <> 19 Then

                    ' Stops at the first article without a KPD code and names its article code in
                    ' the message, so only one missing code is reported per attempt.
                    For i As Integer = 0 To Me.dtArticals.Rows.Count - 1
                        If GetStringValue(Me.dtArticals.Rows(i), "ART_SIFRA_KPD") = "" Then
                            Dim sArticleCode As String = GetValue(Me.dtArticals.Rows(i), "ART_SIFRA")

                            MessageBox.Show("Svaki artikl MORA imati identifikator klasifikacije artikla iz sheme Klasifikacija proizvoda po djelatnostima: KPD!" & vbNewLine &
                                                   "Šifra artikla: " & sArticleCode, "Info",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information)
                            Exit Function
                        End If
                    Next


                End If


            ElseIf Me.DATE_DOCUMENT < G_DATE_FISKAL2 And Me.COMPANY_ID > 0 And Me.PAYMENT_TYPE_FISKAL_SIGN = "T" Then


            Else

                MessageBox.Show("Račun ne podlježe slanju eRačuna!", "Info",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Information)
                Exit Function

            End If

            ' Reset before the worker runs because DoWork never sets m_SEND_OK to False in most of
            ' its branches.
            Me.m_SEND_OK = False

            ' A BL_DESC_NO_PRINT of Nothing counts as a note without the tag.
            If (Me.BL_DESC_NO_PRINT IsNot Nothing AndAlso Me.BL_DESC_NO_PRINT.IndexOf("-ERN-") > -1) Or Me.BL_FISK2_ID <> "" Then
                ' Either the note already carries the -ERN- tag or a fiscal ID is stored; in both
                ' cases sending goes ahead only after an explicit Yes.
                If MessageBox.Show("Već je kreiran e-Račun. Želite li ponovo pokrenuti slanje?", "Upit",
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Exit Function
                End If

            End If

            ' Rebuilt on every call, so attachments from an earlier send are never carried over.
            ' The table stays empty when attachments are not asked for or the user answers No.
            m_ATTACHMENT_DATA = New DataTable()
            m_ATTACHMENT_DATA.Columns.Add("NAME", GetType(String))
            m_ATTACHMENT_DATA.Columns.Add("DATA", GetType(String))
            m_ATTACHMENT_DATA.Columns.Add("DATE", GetType(Date))

            ' Any failure while picking or reading attachments is shown to the user and the send
            ' is not started. Cancelling the file dialog also abandons the whole send, not just
            ' the attachments.
            If G_Postavke_LOCAL.FIN_ERACUN_ASK_FOR_ATTACHMENTS = True Then
                If MessageBox.Show("Želite li dodati pdf prilog računu?", "Upit",
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Any failure while picking or reading attachments is shown to the user and
                    ' the send is not started.
                    Try
                        Control.CheckForIllegalCrossThreadCalls = False

                        Dim oOPEN_FILE_DIALOG As New OpenFileDialog

                        oOPEN_FILE_DIALOG.Filter = "*.*|*.pdf"
                        oOPEN_FILE_DIALOG.FilterIndex = 1
                        oOPEN_FILE_DIALOG.RestoreDirectory = True
                        oOPEN_FILE_DIALOG.Multiselect = True

                        If oOPEN_FILE_DIALOG.ShowDialog() = DialogResult.OK Then
                        Else
                            Exit Function
                        End If

                        ' Each file is read whole into memory and Base64-encoded into the DATA
                        ' column.
                        For i As Integer = 0 To oOPEN_FILE_DIALOG.FileNames.Count - 1
                            Dim sFILE_NAME_AND_PATH As String = oOPEN_FILE_DIALOG.FileNames(i)

                            Dim name As String = sFILE_NAME_AND_PATH
                            'odsjeci ime
                            Dim data As String = Convert.ToBase64String(File.ReadAllBytes(sFILE_NAME_AND_PATH))

                            ' Cuts the path after the last backslash, then drops the extension.
                            ' C:\docs\racun.pdf gives NAME "racun". A name with no dot makes
                            ' Substring throw, and the catch below stops the send.
                            Dim sTEMP_FILE_NAME As String = sFILE_NAME_AND_PATH.Substring(sFILE_NAME_AND_PATH.LastIndexOf("\") + 1)

                            Dim oROW As DataRow = m_ATTACHMENT_DATA.Rows.Add()
                            oROW("NAME") = sTEMP_FILE_NAME.Substring(0, sTEMP_FILE_NAME.LastIndexOf("."))
                            oROW("DATA") = data
                            ' The DATE column holds the file's creation time on disk, not the time
                            ' it was added.
                            oROW("DATE") = File.GetCreationTime(sFILE_NAME_AND_PATH)
                        Next
                    Catch ex As Exception
                        MessageBox.Show("Greška pri dodavanju priloga: " & ex.Message, "Info",
                                               MessageBoxButtons.OK,
                                               MessageBoxIcon.Information)
                        Exit Function
                    End Try
                End If

            End If

            ' Either way the same DoWork body runs. Inline it gets Nothing for sender and
            ' arguments, which it never reads.
            If bUseBackgroundWorker Then
                ' Made before its worker starts: the worker's completion closes it.
                _FRM_PROGRESS_ROTOR = New frm_HELP_PROGRES_ROTOR("", "Kreiranje i slanje eRačuna ...", 0, 0, True)
                _BW_ERACUN_SEND = New System.ComponentModel.BackgroundWorker
                _BW_ERACUN_SEND.WorkerSupportsCancellation = True
                _BW_ERACUN_SEND.WorkerReportsProgress = True
                _BW_ERACUN_SEND.RunWorkerAsync()

                ' ShowDialog blocks this call until the form closes, so m_SEND_OK is read only
                ' afterwards. Cancel merely requests cancellation of the worker.
                If _FRM_PROGRESS_ROTOR.ShowDialog() = DialogResult.Cancel Then
                    _BW_ERACUN_SEND.CancelAsync()
                End If
            Else
                _BW_ERACUN_SEND_DoWork(Nothing, Nothing)
            End If

            Send_E_RACUN = Me.m_SEND_OK

        Catch ex As Exception
            Me.m_SEND_MESSAGE = ex.Message
            MessageBox.Show(ex.Message, "Info",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information)
            Send_E_RACUN = False
        End Try
    End Function


    ''' <summary>
    ''' Sends the reporting request that is used when an e-invoice cannot be issued, without a
    ''' worker, progress form or user checks. Only FIN_ERACUN_TYPE 5 is supported. The other types 1
    ''' to 4 and 6 set a not-supported message and m_SEND_OK False, and any other value changes
    ''' nothing.
    ''' </summary>
    Public Sub ERACUN_SEND_EVIDENTIRAJ_DOKUMENT_EIZVJESTAVANJE()
        Try


            ' Cleared first so a type-5 send that returns False leaves an empty message, with
            ' m_SEND_OK untouched.
            Me.m_SEND_MESSAGE = ""

            Dim xmlResults As XmlDocument = GetXML_e_RACUN()
            ' A missing document ends the call silently with an empty message.
            If xmlResults Is Nothing Then Exit Sub

            Dim sFinSavePath As String

            If G_Postavke_LOCAL.FIN_ERACUN_PATH <> "" Then
                sFinSavePath = G_Postavke_LOCAL.FIN_ERACUN_PATH

                ' The saved name is the bill number plus a timestamp to the minute. A second send
                ' of the same bill within one minute overwrites the earlier file. GetTempPath
                ' already ends with a separator, which is why no backslash is added in that
                ' branch.
                m_XMP_PATH = G_Postavke_LOCAL.FIN_ERACUN_PATH & "\" & Me.BROJRACUNA & Now.ToString("_yyyy_MM_dd__HH_mm") & ".xml"
            Else
                sFinSavePath = System.IO.Path.GetTempPath()
                m_XMP_PATH = System.IO.Path.GetTempPath() & Me.BROJRACUNA & Now.ToString("_yyyy_MM_dd__HH_mm") & ".xml"
            End If

            ' UTF8Encoding(False) writes the file without a byte-order mark.
            Using oStringWriter As New XmlTextWriter(m_XMP_PATH, New UTF8Encoding(False))
                xmlResults.Save(oStringWriter)
            End Using


            If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 1 Then
                Me.m_SEND_MESSAGE = "Posrednik nije podržan!!"
                Me.m_SEND_OK = False

            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 2 Then

                Me.m_SEND_MESSAGE = "Posrednik nije podržan!!"
                Me.m_SEND_OK = False

            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 3 Then
                Me.m_SEND_MESSAGE = "Posrednik nije podržan!!"
                Me.m_SEND_OK = False

            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 4 Then


                Me.m_SEND_MESSAGE = "Posrednik nije podržan!!"
                Me.m_SEND_OK = False

            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 Then
                If Send_eRacun_Pondi_EVIDENTIRANJE_DOKUMENTA(xmlResults) Then
                    Me.m_SEND_MESSAGE = "Slanje eRačuna na eIzvještavanje je uspješno poslano - zahtjev za račun za kojeg nije moguće izdati eRačuna!"
                    Me.m_SEND_OK = True
                End If

            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 6 Then
                Me.m_SEND_MESSAGE = "Posrednik nije podržan!!"
                Me.m_SEND_OK = False

            End If
        Catch ex As Exception
            Me.m_SEND_OK = False
            Me.m_SEND_MESSAGE = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Builds the e-invoice XML, saves it, then dispatches on FIN_ERACUN_TYPE. Types 1, 5 and 6
    ''' choose between two senders depending on whether the current time is past G_DATE_FISKAL2.
    ''' Types 2 and 3 only open Explorer on the output folder, and type 4 sends only before that
    ''' date.
    ''' </summary>
    Public Sub _BW_ERACUN_SEND_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _BW_ERACUN_SEND.DoWork
        Try
            ' Guarded because the inline path in Send_E_RACUN calls this method without ever
            ' creating a worker.
            If Not _BW_ERACUN_SEND Is Nothing Then _BW_ERACUN_SEND.WorkerReportsProgress = True

            Me.m_SEND_MESSAGE = ""

            ' When no document is built, the method returns before saving or
            ' UpdateBiljeskaWith_DESC_NO_PRINT, leaving an empty message.
            Dim xmlResults As XmlDocument = GetXML_e_RACUN()
            If xmlResults Is Nothing Then Exit Sub

            Dim sFinSavePath As String

            If G_Postavke_LOCAL.FIN_ERACUN_PATH <> "" Then
                sFinSavePath = G_Postavke_LOCAL.FIN_ERACUN_PATH

                m_XMP_PATH = G_Postavke_LOCAL.FIN_ERACUN_PATH & "\" & Me.BROJRACUNA & Now.ToString("_yyyy_MM_dd__HH_mm") & ".xml"
            Else
                sFinSavePath = System.IO.Path.GetTempPath()
                m_XMP_PATH = System.IO.Path.GetTempPath() & Me.BROJRACUNA & Now.ToString("_yyyy_MM_dd__HH_mm") & ".xml"
            End If

            Using oStringWriter As New XmlTextWriter(m_XMP_PATH, New UTF8Encoding(False))
                xmlResults.Save(oStringWriter)
            End Using


            ' The branch uses the current time, not the bill date. A bill dated before
            ' G_DATE_FISKAL2 but sent after it still takes the newer sender.
            If G_Postavke_LOCAL.FIN_ERACUN_TYPE = 1 Then

                ' This branch sets only the success message. m_SEND_OK keeps the False that
                ' Send_E_RACUN set before the worker started.
                If Now > G_DATE_FISKAL2 Then
                    'NOVO 2026
                    If Send_eRacun_MojeRacun_FISKALIZACIJA2(xmlResults) Then Me.m_SEND_MESSAGE = "e-Račun uspješno poslan!!"
                Else
                    If Send_eRacun_MojeRacun(xmlResults) Then Me.m_SEND_MESSAGE = "e-Račun uspješno poslan!!"
                End If

            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 2 Then

                ' Types 2 and 3 send nothing and leave m_SEND_OK False, so Send_E_RACUN reports
                ' them as not sent even though the file was written.
                Process.Start("explorer.exe", sFinSavePath)
            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 3 Then
                Process.Start("explorer.exe", sFinSavePath)
            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 4 Then

                If Now > G_DATE_FISKAL2 Then
                    'NOVO 2026
                    Me.m_SEND_MESSAGE = "Posrednik nije podržan!!"
                    Me.m_SEND_OK = False

                Else
                    If Send_eRacun_IE_Racun(xmlResults) Then
                        Me.m_SEND_MESSAGE = "e-Račun uspješno poslan!!"
                        Me.m_SEND_OK = True
                    End If
                End If

            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 5 Then
                If Now > G_DATE_FISKAL2 Then
                    'NOVO 2026

                    If Send_eRacun_Pondi_FISKALIZACIJA2(xmlResults) Then
                        Me.m_SEND_MESSAGE = "e-Račun uspješno poslan!!"
                        Me.m_SEND_OK = True
                    End If

                Else
                    If Send_eRacun_Pondi(xmlResults) Then
                        Me.m_SEND_MESSAGE = "e-Račun uspješno poslan!!"
                        Me.m_SEND_OK = True
                    End If
                End If
            ElseIf G_Postavke_LOCAL.FIN_ERACUN_TYPE = 6 Then
                If Now > G_DATE_FISKAL2 Then
                    'NOVO 2026
                    If Send_eRacun_ZlatniRacun_FISKALIZACIJA2(xmlResults) Then
                        Me.m_SEND_MESSAGE = "e-Račun uspješno poslan!!"
                        Me.m_SEND_OK = True
                    End If

                Else

                    If Send_eRacun_ZlatniRacun(xmlResults) Then
                        Me.m_SEND_MESSAGE = "e-Račun uspješno poslan!!"
                        Me.m_SEND_OK = True
                    End If
                End If
            End If

            ' Runs after every dispatch branch, whether or not the send succeeded. It is skipped
            ' only when an exception was thrown earlier or no document was built.
            UpdateBiljeskaWith_DESC_NO_PRINT()

        Catch ex As Exception
            ' Only the message is recorded here; m_SEND_OK keeps whatever value it had when the
            ' exception was thrown.
            Me.m_SEND_MESSAGE = ex.Message
        End Try
    End Sub

#End Region

#End Region

End Class
