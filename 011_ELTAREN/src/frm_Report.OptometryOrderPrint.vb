' Fills a local RDLC report with one service order so it can be shown or printed. It picks the
' template first, either the embedded default or a configured file path. It then binds three named
' data sources: the order's article lines, the order header and the global settings table. Next it
' builds a partner block and phone text from the order's company and contact, and sets all report
' parameters in one call. The values come from the order, the database settings (G_Postavke_DB)
' and the local settings (G_Postavke_LOCAL). Any exception is shown in a message box and turns
' into a False result.
Imports DRATATO
Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "SERVIS"
    ''' <summary>
    ''' Configures myReport in place and returns True when the template, data sources and parameters
    ''' were all set, or False when no template could be resolved or any step threw.
    ''' </summary>
    Public Function SER_ISPIS_OptometrijskiNalog(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oSN As SER_Nalog) As Boolean
        Try
            Dim reportPath As String

            'provjera predloška
            If G_Postavke_DB.SER_NALAZ_PATH Is Nothing Or G_Postavke_DB.SER_NALAZ_PATH = "" Then
                ' An empty or missing template path falls back to the embedded resource; comparing
                ' Nothing with "" is True in Visual Basic, so both tests agree on a null path.
                reportPath = "ELTAREN.rpt_ISPIS_ORDINACIJA_NALAZ.rdlc"
                myReport.ReportEmbeddedResource = reportPath
            Else
                ' The external file path only takes effect once ReportEmbeddedResource is cleared
                ' below, and a file-based template is allowed to load external images through the
                ' viewer.
                reportPath = G_Postavke_DB.SER_NALAZ_PATH.Trim
                rptViewer.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
                myReport.ReportPath = reportPath
                myReport.ReportEmbeddedResource = ""
                rptViewer.LocalReport.EnableExternalImages = True
            End If

            ' This only happens in the external branch, when the configured path is whitespace
            ' only; for example "   " trims to "" and the user is told no template is defined.
            If reportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim reportComponents As Microsoft.Reporting.WinForms.ReportDataSource
            reportComponents = New Microsoft.Reporting.WinForms.ReportDataSource

            Dim contactPhone As String = ""

            ' Data source names must match the dataset names in the template. Clearing first keeps
            ' repeated calls on the same report from stacking duplicate sources.
            reportComponents.Name = "dtArtikli"
            Dim dtView As DataView
            dtView = New DataView(oSN.dtArticals)
            reportComponents.Value = dtView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportComponents)

            reportComponents = New Microsoft.Reporting.WinForms.ReportDataSource
            reportComponents.Name = "dtZaglavlje"
            reportComponents.Value = oSN.dtZaglavlje
            myReport.DataSources.Add(reportComponents)

            reportComponents = New Microsoft.Reporting.WinForms.ReportDataSource
            reportComponents.Name = "dtPostavke"
            reportComponents.Value = mod_Global.G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportComponents)

            'parametri
            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            ' Produces "NALAZ_" plus the order ID plus the reception date as _yyyy_MM_dd, so ID 42
            ' gives "NALAZ_42_" followed by year, month and day joined by underscores; the result
            ' is then stripped of characters not allowed in file names.
            myReport.DisplayName = "NALAZ_" & oSN.ID.ToString & oSN.DATE_PRIJEM.ToString("_yyyy_MM_dd")
            myReport.DisplayName = DRATATO.mod_Functions.RemoveFileIlegalCharacters(myReport.DisplayName)

            Dim CompanyDetailPrint As String = ""
            ' A COMPANY_ID of 0 means the order has no company, so the partner block starts empty
            ' and may be filled from the contact below.
            If oSN.COMPANY_ID = 0 Then
                CompanyDetailPrint = ""
            Else
                Dim oBC As New BASE_Company(oSN.COMPANY_ID, "")
                CompanyDetailPrint = mod_Functions.CreateCompanyDetailPrint(True, oBC, Nothing, False)
            End If
            myReport.DisplayName = DRATATO.mod_Functions.RemoveFileIlegalCharacters(myReport.DisplayName)

            Dim oBCont As BASE_Contact
            Dim contactDetailPrint As String = ""
            ' Comparing with Nothing compares with the type's default value, so for a numeric ID
            ' this skips the contact when it is zero.
            If oSN.CONTACT_ID <> Nothing Then
                oBCont = New BASE_Contact(oSN.CONTACT_ID)
                ' Without a company, the contact itself becomes the partner block: its name, then
                ' street, town, ZIP, OIB, phones, fax and e-mail, each only when non-empty.
                If oSN.COMPANY_ID = 0 Then
                    Dim ss As String = ""

                    CompanyDetailPrint = oSN.CONTACT_NAME
                    If oBCont.Street <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & oBCont.Street
                    End If

                    ' Town and ZIP are joined as "town, zip" and appended with ", " to the current
                    ' last line, which is the street line or the name line when there is no
                    ' street; a ZIP without a town is dropped.
                    If oBCont.Town = "" Then
                        ss = ""
                    Else
                        ss = oBCont.Town
                        If oBCont.ZIP <> "" Then
                            ss = ss & ", " & oBCont.ZIP
                        End If
                    End If
                    If ss <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & ", " & ss
                    End If

                    If oBCont.OIB <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "OIB: " & oBCont.OIB
                    End If

                    ' The printed phone line always shows both work and home numbers around " , ",
                    ' even when one is empty, but only the work number goes into contactPhone.
                    If oBCont.PhoneWork <> "" Or oBCont.PhoneHome <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "Telefon: " & oBCont.PhoneWork & " , " & oBCont.PhoneHome
                        contactPhone = (contactPhone & oBCont.PhoneWork).Trim
                    End If
                    If oBCont.PhoneMobile <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "Mobitel: " & oBCont.PhoneMobile
                        ' Trim removes the leading newline when no work phone was collected, so an
                        ' empty work phone plus mobile "091" leaves contactPhone as just "091".
                        contactPhone = (contactPhone & vbNewLine & oBCont.PhoneMobile).Trim
                    End If
                    If oBCont.FAX <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "FAX: " & oBCont.FAX
                    End If
                    If oBCont.Email <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "e-Mail: " & oBCont.Email
                    End If
                Else
                    ' With a company, the contact only adds a "Kontakt osoba" line and phone, fax
                    ' and e-mail lines under the company block; its street, town and OIB are not
                    ' printed.
                    CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "Kontakt osoba: " & oSN.CONTACT_NAME
                    If oBCont.PhoneWork <> "" Or oBCont.PhoneHome <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "Telefon: " & oBCont.PhoneWork & " , " & oBCont.PhoneHome
                        contactPhone = (contactPhone & vbNewLine & oBCont.PhoneWork).Trim
                    End If
                    If oBCont.PhoneMobile <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "Mobitel: " & oBCont.PhoneMobile
                        contactPhone = (contactPhone & vbNewLine & oBCont.PhoneMobile).Trim
                    End If
                    If oBCont.FAX <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "FAX: " & oBCont.FAX
                    End If
                    If oBCont.Email <> "" Then
                        CompanyDetailPrint = CompanyDetailPrint & vbNewLine & "e-Mail: " & oBCont.Email
                    End If
                End If
            End If

            Dim noteText As String
            noteText = G_Postavke_DB.OFFER_DESCRIPTION

            ' The third argument marks each parameter as visible. PARTNER_MAIL is always sent
            ' empty, and PARTNER_TELEFON carries the work and mobile numbers collected above.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER_NAZIV", CompanyDetailPrint, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER_TELEFON", contactPhone, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER_MAIL", "", True))

            Dim company As String
            Dim b1, b2 As String
            company = G_Postavke_DB.COMPANY.CompanyName
            b1 = G_Postavke_DB.COMPANY_DATA_B1
            b2 = G_Postavke_DB.COMPANY_DATA_B2

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY", company, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B1", b1, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B2", b2, True))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SERVIS_UVJET", G_Postavke_DB.SER_FIX_CONDITIONS, True))

            ' The notification date is sent twice, as DATE_OBAVJEST and as DATE_OBAVJESTI, so a
            ' template may use either name.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_PRIJEM", Mod_Main.DateToString(oSN.DATE_PRIJEM, True), True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_ZAVRSETAK", Mod_Main.DateToString(oSN.DATE_FINISHED, True), True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_OBAVJEST", Mod_Main.DateToString(oSN.DATE_OBAVIJESTI, False), True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_PREUZIMANJA", Mod_Main.DateToString(oSN.DATE_PICK_UP, False), True))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_OBAVJESTI", Mod_Main.DateToString(oSN.DATE_OBAVIJESTI, False), True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_BROJ", oSN.BROJNALOGA, True))

            Dim predmetDescription As String
            predmetDescription = GetPredmetServisaDescription(oSN)

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PREDMET", predmetDescription, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("LOCATION", oSN.LOKACIJA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PREDMET_MODEL", oSN.PROIZVOD_MODEL, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PREDMET_SERIJSKI_BROJ", oSN.PROIZVOD_SERIJSKI_BROJ, True))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_PRILOZI", oSN.PRILOZI, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_OPIS", oSN.OPIS_KVARA, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_NAPOMENA", oSN.NAPOMENA, True))


            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_STATUS", oSN.STATUS, True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_VRSTA", oSN.VRSTA, True))
            ' KM is converted with CStr because report parameter values here are passed as
            ' strings.
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_BROJAC", CStr(oSN.KM), True))
            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DATE_PREDMET_KUPNJA", Mod_Main.DateToString(oSN.DATE_PREDMET_KUPNJA, False), True))

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_RACUN", oSN.BILL_LABEL, True))


            ' When the local setting index is 1 and the user's label is not blank, the label is
            ' printed in place of the user value; otherwise USER_CREATED is used.
            If G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX = 1 And oSN.USER_CREATED_OZNAKA.Trim <> "" Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ZAPRIMIO", oSN.USER_CREATED_OZNAKA, True))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ZAPRIMIO", oSN.USER_CREATED, True))
            End If

            If G_Postavke_LOCAL.SER_ISPIS_KORISNIK_INDEX = 1 And oSN.USER_ODRADIO_OZNAKA.Trim <> "" Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ODRADIO", oSN.USER_ODRADIO_OZNAKA, True))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NALOG_ODRADIO", oSN.USER_ODRADIO, True))
            End If


            ' The logo bytes are passed as Base64 text for the template to turn back into an
            ' image. An empty string is sent when there is no logo or logo printing is off.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim s As String
                s = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", s, True))
            End If

            reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRIJEMNI_BROJ", oSN.PRIJAMNI_BROJ, True))


            ' A color setting of 0 means use Gainsboro. Any other value is read as a packed ARGB
            ' integer, and ToHtml drops the alpha, so &HFF336699 becomes "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' IS_IN_PDV is "False" only when the company is outside VAT and the order's PDV is 0;
            ' any other combination gives "True".
            If G_Postavke_DB.FIN_IS_IN_PDV = False And oSN.PDV = 0 Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IS_IN_PDV", CStr(False), True))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IS_IN_PDV", CStr(True), True))
            End If

            ' IMG_BARCODE is only set when barcode printing is on, using an image string built
            ' from the order number at 560 by 90. Otherwise this method leaves that parameter
            ' unset.
            If G_Postavke_DB.SER_PRINT_BARCODE = True Then
                Dim bcData As String
                bcData = mod_Functions.GetBarCodeImageString(oSN.BROJNALOGA, 560, 90, False)
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IMG_BARCODE", bcData, True))
            End If

            ' The flag is passed as the text "1" or "0" for the template to test.
            If G_Postavke_LOCAL.SER_ISPIS_SIFRA = True Then
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", CStr(1), True))
            Else
                reportParameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", CStr(0), True))
            End If

            ' All parameters are applied in one call. A name the template does not declare makes
            ' this throw, and the handler below catches it and returns False.
            myReport.SetParameters(reportParameters)

            Return True
        Catch ex As Exception
            ' When there is an inner exception, its message replaces the outer one, so the user
            ' sees the underlying cause.
            Dim errorMessage As String = ex.Message
            If ex.InnerException IsNot Nothing Then
                errorMessage = ex.InnerException.Message
            End If
            MessageBox.Show(errorMessage, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region
End Class
