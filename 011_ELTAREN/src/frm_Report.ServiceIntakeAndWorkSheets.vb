' Builds the RDLC local reports for service orders: the intake receipt, the back page of that
' receipt listing articles, a work sheet for a whole order and a work sheet for a single
' operation. Every method follows the same order. It first fixes the report definition, either an
' embedded resource or an external file path taken from settings. It then clears and refills the
' report's data sources, collects every parameter in one list and applies that list with a single
' SetParameters call. Shared input comes from the order object and from the global settings
' objects G_Postavke_LOCAL and G_Postavke_DB. Any exception is shown in a message box and turns
' into a False result, so the caller can skip rendering.
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "ISPISI"

#Region "Servisi"

    ''' <summary>
    ''' Prepares myReport as the service intake receipt for order oSN and returns True once the
    ''' definition, the data sources and all parameters are set. The definition has to be chosen
    ''' before SetParameters, because parameters are checked against the loaded definition.
    ''' </summary>
    Public Function FIN_ISPIS_ServisnaPrimka(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport,
                                             ByVal oSN As SER_Nalog) As Boolean
        Try

            'PREDLOŽAK IZ POSTAVKI !!! 
            Dim sReportName As String

            ' A blank or missing local template setting falls back to an embedded definition, and
            ' the NALOG_PRIMKA_A5 flag picks the A5 layout. Any other value is treated as a path
            ' to an external RDLC file.
            If G_Postavke_LOCAL.SER_PREDLOZAK_PRIMKA Is Nothing OrElse G_Postavke_LOCAL.SER_PREDLOZAK_PRIMKA.Trim() = "" Then
                If G_Postavke_LOCAL.NALOG_PRIMKA_A5 = True Then
                    sReportName = "ELTAREN.rpt_ISPIS_ServisnaPrimka_A5.rdlc"
                Else
                    sReportName = "ELTAREN.rpt_ISPIS_ServisnaPrimka.rdlc"
                End If

                myReport.ReportEmbeddedResource = sReportName
            Else
                ' Promjeni podešavanja
                sReportName = G_Postavke_LOCAL.SER_PREDLOZAK_PRIMKA.Trim()

                ' For an external file, ReportPath is set and ReportEmbeddedResource is cleared so
                ' the path is the source that gets used. External images are enabled on the
                ' viewer's own LocalReport.
                rptViewer.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
                myReport.ReportPath = sReportName
                myReport.ReportEmbeddedResource = ""

                rptViewer.LocalReport.EnableExternalImages = True
            End If


            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return (False)
            End If

            ' Step 3 = Fill Report DataSource & Parameters 

            myReport.DataSources.Clear()

            Dim rd As Microsoft.Reporting.WinForms.ReportDataSource

            ' These data source names must match the dataset names in the RDLC. The header table
            ' comes from the order, and the settings table comes from the database-side settings
            ' object.
            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            rd.Name = "dtZaglavlje"
            rd.Value = oSN.dtZaglavlje
            myReport.DataSources.Add(rd)

            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            rd.Name = "dtPostavke"
            rd.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rd)

            ' Parameters accumulate here and are applied together at the end, so every parameter
            ' is added before the single SetParameters call.
            Dim reportParameters As New System.Collections.Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)

            Dim sPartner = ""

            ' The display name becomes the default export file name. For example, order number
            ' "123/2" with no company gives "ServisnaPrimka_123_2", and with company name "Alfa"
            ' it gives "ServisnaPrimka_123_2_Alfa". A company order also gets its partner block
            ' built from the company loaded by id.
            If oSN.COMPANY_ID = 0 Then
                myReport.DisplayName = "ServisnaPrimka_" & oSN.BROJNALOGA.Replace("/", "_")
                sPartner = ""
            Else
                myReport.DisplayName = "ServisnaPrimka_" & oSN.BROJNALOGA.Replace("/", "_") & "_" & oSN.COMPANY_NAME

                Dim baseCompany = New BASE_Company(oSN.COMPANY_ID, "")
                sPartner = CreateCompanyDetailPrint(True, baseCompany, Nothing, False)
            End If
            ' Strips characters that are not allowed in file names, because the company name is
            ' free text.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            '''' CONTACT 

            If oSN.CONTACT_ID <> Nothing Then
                ' The contact is loaded by id only when the order has a contact. Without one,
                ' PARTNER_MAIL is never added and the partner block stays whatever the company
                ' step produced.
                Dim baseCon = New BASE_Contact(oSN.CONTACT_ID)
                ' For a private customer, the partner block is rebuilt from the contact alone and
                ' replaces the empty company block. The contact name comes first, then each
                ' non-empty detail on its own line.
                If oSN.COMPANY_ID = 0 Then
                    Dim sAdress As String = ""


                    sPartner = oSN.CONTACT_NAME

                    If baseCon.Street <> "" Then
                        sPartner = sPartner & vbCrLf & baseCon.Street
                    End If

                    ' The town and ZIP are joined and appended to the last line with ", ". For
                    ' example, street "Ulica 1", town "Split" and ZIP "21000" give "Name", then a
                    ' new line with "Ulica 1, Split, 21000". With an empty street the same values
                    ' give "Name, Split, 21000".
                    If baseCon.Town = "" Then
                        sAdress = ""
                    Else
                        sAdress = baseCon.Town
                        If baseCon.ZIP <> "" Then
                            sAdress = sAdress & ", " & baseCon.ZIP
                        End If
                    End If

                    If sAdress = "" Then
                        sPartner = sPartner
                    Else
                        sPartner = sPartner & ", " & sAdress
                    End If

                    If baseCon.OIB <> "" Then
                        sPartner = sPartner & vbCrLf & "OIB: " & baseCon.OIB
                    End If

                    ' Both phone fields always appear, separated by " , ", even when only one is
                    ' filled. A home number alone of "555" gives "Telefon:  , 555".
                    If baseCon.PhoneWork <> "" Or baseCon.PhoneHome <> "" Then
                        sPartner = sPartner & vbCrLf & "Telefon: " & baseCon.PhoneWork & " , " & baseCon.PhoneHome
                    End If

                    If baseCon.PhoneMobile <> "" Then
                        sPartner = sPartner & vbCrLf & "Mobitel: " & baseCon.PhoneMobile
                    End If

                    If baseCon.FAX <> "" Then
                        sPartner = sPartner & vbCrLf & "FAX: " & baseCon.FAX
                    End If

                    If baseCon.Email <> "" Then
                        sPartner = sPartner & vbCrLf & "e-Mail: " & baseCon.Email
                    End If

                    ' The contact's e-mail is passed as a separate parameter as well as inside the
                    ' text block, and it may be empty.
                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER_MAIL", baseCon.Email))
                Else
                    ' For a company order, the contact is appended under the company details as a
                    ' "Kontakt osoba" line. Its phone, mobile, fax and e-mail lines follow, but
                    ' the street, address and OIB lines do not.
                    sPartner = sPartner & vbCrLf & "Kontakt osoba: " & oSN.CONTACT_NAME

                    If baseCon.PhoneWork <> "" Or baseCon.PhoneHome <> "" Then
                        sPartner = sPartner & vbCrLf & "Telefon: " & baseCon.PhoneWork & " , " & baseCon.PhoneHome
                    End If

                    If baseCon.PhoneMobile <> "" Then
                        sPartner = sPartner & vbCrLf & "Mobitel: " & baseCon.PhoneMobile
                    End If

                    If baseCon.FAX <> "" Then
                        sPartner = sPartner & vbCrLf & "FAX: " & baseCon.FAX
                    End If

                    If baseCon.Email <> "" Then
                        sPartner = sPartner & vbCrLf & "e-Mail: " & baseCon.Email
                    End If

                    reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER_MAIL", baseCon.Email))
                End If
            End If


            '''''
            Dim OFFER_DESCRIPTION As String
            OFFER_DESCRIPTION = G_Postavke_DB.OFFER_DESCRIPTION

            ' PARTNER_NAZIV carries the whole multi-line partner block, and PARTNER_TELEFON is
            ' always sent empty.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER_NAZIV", sPartner))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER_TELEFON", ""))
            ' MOJA TVRTKA

            Dim COMPANY As String 'Naziv tvrtke 
            Dim COMPANY_DATA_B1, COMPANY_DATA_B2 As String 'podaci tvrtke blok1 filijala

            COMPANY = G_Postavke_DB.COMPANY.CompanyName
            COMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            COMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY", COMPANY))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B1", COMPANY_DATA_B1))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B2", COMPANY_DATA_B2))

            ' The fixed service conditions text from database settings is printed on the receipt.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SERVIS_UVJET", G_Postavke_DB.SER_FIX_CONDITIONS))


            ' Dates are converted to text before they are passed. The intake date uses the True
            ' flag of DateToString and the other dates use False.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_PRIJEM", DateToString(oSN.DATE_PRIJEM, True)))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_ZAVRSETAK", DateToString(oSN.DATE_FINISHED, False)))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_OBAVJEST", DateToString(oSN.DATE_OBAVIJESTI, False)))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_PREUZIMANJA", DateToString(oSN.DATE_PICK_UP, False)))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_PREDMET_KUPNJA", DateToString(oSN.DATE_PREDMET_KUPNJA, False)))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_BROJ", oSN.BROJNALOGA))
            Dim Predmet As String
            ' The subject text is built from the order by GetPredmetServisaDescription instead of
            ' being read from a single field.
            Predmet = GetPredmetServisaDescription(oSN)

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PREDMET", Predmet))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOCATION", oSN.LOKACIJA))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PREDMET_MODEL", oSN.PROIZVOD_MODEL))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PREDMET_SERIJSKI_BROJ", oSN.PROIZVOD_SERIJSKI_BROJ))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PRILOZI", oSN.PRILOZI))


            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_OPIS", oSN.OPIS_KVARA))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_NAPOMENA", oSN.NAPOMENA))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_STATUS", oSN.STATUS))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_VRSTA", oSN.VRSTA))


            ' With SER_ISPIS_KORISNIK_INDEX = 1 and a non-blank user mark, the mark is printed.
            ' Otherwise the stored user value is printed, so index 1 with a blank mark still falls
            ' back to USER_CREATED. `And` evaluates both sides, so the mark's Trim always runs.
            If G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX = 1 And oSN.USER_CREATED_OZNAKA.Trim() <> "" Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ZAPRIMIO", oSN.USER_CREATED_OZNAKA))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ZAPRIMIO", oSN.USER_CREATED))
            End If

            If G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX = 1 And oSN.USER_ODRADIO_OZNAKA.Trim() <> "" Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ODRADIO", oSN.USER_ODRADIO_OZNAKA))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ODRADIO", oSN.USER_ODRADIO))
            End If

            ''' LOGO COMPANY
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                ' The logo goes to the report as a Base64 string. It is an empty string when no
                ' logo is stored or when logo printing is switched off.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", ""))
            Else
                Dim companyLogo As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO) 'data in bytes[]                

                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", companyLogo))
            End If

            ' A header colour of 0 means "not set" and gives Gainsboro. Any other value is read as
            ' an ARGB integer and written as HTML hex without alpha, so &HFF336699 becomes
            ' "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro)))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))))
            End If

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRIJEMNI_BROJ", oSN.PRIJAMNI_BROJ))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SER_PRINT_SATI_MATER_ON_SER_PRIMKA", G_Postavke_LOCAL.SER_PRINT_SATI_MATER_ON_SER_PRIMKA))


            ' IMG_BARCODE is added only when barcode printing is on. It is generated from the
            ' order number at the fixed size arguments 560 and 90.
            If G_Postavke_DB.SER_PRINT_BARCODE Then
                Dim imgString As String = GetBarCodeImageString(oSN.BROJNALOGA, 560, 90, False)
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IMG_BARCODE", imgString))
            End If


            ' The QR image is added only when a status-check URL is configured. Its content comes
            ' from the order's Get_QR_CODE_TXT.
            If G_Postavke_DB.SER_STATUS_CHECK_URL <> "" Then
                Dim imgString As String = Get_QR_CodeImageString(oSN.Get_QR_CODE_TXT)
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IMG_QR_CODE", imgString))
            End If

            ' Applies all parameters at once. A parameter name that the definition does not
            ' declare raises an exception here, which the Catch below reports.
            myReport.SetParameters(reportParameters)

            Return (True)
        Catch ex As Exception

            ' Shows the inner exception's message when there is one, because report processing
            ' errors usually wrap the real cause. The function then returns False so the caller
            ' does not render.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return (False)
        End Try

    End Function


    ''' <summary>
    ''' Prepares the back page of the intake receipt from the order's article table. iArtPrint and
    ''' sDjelatnik are passed through unchanged as the ART_COUNT_PRINT and KORISNIK parameters.
    ''' </summary>
    Public Function FIN_ISPIS_ServisnaPrimkaBack(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport,
                                             ByVal oSN As SER_Nalog, iArtPrint As Integer, sDjelatnik As String) As Boolean
        Try

            'PREDLOŽAK IZ POSTAVKI !!! 
            Dim sReportName As String

            ' The back page always uses the embedded definition, and no settings override applies
            ' to it.
            sReportName = "ELTAREN.rpt_ISPIS_ServisnaPrimka_Back.rdlc"

            myReport.ReportEmbeddedResource = sReportName


            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return (False)
            End If

            ' Step 3 = Fill Report DataSource & Parameters 

            myReport.DataSources.Clear()

            Dim rd As Microsoft.Reporting.WinForms.ReportDataSource

            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            ' The only data source here is the order's article table, named "dtArtikli" to match
            ' the RDLC dataset.
            rd.Name = "dtArtikli"
            rd.Value = oSN.dtArticals
            myReport.DataSources.Add(rd)


            Dim reportParameters As New System.Collections.Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)

            If IspisSifraOnSkladisniDokument() = True Then
                ' The Boolean goes through the string-valued ReportParameter constructor, so VB
                ' converts it to the text "True" or "False". The integer count at ART_COUNT_PRINT
                ' is converted the same way.
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", True))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", False))
            End If

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("ART_COUNT_PRINT", iArtPrint))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("KORISNIK", sDjelatnik))

            myReport.SetParameters(reportParameters)

            Return (True)
        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return (False)
        End Try

    End Function

    ''' <summary>
    ''' Prepares the work sheet for a whole order. It binds the order header, the caller-supplied
    ''' dtResult table and the order's operations table, then adds company, logo and header-colour
    ''' parameters.
    ''' </summary>
    Public Function FIN_ISPIS_RadniList_NALOG(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport,
                                             ByVal oSN As SER_Nalog, ByVal dtResult As DataTable) As Boolean
        Try

            'PREDLOŽAK IZ POSTAVKI !!! 
            Dim sReportName As String

            ' Unlike the receipt, this template override is read from the database settings
            ' (G_Postavke_DB), not from the local ones.
            If G_Postavke_DB.SER_PREDLOZAK_RADNI_LIST Is Nothing OrElse G_Postavke_DB.SER_PREDLOZAK_RADNI_LIST.Trim() = "" Then

                sReportName = "ELTAREN.rpt_ISPIS_RadniList_NALOG.rdlc"
                myReport.ReportEmbeddedResource = sReportName

            Else
                ' Promjeni podešavanja
                sReportName = G_Postavke_DB.SER_PREDLOZAK_RADNI_LIST.Trim()

                ' Only the external-template branch enriches the operations table with images. The
                ' embedded definition gets the operations table without the IMG_SLIKA column.
                rptViewer.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
                myReport.ReportPath = sReportName
                myReport.ReportEmbeddedResource = ""

                rptViewer.LocalReport.EnableExternalImages = True


                Dim iRow As Integer
                Dim buffer() As Byte
                Dim sBJ64 As String

                ' Removing any existing IMG_SLIKA column first lets the order be printed
                ' repeatedly. Without it, adding a column with the same name would throw a
                ' duplicate-name exception.
                If oSN.dtOperacije.Columns().Contains("IMG_SLIKA") Then
                    oSN.dtOperacije.Columns.Remove("IMG_SLIKA")
                End If

                ' The new column has no type argument, so it is a String column, which suits the
                ' Base64 text. This changes oSN.dtOperacije in place, so later users of the order
                ' object see the extra column.
                oSN.dtOperacije.Columns.Add("IMG_SLIKA")

                For iRow = 0 To oSN.dtOperacije.Rows.Count - 1
                    ' Each row's SNO_IMAGE bytes become Base64 text, and a row with no image gets
                    ' an empty string.
                    buffer = mod_Global.GetValue(oSN.dtOperacije.Rows(iRow), "SNO_IMAGE")
                    If buffer Is Nothing Then
                        oSN.dtOperacije.Rows(iRow).Item("IMG_SLIKA") = ""
                    Else
                        sBJ64 = Convert.ToBase64String(buffer) 'data in bytes[]          
                        oSN.dtOperacije.Rows(iRow).Item("IMG_SLIKA") = sBJ64
                    End If
                Next
            End If


            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return (False)
            End If

            ' Step 3 = Fill Report DataSource & Parameters 

            myReport.DataSources.Clear()

            Dim rd As Microsoft.Reporting.WinForms.ReportDataSource

            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            ' The three data sources are named dtZaglavlje, dtRadniList and dtOperacije, matching
            ' the datasets expected by the work sheet RDLC.
            rd.Name = "dtZaglavlje"
            rd.Value = oSN.dtZaglavlje
            myReport.DataSources.Add(rd)


            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            rd.Name = "dtRadniList"
            rd.Value = dtResult
            myReport.DataSources.Add(rd)


            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            rd.Name = "dtOperacije"
            rd.Value = oSN.dtOperacije
            myReport.DataSources.Add(rd)


            '''''

            Dim reportParameters As New System.Collections.Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Dim sPartner As String = ""


            ' Uses the same display-name scheme as the receipt with the "RadniList_" prefix.
            ' "123/2" with company "Alfa" gives "RadniList_123_2_Alfa". The partner block is built
            ' here but is not added as a parameter.
            If oSN.COMPANY_ID = 0 Then
                myReport.DisplayName = "RadniList_" & oSN.BROJNALOGA.Replace("/", "_")
                sPartner = ""
            Else
                myReport.DisplayName = "RadniList_" & oSN.BROJNALOGA.Replace("/", "_") & "_" & oSN.COMPANY_NAME

                Dim baseCompany = New BASE_Company(oSN.COMPANY_ID, "")
                sPartner = CreateCompanyDetailPrint(True, baseCompany, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)


            ' MOJA TVRTKA

            Dim COMPANY As String 'Naziv tvrtke 
            Dim COMPANY_DATA_B1, COMPANY_DATA_B2 As String 'podaci tvrtke blok1 filijala

            COMPANY = G_Postavke_DB.COMPANY.CompanyName
            COMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            COMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            ' The work sheet receives only the two company data blocks, not the COMPANY name
            ' parameter.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B1", COMPANY_DATA_B1))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B2", COMPANY_DATA_B2))


            ''' LOGO COMPANY
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", ""))
            Else
                Dim companyLogo As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO) 'data in bytes[]                
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", companyLogo))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro)))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))))
            End If


            If G_Postavke_DB.SER_PRINT_BARCODE Then
            End If


            myReport.SetParameters(reportParameters)

            Return (True)
        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return (False)
        End Try
    End Function


    ''' <summary>
    ''' Prepares the work sheet for one operation from the embedded definition. It binds the order
    ''' header, the operation header and dtResult, and adds the same company, logo and header-colour
    ''' parameters as the order work sheet.
    ''' </summary>
    Public Function FIN_ISPIS_RadniList_OPERACIJA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport,
                                             oOPERACIJA As SER_Operacija, oSN As SER_Nalog,
                                             ByVal dtResult As DataTable) As Boolean
        Try

            'PREDLOŽAK IZ POSTAVKI !!! 
            Dim sReportName As String


            ' The operation work sheet has no settings override and always uses the embedded
            ' definition.
            sReportName = "ELTAREN.rpt_ISPIS_RadniList_OPERACIJA.rdlc"
            myReport.ReportEmbeddedResource = sReportName


            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return (False)
            End If

            ' Step 3 = Fill Report DataSource & Parameters 

            myReport.DataSources.Clear()

            Dim rd As Microsoft.Reporting.WinForms.ReportDataSource
            ' When no order is passed, the order is loaded by the operation's SN_ID. oSN is ByVal,
            ' so the caller's variable stays Nothing.
            If oSN Is Nothing Then
                oSN = New SER_Nalog(oOPERACIJA.SN_ID)
            End If

            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            rd.Name = "dtZaglavlje"
            rd.Value = oSN.dtZaglavlje
            myReport.DataSources.Add(rd)


            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            ' The operation's own header table is a separate source next to the order header, so
            ' the template can show both.
            rd.Name = "dtZaglavljeOperacija"
            rd.Value = oOPERACIJA.dtZaglavlje
            myReport.DataSources.Add(rd)


            rd = New Microsoft.Reporting.WinForms.ReportDataSource
            rd.Name = "dtRadniList"
            rd.Value = dtResult
            myReport.DataSources.Add(rd)


            '''''

            Dim reportParameters As New System.Collections.Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)


            ' Builds the name from the operation's order label and its own label. "12/3" and "Op
            ' 1" give "RadniList_12_3___Op_1", with slashes and spaces turned into underscores
            ' before the illegal characters are removed.
            myReport.DisplayName = "RadniList_" & oOPERACIJA.SN_LABEL.Replace("/", "_") & "___" & oOPERACIJA.LABEL.Replace(" ", "_")
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)


            ' MOJA TVRTKA

            Dim COMPANY As String 'Naziv tvrtke 
            Dim COMPANY_DATA_B1, COMPANY_DATA_B2 As String 'podaci tvrtke blok1 filijala

            COMPANY = G_Postavke_DB.COMPANY.CompanyName
            COMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            COMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B1", COMPANY_DATA_B1))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B2", COMPANY_DATA_B2))


            ''' LOGO COMPANY
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", ""))
            Else
                Dim companyLogo As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO) 'data in bytes[]                
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", companyLogo))
            End If

            ' Uses the same colour rule as the other reports: 0 gives Gainsboro, and any other
            ' value is an ARGB integer written as "#RRGGBB".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro)))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))))
            End If


            If G_Postavke_DB.SER_PRINT_BARCODE Then
            End If


            ' Applies the operation sheet's parameters in one call. A definition mismatch is
            ' reported by the Catch below and gives False.
            myReport.SetParameters(reportParameters)

            Return (True)
        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return (False)
        End Try
    End Function


#End Region


#End Region

End Class
