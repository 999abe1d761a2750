' Both functions prepare a LocalReport that the caller passes in, built from an RM_Document: each
' picks an embedded RDLC template, binds the document's item and header tables plus one more table
' as named data sources, and builds a multi-line partner block from the company and contact. They
' then collect report parameters from the document and from the global settings objects
' G_Postavke_DB and G_Postavke_LOCAL, and apply them in one SetParameters call at the end. Data
' source and parameter names must match those declared in the template. An empty item table or any
' exception shows a message box and returns False, so the caller should render only when True
' comes back.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills myReport in place with the rpt_RM_OtkupniBlok template, the item, header and settings
    ''' tables, and the parameter list. It returns True only after SetParameters succeeds.
    ''' </summary>
    Function RM_ISPIS_OTKUPNI_BLOK(ByRef myReport As LocalReport, ByVal oDocument As RM_Document) As Boolean
        Try
            Dim sReportTemplate As String = "ELTAREN.rpt_RM_OtkupniBlok.rdlc"
            ' The resource is set before the checks, so even a False return leaves this template
            ' assigned to myReport.
            myReport.ReportEmbeddedResource = sReportTemplate
            If sReportTemplate = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' This runs before DataSources.Clear, so on an empty item table the report keeps
            ' whatever data sources it already had.
            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' Clearing first lets the same LocalReport be filled again without adding a second
            ' source under the same name.
            myReport.DataSources.Clear()

            Dim rsDataset As ReportDataSource
            rsDataset = New ReportDataSource

            rsDataset.Name = "dtList"
            ' The item rows reach the template through a DataView over dtStavke, under the name
            ' "dtList".
            Dim objSource = New DataView(oDocument.dtStavke)
            rsDataset.Value = objSource
            myReport.DataSources.Add(rsDataset)

            rsDataset = New ReportDataSource
            rsDataset.Name = "DT_ZAGLAVLJE"
            rsDataset.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(rsDataset)

            'za tvrdku
            rsDataset = New ReportDataSource
            rsDataset.Name = "dtPostavke"
            rsDataset.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rsDataset)

            Dim parameters As New List(Of ReportParameter)

            Dim sCompany As String
            Dim sCompanyAddress As String
            Dim sPartner As String = ""
            Dim sComapnyContact As String

            Dim sOfferNote As String
            'PROVJERITI KUPCA I PARTNER
            If oDocument.COMPANY_ID = 0 Then
                ' DisplayName serves as the default export file name. Slashes in the label become
                ' underscores, so label "OB/15" with no company gives "OTKUPNI_BLOK_OB_15". With a
                ' company, "_" and COMPANY_NAME are appended.
                myReport.DisplayName = "OTKUPNI_BLOK_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartner = ""
            Else
                myReport.DisplayName = "OTKUPNI_BLOK_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oCompany As New BASE_Company(oDocument.COMPANY_ID, "")
                ' With a company, the partner block starts as the text CreateCompanyDetailPrint
                ' returns for that company. The contact branch below may append to it.
                sPartner = CreateCompanyDetailPrint(False, oCompany, Nothing, False)
            End If

            ' The clean-up runs on the fully composed name, so characters that came in with
            ' COMPANY_NAME pass through it as well.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' An all-zero Guid means the document has no contact, and then the contact is never
            ' loaded.
            If oDocument.CONTACT_ID.Equals(New System.Guid) = False Then
                Dim oKontakt As New BASE_Contact(oDocument.CONTACT_ID)
                ' Without a company, the contact's name and address replace the partner block.
                ' With a company, contact lines are appended under the company text instead.
                If oDocument.COMPANY_ID = 0 Then
                    Dim sREM As String = ""
                    sPartner = oDocument.CONTACT_NAME
                    If CStr(oKontakt.Street) <> "" Then sPartner = sPartner & vbNewLine & CStr(oKontakt.Street)

                    If oKontakt.Town = "" Then
                        sREM = ""
                    Else
                        sREM = oKontakt.Town
                    End If
                    ' Town "Split" with ZIP "21000" gives the line "Split, 21000"; an empty ZIP
                    ' gives just "Split". When both are empty, an empty line is still appended.
                    If oKontakt.ZIP = "" Then
                        sPartner = sPartner & vbNewLine & sREM
                    Else
                        sPartner = sPartner & vbNewLine & CStr(sREM & ", " & oKontakt.ZIP)
                    End If
                    If oKontakt.OIB <> "" Then
                        sPartner = sPartner & vbNewLine & "OIB: " & CStr(oKontakt.OIB)
                    End If
                Else
                    ' The name comes from the document, while phone and fax come from the loaded
                    ' contact. Each is added only when not empty.
                    sPartner = sPartner & vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If CStr(oKontakt.PhoneWork) <> "" Then
                        sPartner = sPartner & vbNewLine & "Telefon: " & oKontakt.PhoneWork
                    End If
                    If CStr(oKontakt.FAX) <> "" Then
                        sPartner = sPartner & vbNewLine & "FAX: " & oKontakt.FAX
                    End If
                End If
            End If

            sOfferNote = G_Postavke_DB.OFFER_DESCRIPTION

            ' PARTNER is an empty string when the document has neither a company nor a contact.
            parameters.Add(New ReportParameter("PARTNER", CStr(sPartner), True))


            ' The issuing company's header values come from the global settings, not from the
            ' document.
            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress = G_Postavke_DB.COMPANY_DATA_B1
            sComapnyContact = G_Postavke_DB.COMPANY_DATA_B2


            parameters.Add(New ReportParameter("COMPANY", sCompany, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sComapnyContact, True))


            parameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            parameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            parameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", Mod_Main.DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))
            parameters.Add(New ReportParameter("DOCUMENT_DATE", Mod_Main.DateToString(oDocument.DATE_DOCUMENT, True), True))
            parameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            parameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            parameters.Add(New ReportParameter("RM_OB_IZJAVA_PRODAVATELJA", G_Postavke_DB.RM_OB_IZJAVA_PRODAVATELJA, True))

            ' The note collects, in order, the storno reference, the work order and the
            ' description, one per line.
            Dim sNote As String = ""
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                sNote = "Storno primke: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            End If
            ' If there is a work order but no storno, sNote starts with a newline. The Trim
            ' removes it, so the text begins with "Radni nalog: ".
            If oDocument.WO_ID > 0 Then
                sNote = sNote & vbNewLine & "Radni nalog: " & oDocument.WO_LABEL
                sNote = sNote.Trim()
            End If
            sNote = sNote & vbNewLine & oDocument.DESCRIPTION
            ' This Trim drops the leading newline when neither reference was added, and the
            ' trailing one when DESCRIPTION is empty. With storno label "PR-7", no work order and
            ' description "x", the note is "Storno primke: PR-7", a newline, then "x".
            sNote = sNote.Trim()

            parameters.Add(New ReportParameter("NAPOMENA", CStr(sNote).Trim(), True))


            parameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))
            ' ReportParameter takes string values, so Visual Basic converts the Boolean to the
            ' string "True" or "False".
            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                parameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                parameters.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If
            'daj logo past kao string
            If G_Postavke_DB.COMPANY_LOGO Is Nothing = True Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                ' The template receives the logo as a Base64 string of the stored bytes. An empty
                ' string is sent when there is no logo or logo printing is off.
                Dim sLogo = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                parameters.Add(New ReportParameter("COMPANY_LOGO", sLogo, True))
            End If

            ' Zero means no header color is configured, so Gainsboro is used. Any other value is
            ' read as a packed ARGB integer, and ToHtml emits only its red, green and blue parts,
            ' e.g. &HFF336699 gives "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            'ISPIS BARKODA DOKUMENTA
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                ' The barcode image string for the document label is requested at 560 by 90.
                ' Unlike the other flags, IMG_BARCODE is left out entirely when barcode printing
                ' is off.
                Dim sCode As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                parameters.Add(New ReportParameter("IMG_BARCODE", sCode, True))
            End If


            ' All parameters go to the report in one call. An exception raised here, such as for a
            ' name the template does not declare, is handled by the Catch below.
            myReport.SetParameters(parameters)
            Return True
        Catch ex As Exception
            ' The inner exception's message is shown when there is one, otherwise the exception's
            ' own message.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Same flow as RM_ISPIS_OTKUPNI_BLOK, but bWithoutPrices chooses a quantity-only template.
    ''' Both templates receive the same data sources and parameters.
    ''' </summary>
    Function RM_ISPIS_POVRAT_KUPCA(ByRef myReport As LocalReport, ByVal oDocument As RM_Document, Optional ByVal bWithoutPrices As Boolean = False) As Boolean
        Try

            Dim sReportTemplate As String
            If bWithoutPrices Then
                sReportTemplate = "ELTAREN.rpt_RM_Document_SAMO_KOLICINE.rdlc"
            Else
                sReportTemplate = "ELTAREN.rpt_RM_PovratKupca.rdlc"
            End If


            myReport.ReportEmbeddedResource = sReportTemplate
            If sReportTemplate = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            myReport.DataSources.Clear()

            Dim rsDataset As ReportDataSource
            rsDataset = New ReportDataSource

            rsDataset.Name = "dtList"
            Dim objSource = New DataView(oDocument.dtStavke)

            rsDataset.Value = objSource
            myReport.DataSources.Add(rsDataset)

            rsDataset = New ReportDataSource
            rsDataset.Name = "DT_ZAGLAVLJE"
            rsDataset.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(rsDataset)

            'DODANO 10.01.2024
            rsDataset = New ReportDataSource
            ' The third data source here is the document's dtUlazniRacunStavke table, where the
            ' other function binds the settings table.
            rsDataset.Name = "DT_ULAZNI_RACUN"
            rsDataset.Value = oDocument.dtUlazniRacunStavke
            myReport.DataSources.Add(rsDataset)

            Dim parameters As New List(Of ReportParameter)

            Dim sCompany As String
            Dim sCompanyAddress As String
            Dim sPartner As String = ""
            Dim sComapnyContact As String

            Dim sOfferNote As String
            'PROVJERITI KUPCA I PARTNER
            If oDocument.COMPANY_ID = 0 Then
                ' The file name is prefixed with the document's DOCUMENT_NAME instead of fixed
                ' text. Slashes, the company suffix and the later clean-up work as in the other
                ' function.
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartner = ""
            Else
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oCompany As New BASE_Company(oDocument.COMPANY_ID, "")
                sPartner = CreateCompanyDetailPrint(False, oCompany, Nothing, False)
            End If

            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            If oDocument.CONTACT_ID.Equals(New System.Guid) = False Then
                Dim oKontakt As New BASE_Contact(oDocument.CONTACT_ID)
                ' Builds the partner block exactly as RM_ISPIS_OTKUPNI_BLOK does: with no company,
                ' the contact's name, street, "Town, ZIP" and OIB; otherwise contact person, phone
                ' and fax appended under the company text.
                If oDocument.COMPANY_ID = 0 Then
                    Dim sREM As String = ""
                    sPartner = oDocument.CONTACT_NAME
                    If CStr(oKontakt.Street) <> "" Then sPartner = sPartner & vbNewLine & CStr(oKontakt.Street)

                    If oKontakt.Town = "" Then
                        sREM = ""
                    Else
                        sREM = oKontakt.Town
                    End If
                    If oKontakt.ZIP = "" Then
                        sPartner = sPartner & vbNewLine & sREM
                    Else
                        sPartner = sPartner & vbNewLine & CStr(sREM & ", " & oKontakt.ZIP)
                    End If
                    If oKontakt.OIB <> "" Then
                        sPartner = sPartner & vbNewLine & "OIB: " & CStr(oKontakt.OIB)
                    End If
                Else
                    sPartner = sPartner & vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If CStr(oKontakt.PhoneWork) <> "" Then
                        sPartner = sPartner & vbNewLine & "Telefon: " & oKontakt.PhoneWork
                    End If
                    If CStr(oKontakt.FAX) <> "" Then
                        sPartner = sPartner & vbNewLine & "FAX: " & oKontakt.FAX
                    End If
                End If
            End If

            sOfferNote = G_Postavke_DB.OFFER_DESCRIPTION

            parameters.Add(New ReportParameter("PARTNER", CStr(sPartner), True))


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyAddress = G_Postavke_DB.COMPANY_DATA_B1
            sComapnyContact = G_Postavke_DB.COMPANY_DATA_B2


            parameters.Add(New ReportParameter("COMPANY", sCompany, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyAddress, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sComapnyContact, True))


            parameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            parameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            parameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", Mod_Main.DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))
            parameters.Add(New ReportParameter("DOCUMENT_DATE", Mod_Main.DateToString(oDocument.DATE_DOCUMENT, True), True))
            parameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            parameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            Dim sNote As String = ""
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                sNote = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            End If
            ' With no storno, sNote begins with a newline, and only the Trim in the next parameter
            ' removes it. Storno label "R-3" with description "y" gives "Storno dokumenta: R-3", a
            ' newline, then "y".
            sNote = sNote & vbNewLine & oDocument.DESCRIPTION

            parameters.Add(New ReportParameter("NAPOMENA", CStr(sNote).Trim(), True))


            parameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))
            ' Here the code-column flag comes from IspisSifraOnSkladisniDokument, not straight
            ' from the SET_SIFRA_ISPIS setting.
            If mod_RM_FUNCTIONS.IspisSifraOnSkladisniDokument() Then
                parameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                parameters.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If

            ' The barcode column and the quantity total are driven by local settings in
            ' G_Postavke_LOCAL. Both parameters are always sent, as "True" or "False".
            If G_Postavke_LOCAL.SHOW_BARKOD_IN_OTPREMNICA Then
                parameters.Add(New ReportParameter("PRINT_BARKOD", True, True))
            Else
                parameters.Add(New ReportParameter("PRINT_BARKOD", False, True))
            End If

            If G_Postavke_LOCAL.RM_SHOW_KOLICINA_SUM Then
                parameters.Add(New ReportParameter("SHOW_KOLICINA_SUM", True, True))
            Else
                parameters.Add(New ReportParameter("SHOW_KOLICINA_SUM", False, True))
            End If

            'daj logo past kao string
            If G_Postavke_DB.COMPANY_LOGO Is Nothing = True Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim sLogo = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                parameters.Add(New ReportParameter("COMPANY_LOGO", sLogo, True))
            End If
            ' The header color and document barcode follow the same rules as in
            ' RM_ISPIS_OTKUPNI_BLOK.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            'ISPIS BARKODA DOKUMENTA
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim sCode As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                parameters.Add(New ReportParameter("IMG_BARCODE", sCode, True))
            End If

            ' Nothing is applied to the report until this single call. An earlier exception leaves
            ' its parameters unset, and the function returns False.
            myReport.SetParameters(parameters)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


End Class
