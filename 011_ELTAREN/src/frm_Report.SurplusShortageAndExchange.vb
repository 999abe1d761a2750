' Prepares a ReportViewer LocalReport for printing warehouse documents. Each builder picks an
' embedded RDLC template, binds the document's line-item table as the only data source, and fills
' report parameters from the document, its partner company or contact, and global settings. The
' dispatcher at the end routes a document to a builder by DOCUMENT_ID: surplus/shortage (8 and 9)
' and item exchange (11) are built here, and other IDs go to builders of the same class. The steps
' run in a fixed order: template, then data sources, then parameters. A builder returns True only
' after SetParameters succeeds, and any exception is shown in a message box and turned into False.
Imports DRATATO
Imports Microsoft.Reporting.WinForms

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form


#Region "Materijalno knjigovodstvo"
#Region "RM Visak manjak/materijalna razlika"

    ''' <summary>
    ''' Builds the surplus/shortage print. The template variant depends on the document's warehouse,
    ''' and the partner block is taken from the company, the contact, or both.
    ''' </summary>
    Public Function RM_ISPIS_VISAK_MANJAK(ByRef myReport As LocalReport, oDocument As ELTAREN.RM_Document) As Boolean
        Try
            Dim sReportEmbeded As String
            ' The _MAT template is chosen when IsSkladisteMaterijalno_BySklad_ID reports the
            ' document's warehouse as materijalno; every other warehouse gets the plain template.
            If IsSkladisteMaterijalno_BySklad_ID(oDocument.SKLADISTE_ID) Then
                sReportEmbeded = "ELTAREN.rpt_RM_VisakManjak_MAT.rdlc"
            Else
                sReportEmbeded = "ELTAREN.rpt_RM_VisakManjak.rdlc"
            End If


            myReport.ReportEmbeddedResource = sReportEmbeded
            If sReportEmbeded = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim rptDataSource As New ReportDataSource()
            ' The data source name must match the dataset name declared in the RDLC ("STAVKE"
            ' here, "dtList" in the exchange template), or the report finds no rows.
            rptDataSource.Name = "STAVKE"
            ' The DataView wraps dtStavke, so the report reads the document's current line rows
            ' through the view.
            Dim dt As New DataView(oDocument.dtStavke)
            rptDataSource.Value = dt

            ' Clearing first ensures that a data source left from an earlier report on the same
            ' LocalReport is not bound alongside this one.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource)


            Dim parameters As New List(Of ReportParameter)
            Dim sCompany As String
            Dim sCompanyData1 As String
            Dim sCompanyData2 As String
            Dim sPartnerData As String = ""

            ' COMPANY_ID 0 means no partner company, so the partner block starts empty. For
            ' example, DOCUMENT_NAME "VISAK" and label "5/3" give the display name "VISAK_5_3".
            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartnerData = ""
            Else
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                ' With a company, the partner block starts from the company details that
                ' CreateCompanyDetailPrint formats for the loaded BASE_Company.
                Dim oCompany As BASE_Company = New BASE_Company(oDocument.COMPANY_ID, "")
                sPartnerData = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oCompany, Nothing, False)
            End If
            ' DisplayName is the name the viewer offers when exporting. It is cleaned after
            ' COMPANY_NAME is appended, because the company name may contain characters that the
            ' "/" replacement above does not handle.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            If Not oDocument.CONTACT_ID.Equals(Nothing) Then
                Dim oContact As BASE_Contact = New BASE_Contact(oDocument.CONTACT_ID)
                ' Without a company, the contact replaces the partner block with its name, street,
                ' town/ZIP line and OIB. For example, Town "Split" with an empty ZIP gives
                ' "Split", while an empty Town with ZIP "21000" gives ", 21000".
                If oDocument.COMPANY_ID = 0 Then
                    Dim sAdresa As String = ""
                    sPartnerData = oDocument.CONTACT_NAME
                    If Not oContact.Street = "" Then
                        sPartnerData &= vbNewLine & oContact.Street
                    End If
                    If oContact.Town = "" Then
                        sAdresa = ""
                    Else
                        sAdresa = oContact.Town
                    End If
                    If oContact.ZIP = "" Then
                        sPartnerData &= vbNewLine & sAdresa
                    Else
                        sPartnerData &= vbNewLine & sAdresa & ", " & oContact.ZIP
                    End If
                    If Not oContact.OIB = "" Then
                        sPartnerData &= vbNewLine & "OIB: " & oContact.OIB
                    End If
                Else
                    ' With a company, the contact person, work phone and fax are appended below
                    ' the company details, and the contact's address is not used.
                    sPartnerData &= vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If Not oContact.PhoneWork = "" Then
                        sPartnerData &= vbNewLine & "Telefon: " & oContact.PhoneWork
                    End If
                    If Not oContact.FAX = "" Then
                        sPartnerData &= vbNewLine & "FAX: " & oContact.FAX
                    End If

                End If
            End If

            Dim sNapomena As String = G_Postavke_DB.OFFER_DESCRIPTION
            ' PARTNER is always passed, even as an empty string, so the template receives a value
            ' for it.
            parameters.Add(New ReportParameter("PARTNER", sPartnerData, True))


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2
            parameters.Add(New ReportParameter("COMPANY", sCompany, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            parameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            parameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            ' The two dates go through the same DateToString helper but with different flags:
            ' False for the partner's document date and True for the document date.
            parameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DRATATO.Mod_Main.DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))
            parameters.Add(New ReportParameter("DOCUMENT_DATE", DRATATO.Mod_Main.DateToString(oDocument.DATE_DOCUMENT, True), True))
            parameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            parameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))
            parameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            ' ReportParameter holds string values, so the Boolean is passed as the text "True" or
            ' "False", and the template's expressions receive that text.
            If IspisSifraOnSkladisniDokument() Then
                parameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                parameters.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If

            ' Or evaluates both operands. An empty string is sent when no logo is stored or logo
            ' printing is off; otherwise the image bytes travel as Base64 text, because parameters
            ' carry only strings.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64string As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                parameters.Add(New ReportParameter("COMPANY_LOGO", base64string, True))
            End If

            ' A stored value of 0 means no header colour was chosen, and ToHtml returns
            ' "Gainsboro". Any other value is read as a packed ARGB integer; for example,
            ' &HFF336699 becomes "#336699", since ToHtml ignores alpha.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' IMG_BARCODE is added only when barcode printing is enabled; otherwise it is not set
            ' here, and the template's own value applies.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                ' The barcode encodes the document label, rendered at 560 by 90 and passed to the
                ' template as a string.
                Dim sBarcodeImage As String = DRATATO.mod_Functions.GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                parameters.Add(New ReportParameter("IMG_BARCODE", sBarcodeImage, True))
            End If
            ' Parameters are applied last, in one call. A name the template does not declare makes
            ' LocalReport throw, and the Catch below reports that as False.
            myReport.SetParameters(parameters)
            Return True
        Catch exx As Exception
            ' The inner exception's message is preferred, because wrapped exceptions often carry
            ' the useful text there.
            MessageBox.Show(If(exx.InnerException IsNot Nothing, exx.InnerException.Message, exx.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region
#Region "Zamjena artikala"
    ''' <summary>
    ''' Builds the item-exchange print. The flow matches the surplus/shortage builder, with a fixed
    ''' template, the dataset name "dtList", a fixed "ZAMJENA_ARTIKALA" display-name prefix, and two
    ''' extra parameters: NAPOMENA and SHOW_KOLICINA_SUM.
    ''' </summary>
    Public Function RM_ISPIS_ZAMJENA_ARTIKALA(ByRef myReport As LocalReport, oDocument As RM_Document) As Boolean
        Try

            Dim sReportEmbeded As String
            sReportEmbeded = "ELTAREN.rpt_RM_ZamjenaArtikala.rdlc"
            myReport.ReportEmbeddedResource = sReportEmbeded
            If sReportEmbeded = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim rptDataSource As New ReportDataSource()
            rptDataSource.Name = "dtList"
            Dim dt As New DataView(oDocument.dtStavke)
            rptDataSource.Value = dt

            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource)


            Dim parameters As New List(Of ReportParameter)
            Dim sCompany As String
            Dim sCompanyData1 As String
            Dim sCompanyData2 As String
            Dim sPartnerData As String = ""

            If oDocument.COMPANY_ID = 0 Then
                ' The display name starts with a fixed prefix rather than DOCUMENT_NAME, so
                ' exported files keep the same prefix whatever the document type is called.
                myReport.DisplayName = "ZAMJENA_ARTIKALA" & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartnerData = ""
            Else
                myReport.DisplayName = "ZAMJENA_ARTIKALA" & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oCompany As BASE_Company = New BASE_Company(oDocument.COMPANY_ID, "")
                sPartnerData = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oCompany, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            If Not oDocument.CONTACT_ID.Equals(Nothing) Then
                Dim oContact As BASE_Contact = New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    Dim sAdresa As String = ""
                    sPartnerData = oDocument.CONTACT_NAME
                    If Not oContact.Street = "" Then
                        sPartnerData &= vbNewLine & oContact.Street
                    End If
                    If oContact.Town = "" Then
                        sAdresa = ""
                    Else
                        sAdresa = oContact.Town
                    End If
                    If oContact.ZIP = "" Then
                        sPartnerData &= vbNewLine & sAdresa
                    Else
                        sPartnerData &= vbNewLine & sAdresa & ", " & oContact.ZIP
                    End If
                    If Not oContact.OIB = "" Then
                        sPartnerData &= vbNewLine & "OIB: " & oContact.OIB
                    End If
                Else
                    sPartnerData &= vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If Not oContact.PhoneWork = "" Then
                        sPartnerData &= vbNewLine & "Telefon: " & oContact.PhoneWork
                    End If
                    If Not oContact.FAX = "" Then
                        sPartnerData &= vbNewLine & "FAX: " & oContact.FAX
                    End If

                End If
            End If

            Dim sNapomena As String = G_Postavke_DB.OFFER_DESCRIPTION
            parameters.Add(New ReportParameter("PARTNER", sPartnerData, True))


            sCompany = G_Postavke_DB.COMPANY.CompanyName
            sCompanyData1 = G_Postavke_DB.COMPANY_DATA_B1
            sCompanyData2 = G_Postavke_DB.COMPANY_DATA_B2
            parameters.Add(New ReportParameter("COMPANY", sCompany, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCompanyData1, True))
            parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCompanyData2, True))
            parameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            parameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            parameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DRATATO.Mod_Main.DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))

            parameters.Add(New ReportParameter("DOCUMENT_DATE", DRATATO.Mod_Main.DateToString(oDocument.DATE_DOCUMENT, True), True))

            parameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            parameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            ' NAPOMENA stacks the work order line, the cost-centre line and the description.
            ' Trimming after each step removes leading and trailing newlines, so no blank first or
            ' last line remains. For example, WO_ID 0, cost centre "Servis" and description "x"
            ' give "Mjesto troška: Servis", a newline, then "x".
            Dim sWo As String = ""
            If oDocument.WO_ID > 0 Then
                sWo &= vbNewLine & "Radni nalog: " & oDocument.WO_LABEL
                sWo = sWo.Trim
            End If

            If oDocument.MJESTO_TROSKA_ID > 0 Then
                sWo &= vbNewLine & "Mjesto troška: " & oDocument.MJESTO_TROSKA_NAZIV
                sWo = sWo.Trim
            End If
            ' The description is also sent separately as DOCUMENT_NOTE above, so in this template
            ' it appears in both parameters.
            sWo &= vbNewLine & oDocument.DESCRIPTION
            sWo = sWo.Trim()
            parameters.Add(New ReportParameter("NAPOMENA", sWo.Trim, True))
            parameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            If IspisSifraOnSkladisniDokument() Then
                parameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                parameters.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If
            ' The quantity-sum switch comes from local settings (G_Postavke_LOCAL), not from the
            ' database settings that drive the other options.
            If G_Postavke_LOCAL.RM_SHOW_KOLICINA_SUM Then
                parameters.Add(New ReportParameter("SHOW_KOLICINA_SUM", True, True))
            Else
                parameters.Add(New ReportParameter("SHOW_KOLICINA_SUM", False, True))
            End If

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim base64string As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                parameters.Add(New ReportParameter("COMPANY_LOGO", base64string, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim sBarcodeImage As String = DRATATO.mod_Functions.GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                parameters.Add(New ReportParameter("IMG_BARCODE", sBarcodeImage, True))
            End If
            myReport.SetParameters(parameters)
            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Chooses the print builder by DOCUMENT_ID and returns its result. IDs 8 and 9 share the
    ''' surplus/shortage builder, and any ID not listed, such as 5, falls through to
    ''' RM_ISPIS_DOCUMENT with both flags False.
    ''' </summary>
    Public Function RM_ISPIS_DOCUMENT_LIST(ByRef myReport As LocalReport, oDocument As RM_Document) As Boolean
        Dim res As Boolean = False
        Try
            If oDocument.DOCUMENT_ID = 1 Then 'primka 
                res = RM_ISPIS_PRIMKA(myReport, oDocument)
            ElseIf oDocument.DOCUMENT_ID = 2 Then 'izdatnica
                res = RM_ISPIS_IZDATNICA(myReport, oDocument)
            ElseIf oDocument.DOCUMENT_ID = 3 Then 'otpremnica
                ' Delivery notes and customer returns are called with their extra flag set to
                ' False.
                res = RM_ISPIS_OTPREMNICA(myReport, oDocument, False)
            ElseIf oDocument.DOCUMENT_ID = 4 Then 'povrat kupca
                res = RM_ISPIS_POVRAT_KUPCA(myReport, oDocument, False)
            ElseIf oDocument.DOCUMENT_ID = 6 Then 'pocetno stanje
                res = RM_ISPIS_POCETNO_STANJE(myReport, oDocument)
            ElseIf oDocument.DOCUMENT_ID = 7 Then 'MEDJUSKLADISNICA
                res = RM_ISPIS_MEDJUSKLADISNICA(myReport, oDocument)
            ElseIf oDocument.DOCUMENT_ID = 8 Or oDocument.DOCUMENT_ID = 9 Then
                'visak manjak 
                res = RM_ISPIS_VISAK_MANJAK(myReport, oDocument)
            ElseIf oDocument.DOCUMENT_ID = 10 Then
                'odjava komisije
                res = RM_ISPIS_ODJAVA_KOMISIJE(myReport, oDocument)
            ElseIf oDocument.DOCUMENT_ID = 11 Then
                'zamjena artikala
                res = RM_ISPIS_ZAMJENA_ARTIKALA(myReport, oDocument)
            Else
                'doc kalk, doc otkup, doc prijenos, 
                res = RM_ISPIS_DOCUMENT(myReport, oDocument, False, False)
            End If
            ' A builder's own False, for example after the message box shown inside the exchange
            ' or surplus/shortage builder, is passed straight through.
            Return res
        Catch ex As Exception
            ' Only exceptions that escape a builder reach here; the two builders above catch their
            ' own.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            res = False
        End Try
        ' Reached only after the Catch, so it returns False.
        Return res
    End Function
#End Region
End Class
