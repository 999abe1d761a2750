' Prepares a LocalReport for printing stock documents and stock lists. Each public function picks
' an embedded .rdlc template, binds one or two data sources, collects a List of ReportParameter
' and applies it with SetParameters. The two document functions take an RM_Document, refuse a
' document without item rows, and build a multi-line partner block from BASE_Company and
' BASE_Contact. The three list functions take a ready DataView plus a filter text. Template
' choice, logo, header colour and barcode all come from the shared G_Postavke_DB and
' G_Postavke_LOCAL settings as they stand at call time. Every failure shows a message box and
' returns False, and True comes back only after SetParameters, so the caller should render only on
' True.
Imports Microsoft.Reporting.WinForms
Imports DRATATO.Enumerations
Imports DRATATO
Imports DRATATO.FilterParameters


Partial Public Class frm_Report

    ''' <summary>
    ''' Fills myReport for one document printout. With prices, FIN_IS_KUPAC_POSITION_RIGHT picks the
    ''' _R or _L template; without prices, the single NO_PRICES template serves both layouts.
    ''' Returns False after a message when the document has no item rows or any step throws.
    ''' </summary>
    Public Function RM_ISPIS_OTPREMNICA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oDocument As RM_Document, ByVal bPrintPrices As Boolean) As Boolean
        Try
            Dim sReportName As String

            If bPrintPrices Then
                If G_Postavke_LOCAL.FIN_IS_KUPAC_POSITION_RIGHT Then
                    sReportName = "ELTAREN.rpt_RM_Otpremnica_R.rdlc"
                Else
                    sReportName = "ELTAREN.rpt_RM_Otpremnica_L.rdlc"
                End If
            Else
                sReportName = "ELTAREN.rpt_RM_Otpremnica_NO_PRICES.rdlc"
            End If

            ' The resource name must match the embedded .rdlc exactly, including the ELTAREN.
            ' namespace prefix, or rendering fails later.
            myReport.ReportEmbeddedResource = sReportName

            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            '-- PROSLJEDE PODATKE U IZVJEŠTAJ
            Dim rpDataSource As New ReportDataSource
            ' Clearing runs before the empty check, so a document without rows leaves myReport
            ' with no data sources at all rather than those of an earlier print.
            myReport.DataSources.Clear()
            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' dtList and dtHeader are the dataset names the template binds to. Each DataView wraps
            ' the whole table with no filter or sort, so every row of dtStavke prints.
            rpDataSource.Name = "dtList"
            Dim dvTmp As System.Data.DataView
            dvTmp = New DataView(oDocument.dtStavke)
            rpDataSource.Value = dvTmp
            myReport.DataSources.Add(rpDataSource)

            ' A new ReportDataSource is needed because the first instance is already held by the
            ' DataSources collection; changing that instance would rename and rebind the entry
            ' already added.
            rpDataSource = New ReportDataSource
            rpDataSource.Name = "dtHeader"
            dvTmp = New DataView(oDocument.dtZaglavlje)
            rpDataSource.Value = dvTmp
            myReport.DataSources.Add(rpDataSource)

            '-- FILL PARAMETARS
            Dim lstParams As New List(Of ReportParameter)
            Dim sCompanyName As String, sCompanyData1 As String, sCompanyData2 As String

            Dim sPartnerData As String = ""
            ' DisplayName is the default export file name. For example, label A/7 gives
            ' OTPREMNICA_A_7 without a company, and OTPREMNICA_A_7_ followed by COMPANY_NAME with
            ' one. The whole name, company part included, then goes through
            ' RemoveFileIlegalCharacters.
            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = "OTPREMNICA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartnerData = ""
            Else
                myReport.DisplayName = "OTPREMNICA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oCompany As New BASE_Company(oDocument.COMPANY_ID, "")

                ' sPartnerData starts as the company detail block. The contact section below
                ' appends to it, or replaces it when the document has no company.
                sPartnerData = CreateCompanyDetailPrint(False, oCompany, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' A contact is used only when CONTACT_ID is not Guid.Empty. Without a company, the
            ' contact becomes the whole partner block: name, street, town with ZIP, and OIB. With
            ' a company, only the contact name, work phone and fax lines are appended.
            If Not oDocument.CONTACT_ID.Equals(Guid.Empty) Then
                Dim oContact As New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    Dim sTmpMjesto As String = ""
                    sPartnerData = oDocument.CONTACT_NAME
                    If oContact.Street <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & oContact.Street
                    End If
                    If oContact.Town = "" Then
                        sTmpMjesto = ""
                    Else
                        sTmpMjesto = oContact.Town
                    End If
                    ' Town and ZIP share one line. Town T with ZIP 100 gives "T, 100", an empty
                    ' Town gives ", 100", and both empty still add an empty line.
                    If oContact.ZIP = "" Then
                        sPartnerData = sPartnerData & vbNewLine & sTmpMjesto
                    Else
                        sPartnerData = sPartnerData & vbNewLine & sTmpMjesto & ", " & oContact.ZIP
                    End If

                    If oContact.OIB <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & "OIB: " & oContact.OIB
                    End If
                Else
                    ' The Kontakt osoba line is added even when CONTACT_NAME is empty; the phone
                    ' and fax lines appear only when those fields are filled.
                    sPartnerData = sPartnerData & vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If oContact.PhoneWork <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & "Telefon: " & oContact.PhoneWork

                    End If
                    If oContact.FAX <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & "FAX: " & oContact.FAX
                    End If
                End If
            End If

            Dim sOfferDescription As String = G_Postavke_DB.OFFER_DESCRIPTION
            ' Every parameter is created with visible set to True. Each name must be declared in
            ' the chosen .rdlc, otherwise SetParameters throws and the Catch turns that into a
            ' message and False.
            lstParams.Add(New ReportParameter("PARTNER", sPartnerData, True))

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            lstParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))

            ' DESCRIPTION is passed twice: raw as DOCUMENT_NOTE, and combined with the storno line
            ' as NAPOMENA. The parameter names, spelling included, must match the template's
            ' declarations.
            lstParams.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            lstParams.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            lstParams.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))
            lstParams.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT, True), True))
            lstParams.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))

            lstParams.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            ' Trim removes the leading newline left when there is no storno. With no storno and
            ' description X the result is just X; a storno of label L with an empty description
            ' gives only "Storno dokumenta: L".
            Dim sNapomena As String = ""
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                sNapomena = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            End If
            sNapomena = sNapomena & vbNewLine & oDocument.DESCRIPTION
            lstParams.Add(New ReportParameter("NAPOMENA", sNapomena.Trim, True))

            lstParams.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            ' ReportParameter values are strings, so VB converts these Boolean arguments to "True"
            ' or "False" for the template to test.
            If IspisSifraOnSkladisniDokument() Then
                lstParams.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                lstParams.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If

            ' The barcode column and the quantity sum are switched by local settings, and only
            ' this template receives those two flags.
            If G_Postavke_LOCAL.SHOW_BARKOD_IN_OTPREMNICA Then
                lstParams.Add(New ReportParameter("PRINT_BARKOD", True, True))
            Else
                lstParams.Add(New ReportParameter("PRINT_BARKOD", False, True))
            End If

            If G_Postavke_LOCAL.RM_SHOW_KOLICINA_SUM Then
                lstParams.Add(New ReportParameter("SHOW_KOLICINA_SUM", True, True))
            Else
                lstParams.Add(New ReportParameter("SHOW_KOLICINA_SUM", False, True))
            End If

            ' The logo is sent as a Base64 string of the stored bytes. An empty string is sent
            ' when no logo is stored or FIN_PRINT_LOGO is off.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                lstParams.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim sBase64 As String
                sBase64 = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                lstParams.Add(New ReportParameter("COMPANY_LOGO", sBase64, True))
            End If

            '-- BOJA ZAGLAVLJA
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                ' A stored 0 falls back to Gainsboro, which ToHtml writes by name. Any other value
                ' is read as packed ARGB and written as #RRGGBB with alpha dropped, e.g.
                ' &HFF336699 gives #336699.
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            ' IMG_BARCODE is set only when FIN_PRINT_BARCODE is on; otherwise its value comes from
            ' the template. The barcode encodes DOC_ZAGLAVLJE_LABEL.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim sBrCode As String = DRATATO.mod_Functions.GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                lstParams.Add(New ReportParameter("IMG_BARCODE", sBrCode, True))
            End If
            ' All parameters are applied in one call once the list is complete, so nothing partial
            ' reaches the report.
            myReport.SetParameters(lstParams)

            Return True

        Catch ex As Exception
            ' Shows the inner exception's message when there is one, otherwise the exception's
            ' own, and returns False just like the validation paths.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same flow as RM_ISPIS_OTPREMNICA, but with the PocetnoStanje templates and a single data
    ''' source named STAVKE instead of dtList and dtHeader.
    ''' </summary>
    Public Function RM_ISPIS_POCETNO_STANJE(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oDocument As RM_Document) As Boolean
        Try
            Dim sReportName As String

            ' IsSkladisteMaterijalno_BySklad_ID, applied to the document's SKLADISTE_ID, decides
            ' the variant: True selects the _MAT template.
            If IsSkladisteMaterijalno_BySklad_ID(oDocument.SKLADISTE_ID) Then
                sReportName = "ELTAREN.rpt_RM_PocetnoStanje_MAT.rdlc"
            Else
                sReportName = "ELTAREN.rpt_RM_PocetnoStanje.rdlc"
            End If
            myReport.ReportEmbeddedResource = sReportName

            If sReportName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            '-- PROSLJEDE PODATKE U IZVJEŠTAJ

            Dim rpDataSource As New ReportDataSource
            ' Unlike RM_ISPIS_OTPREMNICA, this check runs before DataSources.Clear, so an empty
            ' document leaves the report with whatever sources it already had.
            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            rpDataSource.Name = "STAVKE"
            Dim dvTmp As System.Data.DataView
            dvTmp = New DataView(oDocument.dtStavke)
            rpDataSource.Value = dvTmp
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rpDataSource)

            '-- FILL PARAMETARS
            Dim lstParams As New List(Of ReportParameter)
            Dim sCompanyName As String, sCompanyData1 As String, sCompanyData2 As String

            Dim sPartnerData As String = ""
            If oDocument.COMPANY_ID = 0 Then
                ' Same naming pattern with prefix POCETNO_STANJE_; label A/7 gives
                ' POCETNO_STANJE_A_7.
                myReport.DisplayName = "POCETNO_STANJE_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartnerData = ""
            Else
                myReport.DisplayName = "POCETNO_STANJE_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oCompany As New BASE_Company(oDocument.COMPANY_ID, "")

                sPartnerData = CreateCompanyDetailPrint(False, oCompany, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' The partner block is built exactly as in RM_ISPIS_OTPREMNICA. A change to one copy
            ' has to be repeated in the other to keep both printouts alike.
            If Not oDocument.CONTACT_ID.Equals(Guid.Empty) Then
                Dim oContact As New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    Dim sTmpMjesto As String = ""
                    sPartnerData = oDocument.CONTACT_NAME
                    If oContact.Street <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & oContact.Street
                    End If
                    If oContact.Town = "" Then
                        sTmpMjesto = ""
                    Else
                        sTmpMjesto = oContact.Town
                    End If
                    If oContact.ZIP = "" Then
                        sPartnerData = sPartnerData & vbNewLine & sTmpMjesto
                    Else
                        sPartnerData = sPartnerData & vbNewLine & sTmpMjesto & ", " & oContact.ZIP
                    End If
                    If oContact.OIB <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & "OIB: " & oContact.OIB
                    End If
                Else
                    sPartnerData = sPartnerData & vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If oContact.PhoneWork <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & "Telefon: " & oContact.PhoneWork

                    End If
                    If oContact.FAX <> "" Then
                        sPartnerData = sPartnerData & vbNewLine & "FAX: " & oContact.FAX
                    End If
                End If
            End If

            Dim sOfferDescription As String = G_Postavke_DB.OFFER_DESCRIPTION
            lstParams.Add(New ReportParameter("PARTNER", sPartnerData, True))

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            lstParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))

            lstParams.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            lstParams.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            lstParams.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))
            lstParams.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT, True), True))
            lstParams.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))

            lstParams.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            ' This template gets no NAPOMENA, PRINT_BARKOD or SHOW_KOLICINA_SUM parameters; adding
            ' any of them needs matching declarations in both .rdlc files.
            lstParams.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            If IspisSifraOnSkladisniDokument() Then
                lstParams.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                lstParams.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                lstParams.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim sBase64 As String
                sBase64 = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                lstParams.Add(New ReportParameter("COMPANY_LOGO", sBase64, True))
            End If

            '-- BOJA ZAGLAVLJA
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Barcode handling matches the document printout: it encodes the label and is added
            ' only when FIN_PRINT_BARCODE is on.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim sBrCode As String = DRATATO.mod_Functions.GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                lstParams.Add(New ReportParameter("IMG_BARCODE", sBrCode, True))
            End If
            myReport.SetParameters(lstParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Prints the stock list from a DataView the caller has already prepared. sFilter is only shown
    ''' as text through FILTER and filters no rows, and oFilter is used only to build the display
    ''' name.
    ''' </summary>
    Public Function RM_ISPIS_STANJE_SKLADISTA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal dvResult As System.Data.DataView, ByVal sFilter As String,
                                              ByVal oFilter As BASE_FILTER) As Boolean
        Try
            Dim sReportName As String

            sReportName = "ELTAREN.rpt_RM_StanjeSkladista.rdlc"

            myReport.ReportEmbeddedResource = sReportName
            ' SKLADISTE is appended with no separator, and this name does not go through
            ' RemoveFileIlegalCharacters. With DateFrom set, the date follows two underscores as
            ' yyyyMMdd; Date.MinValue stands for no start date and adds nothing.
            myReport.DisplayName = "STANJE_SKLADISTA" & oFilter.SKLADISTE

            If Not oFilter.DateFrom.Equals(Date.MinValue) Then
                myReport.DisplayName = myReport.DisplayName & "__" & oFilter.DateFrom.ToString("yyyyMMdd")
            End If

            '-- PROSLJEDE PODATKE U IZVJEŠTAJ
            Dim rpDataSource As New ReportDataSource

            rpDataSource.Name = "dtLista"
            ' The caller's DataView is bound directly, so its RowFilter and Sort decide which rows
            ' print and in what order.
            rpDataSource.Value = dvResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rpDataSource)

            '-- FILL PARAMETARS
            Dim lstParams As New List(Of ReportParameter)
            Dim sCompanyName As String, sCompanyData1 As String, sCompanyData2 As String


            Dim sPartnerData As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            ' List reports receive only the company lines, FILTER and HEADER_COLOR: no partner,
            ' logo or barcode parameters.
            lstParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            lstParams.Add(New ReportParameter("FILTER", sFilter, True))

            '-- BOJA ZAGLAVLJA
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                ' Same colour rule as the documents: 0 gives Gainsboro, and any other value is
                ' treated as ARGB and written as #RRGGBB.
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(lstParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' bNoPrices, False when omitted, selects rpt_RM_StanjeSkladistaNoNabavaOnlyCounts instead of
    ''' rpt_RM_StanjeSkladistaNoNabava. DisplayName is not set here, so myReport keeps the one it
    ''' already had.
    ''' </summary>
    Public Function RM_ISPIS_STANJE_SKLADISTA_NO_NABAVA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal dvResult As System.Data.DataView, ByVal sFilter As String, Optional ByVal bNoPrices As Boolean = False) As Boolean
        Try
            Dim sReportName As String

            If bNoPrices Then
                sReportName = "ELTAREN.rpt_RM_StanjeSkladistaNoNabavaOnlyCounts.rdlc"
            Else
                sReportName = "ELTAREN.rpt_RM_StanjeSkladistaNoNabava.rdlc"
            End If

            myReport.ReportEmbeddedResource = sReportName

            '-- PROSLJEDE PODATKE U IZVJEŠTAJ
            Dim rpDataSource As New ReportDataSource

            rpDataSource.Name = "dtLista"
            rpDataSource.Value = dvResult
            ' Clearing before Add leaves dtLista as the only bound source, whatever this
            ' LocalReport showed before.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rpDataSource)

            '-- FILL PARAMETARS
            Dim lstParams As New List(Of ReportParameter)
            Dim sCompanyName As String, sCompanyData1 As String, sCompanyData2 As String


            Dim sPartnerData As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            lstParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            lstParams.Add(New ReportParameter("FILTER", sFilter, True))

            '-- BOJA ZAGLAVLJA
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.SetParameters(lstParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same shape as the other list functions, using the RekapArtik template. The DataView supplies
    ''' the rows, sFilter is only displayed, and DisplayName is left unchanged.
    ''' </summary>
    Public Function RM_ISPIS_REKAP_ARTIKALA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal dvResult As System.Data.DataView, ByVal sFilter As String) As Boolean
        Try
            Dim sReportName As String

            sReportName = "ELTAREN.rpt_RM_IZV_RekapArtik.rdlc"

            myReport.ReportEmbeddedResource = sReportName

            '-- PROSLJEDE PODATKE U IZVJEŠTAJ
            Dim rpDataSource As New ReportDataSource

            rpDataSource.Name = "dtLista"
            rpDataSource.Value = dvResult
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rpDataSource)

            '-- FILL PARAMETARS
            Dim lstParams As New List(Of ReportParameter)
            Dim sCompanyName As String, sCompanyData1 As String, sCompanyData2 As String


            Dim sPartnerData As String = ""

            sCompanyName = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2

            lstParams.Add(New ReportParameter("COMPANY", sCompanyName, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            lstParams.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            lstParams.Add(New ReportParameter("FILTER", sFilter, True))

            '-- BOJA ZAGLAVLJA
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                lstParams.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' SetParameters is the last step, so True is returned only once the template has
            ' accepted every parameter.
            myReport.SetParameters(lstParams)

            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function


End Class
