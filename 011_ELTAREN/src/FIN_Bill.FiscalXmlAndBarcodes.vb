' Builds the texts and XML messages that describe a bill for fiscal reporting and payment: a plain
' text dump written to disk, a line-based payment barcode payload, a verification QR link, and two
' fiscal request documents, one for the bill and one for a tip on it. Both XML builders
' concatenate the same Racun body from the bill's fields. Each calls
' RekapitulacijaPoreza_RecalculateAll(True) before reading PDV_DTable and PNP_DTable, then parses
' the string with LoadXml, so a malformed message fails there. GetXML also rejects empty or
' inconsistent bills, runs FixBillToFiskal first, and may save a copy to a log folder. The barcode
' and QR helpers read Fisk_total and the fiscal codes as they stand when called.
Imports System.Globalization
Imports System.Xml
Imports DRATATO

Partial Public Class FIN_Bill


    '' Napojnice UUID, DATUM, VRIJEM, zastitni kod i Total ce ostati u napojnicama

    'Fiskal dio

    '' Ovo se sprema u UTILS_PRODAJNI_OBJEKT


  Public Sub WriteTxt_eRN(ByVal TXT As String)
        ' Any failure, such as a missing folder or denied access, is swallowed, so a caller gets
        ' no sign that the text was not written.
        Try
            Dim txtFilePath As String
            If G_Postavke_LOCAL.FIN_ERACUN_PATH <> "" Then
                ' The file name is BROJRACUNA followed by a _yyyy_MM_dd__HH_mm stamp. Because
                ' append is passed as True below, two calls for the same bill within the same
                ' minute land in one file instead of overwriting it.
                txtFilePath = G_Postavke_LOCAL.FIN_ERACUN_PATH & "" & "\" & BROJRACUNA & Now.ToString("_yyyy_MM_dd__HH_mm") & ".TXT"
            Else
                ' GetTempPath already ends with a directory separator, so no backslash is inserted
                ' here, unlike the configured-folder branch.
                txtFilePath = System.IO.Path.GetTempPath & "" & BROJRACUNA & Now.ToString("_yyyy_MM_dd__HH_mm") & ".TXT"
            End If

            My.Computer.FileSystem.WriteAllText(txtFilePath, TXT, True)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sums the TOTAL column of every row in dtArticals. Each row is rounded to two decimals before
    ''' adding, and the sum is rounded again, so the result matches a listing of rounded lines.
    ''' Returns 0 when there are no rows, and also 0 if reading any row fails, because retval is
    ''' only set after the loop finishes.
    ''' </summary>
    Function GetEracun_vp_stavke() As Double
        Dim retval As Double = 0
        Try


            Dim total As Double
            For i As Integer = 0 To dtArticals.Rows.Count - 1
                Dim price As Double
                price = RoundDecimal(GetValue(dtArticals.Rows(i), "TOTAL"), 2)
                total += price
            Next

            retval = RoundDecimal(total, 2)

        Catch ex As Exception

        End Try
        Return retval
    End Function



    ''' <summary>
    ''' Builds the multi-line payment barcode payload in this order: header, currency, amount,
    ''' payer, the company as recipient with street and postal code plus city, its account, a model
    ''' line, the reference number, a purpose code and a free-text description. Lines are joined
    ''' with CRLF. On any exception the whole result is an empty string.
    ''' </summary>
    Function Get_2D_BARCODE_TXT() As String
        Dim retval As String

        Try
            retval = ""


            retval = "HRVHUB30" & vbCrLf
            retval += G_Postavke_DB.BASE_VALUTA_ISO & vbCrLf

            Dim total As Double
            
            ' The amount is written in cents with no decimal separator. Fisk_total 123.456 rounds
            ' to 123.46, times 100 gives 12346, and PadLeft makes "000000000012346". The second
            ' Math.Round removes binary noise from the multiplication, such as 12345.9999…, so
            ' ToString yields an integer. Math.Round defaults to banker's rounding, so an exact
            ' half such as 0.125 becomes 0.12.
            total = Math.Round(Fisk_total, 2)
            total = Math.Round(total * 100)
            Dim iznosStr As String = total.ToString

            retval += iznosStr.PadLeft(15, "0") & vbCrLf ''IZNOS

            retval += PLATITELJ_LONG & vbCrLf '' Platitelj


            retval += G_Postavke_DB.COMPANY.CompanyName & vbCrLf '' Naziv primatelja
            retval += G_Postavke_DB.COMPANY.ADDRES_STREET & vbCrLf '' ULICA
            retval += G_Postavke_DB.COMPANY.ADDRES_POSTALCODE & " " & G_Postavke_DB.COMPANY.ADDRESS_CITY & vbCrLf '' GRAD

            retval += G_Postavke_DB.COMPANY.ACCOUNT_NUMBER & vbCrLf '' Žiro račun prodavatelja
            retval += "HR00" & vbCrLf
            retval += POZIV_NA_BROJ & vbCrLf
            retval += "COST" & vbCrLf ''Šifra namjene
            ' The last line combines the bill number with the due date, and no CRLF follows it.
            retval += "Račun: " & BROJRACUNA & vbCrLf & "Datum valute:" & DateToString(DATE_VALUTA, False)

        Catch ex As Exception
            retval = ""
        End Try

        Return retval
    End Function
    ''' <summary>
    ''' Returns a verification link only when IS_FISKAL1() is true; otherwise the empty initial
    ''' value comes back. The bill is identified by its JIR when one was received, otherwise by the
    ''' protective code. When neither is set the result is empty. Document date-time and total are
    ''' appended last.
    ''' </summary>
    Function Get_QR_CODE_TXT() As String



        Dim retval As String

        Try
            retval = ""

            If IS_FISKAL1() Then

                ' 1) Format numbers with a comma decimal separator
                Dim nfi As NumberFormatInfo = (New CultureInfo("hr-HR", False)).NumberFormat
                ' The custom format "0.00" below already fixes two decimals and prints no
                ' grouping, so in effect only the comma separator changes the output: 1234.5
                ' becomes "1234,50". The culture is built with the constructor, so its
                ' NumberFormat is a writable local copy.
                nfi.NumberDecimalSeparator = "," ' ensure comma as decimal separator
                nfi.NumberGroupSeparator = ""    ' no thousands separators
                nfi.NumberDecimalDigits = 2      ' always two decimals

                retval = "https://porezna.gov.hr/rn?"

                If Fisk_fis_jir <> "" Then
                    retval += "jir=" & Fisk_fis_jir
                ElseIf Fisk_zastitni_kod <> "" Then
                    retval += "zki=" & Fisk_zastitni_kod
                Else
                    Return ""
                End If

                ' Minute precision only: a document at 14:05 yields a value ending in "_1405".
                retval += "&datv=" & DATE_DOCUMENT.ToString("yyyyMMdd_HHmm")
                retval += "&izn=" & Fisk_total.ToString("0.00", nfi)
            End If

        Catch ex As Exception
            retval = ""
        End Try

        Return retval
    End Function



    ''' <summary>
    ''' Builds the tip message. It carries the same bill body as GetXML, but it is headed by the
    ''' tip's own UUID and timestamp and closed by a Napojnica element holding the tip amount and
    ''' its payment sign. It runs neither the empty-bill and VAT checks nor FixBillToFiskal, so it
    ''' relies on the bill already being in fiscal shape. It writes no log copy.
    ''' </summary>
    Public Function GetXML_NAPOJNICE() As Xml.XmlDocument

        Dim retval As XmlDocument

        Try

            retval = New XmlDocument

            Dim xmlmsg As String

            xmlmsg = ""

            ' The Id attribute is "IK" plus the bill ID; for example, ID 42 gives Id="IK42".
            xmlmsg += "<tns:NapojnicaZahtjev Id=""IK" & ID & """ "

            xmlmsg += "xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"" "
            xmlmsg += "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" "
            xmlmsg += "xsi:schemaLocation=""http://www.apis-it.hr/fin/2012/types/f73 ../schema/FiskalizacijaSchema.xsd"">"

            xmlmsg += "<tns:Zaglavlje>"
            xmlmsg += "<tns:IdPoruke>" & BL_FIS_NAPOJNICA_UUID & "</tns:IdPoruke>"
            ' The header time is BL_FIS_NAPOJNICA_DATE, while DatVrijeme below keeps the bill's
            ' own DATE_DOCUMENT.
            xmlmsg += "<tns:DatumVrijeme>" & Get_String_DateTime_ForService(BL_FIS_NAPOJNICA_DATE) & "</tns:DatumVrijeme>"
            xmlmsg += "</tns:Zaglavlje>"

            xmlmsg += "<tns:Racun>"
            xmlmsg += "<tns:Oib>" & G_Postavke_DB.COMPANY.OIB & "</tns:Oib>"

            If G_Postavke_DB.FIN_IS_IN_PDV Then
                xmlmsg += "<tns:USustPdv>true</tns:USustPdv>"
            Else
                xmlmsg += "<tns:USustPdv>false</tns:USustPdv>"
            End If
            xmlmsg += "<tns:DatVrijeme>" & Get_String_DateTime_ForService(DATE_DOCUMENT) & "</tns:DatVrijeme>"
            xmlmsg += "<tns:OznSlijed>" & Fisk_sljednost & "</tns:OznSlijed>"

            xmlmsg += "<tns:BrRac>"
            xmlmsg += "<tns:BrOznRac>" & BROJ.ToString & "</tns:BrOznRac>"
            xmlmsg += "<tns:OznPosPr>" & Fisk_ozn_pos_pros & "</tns:OznPosPr>"
            xmlmsg += "<tns:OznNapUr>" & Fisk_ozn_nap_uredaja & "</tns:OznNapUr>"
            xmlmsg += "</tns:BrRac>"


            ' Recalculation runs before PDV_DTable and PNP_DTable are read, so the rows below
            ' follow the bill's current items.
            RekapitulacijaPoreza_RecalculateAll(True)

            Dim cnt As Integer

            Dim vpdv As Double
            Dim osnovica As Double
            Dim iznos As Double
            Dim cnt2 As Integer
            Dim OSLOBODJENO As Double = 0
            Dim MARZA As Double = 0


            ' A single row at 0% means the whole base is VAT-free: no Pdv element is written and
            ' that base goes to OSLOBODJENO. Any other shape writes a Pdv element listing every
            ' non-zero rate, and zero-rate rows only feed OSLOBODJENO. With no rows nothing is
            ' written and OSLOBODJENO stays 0.
            If PDV_DTable.Rows.Count <> 0 Then

                vpdv = GetValue(PDV_DTable.Rows(0), "PDV_postotak")
                If PDV_DTable.Rows.Count = 1 And vpdv = 0 Then


                    If vpdv = 0 Then
                        OSLOBODJENO = GetValue(PDV_DTable.Rows(0), "PDV_osnovica")
                    End If

                Else
                    xmlmsg += "<tns:Pdv>"


                    cnt2 = PDV_DTable.Rows.Count - 1

                    For cnt = 0 To cnt2
                        vpdv = GetValue(PDV_DTable.Rows(cnt), "PDV_postotak")
                        osnovica = GetValue(PDV_DTable.Rows(cnt), "PDV_osnovica")
                        iznos = GetValue(PDV_DTable.Rows(cnt), "PDV_iznos")
                        ' When several zero-rate rows exist, each overwrites OSLOBODJENO, so the
                        ' last one's base is the one reported.
                        If vpdv = 0 Then ''''OSLOBODJENO!!!!
                            OSLOBODJENO = osnovica
                        Else

                            xmlmsg += "<tns:Porez>"

                            xmlmsg += "<tns:Stopa>" & Get_String_Double_WebService(vpdv) & "</tns:Stopa>"
                            xmlmsg += "<tns:Osnovica>" & Get_String_Double_WebService(osnovica) & "</tns:Osnovica>"
                            xmlmsg += "<tns:Iznos>" & Get_String_Double_WebService(iznos) & "</tns:Iznos>"

                            xmlmsg += "</tns:Porez>"
                        End If
                    Next

                    xmlmsg += "</tns:Pdv>"
                End If

            End If

            ' '' PNP
            If PNP_DTable.Rows.Count <> 0 Then

                ' One Porez entry per PNP row; these values are read through
                ' DB_Database_To_App_GetDouble rather than GetValue.
                xmlmsg += "<tns:Pnp>"


                Dim cnt1 As Integer = PNP_DTable.Rows.Count - 1
                For cnt = 0 To cnt1

                    Dim pnp_postotak As Double = DB_Database_To_App_GetDouble(PNP_DTable.Rows(cnt)("PNP_postotak"))
                    Dim pnp_osnovica As Double = DB_Database_To_App_GetDouble(PNP_DTable.Rows(cnt)("PNP_osnovica"))
                    Dim pnp_iznos As Double = DB_Database_To_App_GetDouble(PNP_DTable.Rows(cnt)("PNP_iznos"))

                    xmlmsg += "<tns:Porez>"

                    xmlmsg += "<tns:Stopa>" & Get_String_Double_WebService(pnp_postotak) & "</tns:Stopa>"
                    xmlmsg += "<tns:Osnovica>" & Get_String_Double_WebService(pnp_osnovica) & "</tns:Osnovica>"
                    xmlmsg += "<tns:Iznos>" & Get_String_Double_WebService(pnp_iznos) & "</tns:Iznos>"

                    xmlmsg += "</tns:Porez>"


                Next

                xmlmsg += "</tns:Pnp>"
            End If

            ''POSEBNI POREZ
            If PP_IZNOS <> 0 Then

                ' The special tax is sent as one entry with a fixed name, and only when PP_IZNOS
                ' is non-zero.
                xmlmsg += "<tns:OstaliPor>"
                xmlmsg += "<tns:Porez>"
                xmlmsg += "<tns:Naziv>Posebni porez na motorna vozila</tns:Naziv>"
                xmlmsg += "<tns:Stopa>" & Get_String_Double_WebService(PP_PERCENTAGE) & "</tns:Stopa>"
                xmlmsg += "<tns:Osnovica>" & Get_String_Double_WebService(PP_OSNOVICA) & "</tns:Osnovica>"
                xmlmsg += "<tns:Iznos>" & Get_String_Double_WebService(PP_IZNOS) & "</tns:Iznos>"
                xmlmsg += "</tns:Porez>"
                xmlmsg += "</tns:OstaliPor>"

            End If ''PP_IZNOS

            ' MARZA collects the amount reported as not subject to tax: the margin purchase base
            ' when there is margin trade, plus any zero-rate base that IsOslobodjeno does not mark
            ' as exempt. Example: a margin total of 1000 with purchase 800 gives IznosMarza 200.
            ' Adding a further 50 at 0% with IsOslobodjeno false gives IznosNePodlOpor 850.
            If BL_PP_MARZA_TOTAL_IZNOS <> 0 Then MARZA = BL_PP_MARZA_TOTAL_NABAVA

            ' A zero-rate base is reported only when the company is in the VAT system; otherwise
            ' it appears in neither IznosOslobPdv nor IznosNePodlOpor.
            If OSLOBODJENO <> 0 And G_Postavke_DB.FIN_IS_IN_PDV Then
                If Me.IsOslobodjeno Then 'OSLOBODJENO
                    xmlmsg += "<tns:IznosOslobPdv>" & Get_String_Double_WebService(OSLOBODJENO) & "</tns:IznosOslobPdv>"
                Else
                    MARZA += OSLOBODJENO
                End If
            End If
            If (BL_PP_MARZA_TOTAL_IZNOS <> 0) Then
                xmlmsg += "<tns:IznosMarza>" & Get_String_Double_WebService(BL_PP_MARZA_TOTAL_IZNOS - BL_PP_MARZA_TOTAL_NABAVA) & "</tns:IznosMarza>"
            End If

            If MARZA <> 0 Then
                xmlmsg += "<tns:IznosNePodlOpor>" & Get_String_Double_WebService(MARZA) & "</tns:IznosNePodlOpor>"
            End If
            ''Povratna naknada
            If PN_IZNOS <> 0 Then
                xmlmsg += "<tns:Naknade>"
                xmlmsg += "<tns:Naknada>"
                xmlmsg += "<tns:NazivN>Povratna naknada</tns:NazivN>"
                xmlmsg += "<tns:IznosN>" & Get_String_Double_WebService(PN_IZNOS) & "</tns:IznosN>"
                xmlmsg += "</tns:Naknada>"
                xmlmsg += "</tns:Naknade>"
            End If


            ' The closing fields come straight from the bill: fiscal total, payment sign, operator
            ' OIB and protective code, in the order the schema lists them.
            xmlmsg += "<tns:IznosUkupno>" & Get_String_Double_WebService(Fisk_total) & "</tns:IznosUkupno>"
            xmlmsg += "<tns:NacinPlac>" & PAYMENT_TYPE_FISKAL_SIGN & "</tns:NacinPlac>"

            xmlmsg += "<tns:OibOper>" & USER_FACTURED_OIB & "</tns:OibOper>"

            xmlmsg += "<tns:ZastKod>" & Fisk_zastitni_kod & "</tns:ZastKod>"


            If Fisk_naknadna_dostava Then
                xmlmsg += "<tns:NakDost>true</tns:NakDost>"
            Else
                xmlmsg += "<tns:NakDost>false</tns:NakDost>"
            End If

            ''Paragon broj


            If Fisk_fis_paragon_broj <> "" Then xmlmsg += "<tns:ParagonBrRac>" & Fisk_fis_paragon_broj & "</tns:ParagonBrRac>"


            ' The recipient OIB is added when the document date is on or after the fixed cutoff,
            ' the bill has a customer company (COMPANY_ID > 0) and the payment sign is not "T".
            ' GetXML makes the same test against G_DATE_FISKAL2.
            If DATE_DOCUMENT >= CDate("2026-1-1") And COMPANY_ID > 0 And PAYMENT_TYPE_FISKAL_SIGN <> "T" Then xmlmsg += "<tns:OibPrimateljaRacuna>" & COMPANY_OIB & "</tns:OibPrimateljaRacuna>"


            ''Napojnice


            xmlmsg += "<tns:Napojnica>"
            ' The tip amount carries its own payment sign, independent of the bill's NacinPlac.
            xmlmsg += "<tns:iznosNapojnice>" & Get_String_Double_WebService(BL_FIS_NAPOJNICA_TOTAL) & "</tns:iznosNapojnice>"
            xmlmsg += "<tns:nacinPlacanjaNapojnice>" & NAPOJNICA_PAYTYPE_FISKAL_SIGN & "</tns:nacinPlacanjaNapojnice>"
            xmlmsg += "</tns:Napojnica>"

            xmlmsg += "</tns:Racun>"
            xmlmsg += "</tns:NapojnicaZahtjev>"

            ' Values are inserted without XML escaping, so any field containing & or < makes
            ' LoadXml throw. The catch below then rewraps the error with the "Greška
            ' GetXMLNapojnice" prefix.
            retval.LoadXml(xmlmsg)

            Return retval
        Catch ex As Exception
            Throw New Exception("Greška GetXMLNapojnice!  Greška: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the bill's fiscal request, and the order matters. The empty-bill and VAT checks come
    ''' first, then FixBillToFiskal, then the XML is assembled from the resulting fields, then it is
    ''' optionally logged.
    ''' </summary>
    Public Function GetXML() As Xml.XmlDocument

        Dim retval As XmlDocument


        ''Default vrijednost izračuna InvoicePriceTotal iznosi ukupan iznos sa popustom i pdv-om
        ''Ako nema vat-a tada je price_total uvijek price bez obzira na current deposit!!!


        Try
            ' Bill types other than 2 and 5 must have items. An empty one has its totals zeroed
            ' and Update() called before the error, so stale amounts do not remain. The throw is
            ' caught by the outer handler and rewrapped, yielding "Greška GetXML!  Greška: Greška
            ' GetXML!  Račun bez stavki!!!".
            If BILL_TYPE_ID <> 2 And BILL_TYPE_ID <> 5 And m_dtArticals.Rows.Count = 0 Then
                Fisk_total = 0
                PRICE_TOTAL = 0
                PDV = 0
                PRICE = 0
                BL_TOTAL1 = 0
                BL_TOTAL2 = 0
                BL_TOTAL3 = 0

                Update()

                Throw New Exception("Greška GetXML!  Račun bez stavki!!!")

            End If

            ' A company outside the VAT system may not carry VAT on the bill; this check stops
            ' before anything is built.
            If G_Postavke_DB.FIN_IS_IN_PDV = False Then
                If PDV <> 0 Then Throw New Exception("Postavljeno da firma nije u sustavu pdv-a, a obračunat PDV!!!")
            End If

            ' FixBillToFiskal runs before any bill field is read into the message.
            FixBillToFiskal()


            Dim cnt As Integer
            Dim vpdv As Double
            Dim osnovica As Double
            Dim iznos As Double
            Dim cnt2 As Integer
            Dim OSLOBODJENO As Double = 0
            Dim MARZA As Double = 0


            retval = New XmlDocument

            Dim xmlmsg As String

            xmlmsg = ""

            xmlmsg += "<tns:RacunZahtjev Id=""IK" & ID.ToString & """ "

            xmlmsg += "xmlns:tns=""http://www.apis-it.hr/fin/2012/types/f73"" "
            xmlmsg += "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" "
            xmlmsg += "xsi:schemaLocation=""http://www.apis-it.hr/fin/2012/types/f73 ../schema/FiskalizacijaSchema.xsd"">"

            xmlmsg += "<tns:Zaglavlje>"
            ' The header uses Fisk_uuid and the sending time Fisk_fis_vrijeme_slanja, not the
            ' document date.
            xmlmsg += "<tns:IdPoruke>" & Fisk_uuid & "</tns:IdPoruke>"
            xmlmsg += "<tns:DatumVrijeme>" & Get_String_DateTime_ForService(Fisk_fis_vrijeme_slanja) & "</tns:DatumVrijeme>"
            xmlmsg += "</tns:Zaglavlje>"

            xmlmsg += "<tns:Racun>"
            xmlmsg += "<tns:Oib>" & G_Postavke_DB.COMPANY.OIB & "</tns:Oib>"

            If G_Postavke_DB.FIN_IS_IN_PDV Then
                xmlmsg += "<tns:USustPdv>true</tns:USustPdv>"
            Else
                xmlmsg += "<tns:USustPdv>false</tns:USustPdv>"
            End If
            xmlmsg += "<tns:DatVrijeme>" & Get_String_DateTime_ForService(DATE_DOCUMENT) & "</tns:DatVrijeme>"
            xmlmsg += "<tns:OznSlijed>" & Fisk_sljednost & "</tns:OznSlijed>"

            xmlmsg += "<tns:BrRac>"
            xmlmsg += "<tns:BrOznRac>" & BROJ.ToString & "</tns:BrOznRac>"
            xmlmsg += "<tns:OznPosPr>" & Fisk_ozn_pos_pros & "</tns:OznPosPr>"
            xmlmsg += "<tns:OznNapUr>" & Fisk_ozn_nap_uredaja & "</tns:OznNapUr>"
            xmlmsg += "</tns:BrRac>"


            RekapitulacijaPoreza_RecalculateAll(True)


            ' The rate table is handled exactly as in GetXML_NAPOJNICE: a lone 0% row becomes
            ' OSLOBODJENO, and otherwise non-zero rates are listed.
            If PDV_DTable.Rows.Count <> 0 Then

                vpdv = GetValue(PDV_DTable.Rows(0), "PDV_postotak")
                If PDV_DTable.Rows.Count = 1 And vpdv = 0 Then
                    '' Ovo vjerojatno nije realno jer nema stavki pa se ne može obavljati.

                    If vpdv = 0 Then
                        OSLOBODJENO = GetValue(PDV_DTable.Rows(0), "PDV_osnovica")
                    End If

                Else
                    xmlmsg += "<tns:Pdv>"


                    cnt2 = PDV_DTable.Rows.Count - 1

                    For cnt = 0 To cnt2
                        vpdv = GetValue(PDV_DTable.Rows(cnt), "PDV_postotak")
                        osnovica = GetValue(PDV_DTable.Rows(cnt), "PDV_osnovica")
                        iznos = GetValue(PDV_DTable.Rows(cnt), "PDV_iznos")
                        If vpdv = 0 Then ''''OSLOBODJENO!!!!
                            OSLOBODJENO = osnovica
                        Else

                            xmlmsg += "<tns:Porez>"

                            xmlmsg += "<tns:Stopa>" & Get_String_Double_WebService(vpdv) & "</tns:Stopa>"
                            xmlmsg += "<tns:Osnovica>" & Get_String_Double_WebService(osnovica) & "</tns:Osnovica>"
                            xmlmsg += "<tns:Iznos>" & Get_String_Double_WebService(iznos) & "</tns:Iznos>"

                            xmlmsg += "</tns:Porez>"
                        End If
                    Next

                    xmlmsg += "</tns:Pdv>"
                End If

            End If

            ' '' PNP
            If PNP_DTable.Rows.Count <> 0 Then

                xmlmsg += "<tns:Pnp>"


                Dim cnt1 As Integer = PNP_DTable.Rows.Count - 1
                For cnt = 0 To cnt1

                    Dim pnp_postotak As Double = DB_Database_To_App_GetDouble(PNP_DTable.Rows(cnt)("PNP_postotak"))
                    Dim pnp_osnovica As Double = DB_Database_To_App_GetDouble(PNP_DTable.Rows(cnt)("PNP_osnovica"))
                    Dim pnp_iznos As Double = DB_Database_To_App_GetDouble(PNP_DTable.Rows(cnt)("PNP_iznos"))

                    xmlmsg += "<tns:Porez>"

                    xmlmsg += "<tns:Stopa>" & Get_String_Double_WebService(pnp_postotak) & "</tns:Stopa>"
                    xmlmsg += "<tns:Osnovica>" & Get_String_Double_WebService(pnp_osnovica) & "</tns:Osnovica>"
                    xmlmsg += "<tns:Iznos>" & Get_String_Double_WebService(pnp_iznos) & "</tns:Iznos>"

                    xmlmsg += "</tns:Porez>"


                Next

                xmlmsg += "</tns:Pnp>"
            End If

            ''POSEBNI POREZ
            If PP_IZNOS <> 0 Then

                xmlmsg += "<tns:OstaliPor>"
                xmlmsg += "<tns:Porez>"
                xmlmsg += "<tns:Naziv>Posebni porez na motorna vozila</tns:Naziv>"
                xmlmsg += "<tns:Stopa>" & Get_String_Double_WebService(PP_PERCENTAGE) & "</tns:Stopa>"
                xmlmsg += "<tns:Osnovica>" & Get_String_Double_WebService(PP_OSNOVICA) & "</tns:Osnovica>"
                xmlmsg += "<tns:Iznos>" & Get_String_Double_WebService(PP_IZNOS) & "</tns:Iznos>"
                xmlmsg += "</tns:Porez>"
                xmlmsg += "</tns:OstaliPor>"

            End If ''PP_IZNOS

            If BL_PP_MARZA_TOTAL_IZNOS <> 0 Then MARZA = BL_PP_MARZA_TOTAL_NABAVA

            If OSLOBODJENO <> 0 And G_Postavke_DB.FIN_IS_IN_PDV Then
                If Me.IsOslobodjeno Then 'OSLOBODJENO
                    xmlmsg += "<tns:IznosOslobPdv>" & Get_String_Double_WebService(OSLOBODJENO) & "</tns:IznosOslobPdv>"
                Else
                    MARZA += OSLOBODJENO
                End If
            End If
            If (BL_PP_MARZA_TOTAL_IZNOS <> 0) Then
                xmlmsg += "<tns:IznosMarza>" & Get_String_Double_WebService(BL_PP_MARZA_TOTAL_IZNOS - BL_PP_MARZA_TOTAL_NABAVA) & "</tns:IznosMarza>"
            End If

            If MARZA <> 0 Then
                xmlmsg += "<tns:IznosNePodlOpor>" & Get_String_Double_WebService(MARZA) & "</tns:IznosNePodlOpor>"
            End If
            ''Povratna naknada
            If PN_IZNOS <> 0 Then
                xmlmsg += "<tns:Naknade>"
                xmlmsg += "<tns:Naknada>"
                xmlmsg += "<tns:NazivN>Povratna naknada</tns:NazivN>"
                xmlmsg += "<tns:IznosN>" & Get_String_Double_WebService(PN_IZNOS) & "</tns:IznosN>"
                xmlmsg += "</tns:Naknada>"
                xmlmsg += "</tns:Naknade>"
            End If


            xmlmsg += "<tns:IznosUkupno>" & Get_String_Double_WebService(Fisk_total) & "</tns:IznosUkupno>"
            xmlmsg += "<tns:NacinPlac>" & PAYMENT_TYPE_FISKAL_SIGN & "</tns:NacinPlac>"

            xmlmsg += "<tns:OibOper>" & USER_FACTURED_OIB & "</tns:OibOper>"

            xmlmsg += "<tns:ZastKod>" & Fisk_zastitni_kod & "</tns:ZastKod>"


            If Fisk_naknadna_dostava Then
                xmlmsg += "<tns:NakDost>true</tns:NakDost>"
            Else
                xmlmsg += "<tns:NakDost>false</tns:NakDost>"
            End If

            ''Paragon broj


            If Fisk_fis_paragon_broj <> "" Then xmlmsg += "<tns:ParagonBrRac>" & Fisk_fis_paragon_broj & "</tns:ParagonBrRac>"


            ' The cutoff comes from G_DATE_FISKAL2, not from a fixed date.
            If DATE_DOCUMENT >= G_DATE_FISKAL2 And COMPANY_ID > 0 And PAYMENT_TYPE_FISKAL_SIGN <> "T" Then xmlmsg += "<tns:OibPrimateljaRacuna>" & COMPANY_OIB & "</tns:OibPrimateljaRacuna>"

            xmlmsg += "</tns:Racun>"

            xmlmsg += "</tns:RacunZahtjev>"

            retval.LoadXml(xmlmsg)

            '' LOG XML  ukoliko je dozvoljeno
            Try
                ' The log copy goes to the configured LogDirectory if it exists, otherwise to a
                ' log folder under G_ApplicationPath that is created on demand. The file name is
                ' the bill number plus a second-resolution stamp, for example
                ' 17_yyyyMMddHHmmss.txt. The inner Try swallows any logging failure, so the
                ' document is still returned.
                If G_Postavke_LOCAL.LOG_POREZNA_DISABLED = False Then
                    Dim path As String = ""
                    If System.IO.Directory.Exists(G_Postavke_LOCAL.LogDirectory) Then
                        path = G_Postavke_LOCAL.LogDirectory
                    Else
                        '--> napraviti folder
                        If System.IO.Directory.Exists(G_ApplicationPath & "\log") = False Then
                            System.IO.Directory.CreateDirectory(G_ApplicationPath & "\log")
                        End If
                        path = G_ApplicationPath & "\log"
                    End If

                    path = path & "\" & Me.BROJ.ToString & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"
                    ' A second call for the same bill within the same second writes to the same
                    ' path and overwrites the earlier copy.
                    retval.Save(path)
                End If
            Catch
            End Try


            Return retval
        Catch ex As Exception
            Throw New Exception("Greška GetXML!  Greška: " & ex.Message)
        End Try
    End Function


End Class
