' Prepares a LocalReport to print a goods receipt (an RM_Document). It picks an embedded RDLC
' template, binds the document's tables as named data sources, and fills report parameters from
' the document, its partner company or contact, and the global settings. CheckCanPrimkaBeShort
' decides whether the shorter template may be used. RM_ISPIS_PRIMKA consults it only when
' IsSkladisteMaterijalno_BySklad_ID returns False and the local short-print setting is on.
' RM_ISPIS_PRIMKA_VALUTA runs the same steps with the currency templates. Both return True only
' after SetParameters succeeds, so callers should render only on True.
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_UI
Imports DRATATO.mod_Global

Imports Microsoft.Reporting.WinForms

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when dtZavisniTroskovi has no rows, dtStavke has at least one row, and
    ''' every item row holds zero in SDS_PRICE_JED_ZAVISNI, SDS_PN, SDS_PP and TAX_PNP_VALUE.
    ''' bReturn is set only after the loop, so an exception anywhere here is swallowed and the
    ''' result stays False.
    ''' </summary>
    Public Function CheckCanPrimkaBeShort(ByVal oDocument As RM_Document) As Boolean
        Dim bReturn As Boolean = False

        Try

            ' A single dependent-cost row is enough to rule out the short template, whatever the
            ' items contain.
            If oDocument.dtZavisniTroskovi.Rows.Count > 0 Then
                Return False
            End If

            Dim sds_price_jed_zavisni As Double
            Dim sds_pn As Double
            Dim sds_pp As Double
            Dim tax_pnp_value As Double
            Dim i As Integer
            ' Stops at the first item with any non-zero amount. For example, if the first row has
            ' SDS_PN = 0 and SDS_PP = 25, the function returns False without reading later rows.
            For i = 0 To oDocument.dtStavke.Rows.Count - 1
                sds_price_jed_zavisni = GetValue(oDocument.dtStavke.Rows(i), "SDS_PRICE_JED_ZAVISNI")
                sds_pn = GetValue(oDocument.dtStavke.Rows(i), "SDS_PN")
                sds_pp = GetValue(oDocument.dtStavke.Rows(i), "SDS_PP")
                tax_pnp_value = GetValue(oDocument.dtStavke.Rows(i), "TAX_PNP_VALUE")

                If sds_price_jed_zavisni <> 0 Or sds_pn <> 0 Or sds_pp <> 0 Or tax_pnp_value <> 0 Then
                    Return False
                End If

            Next

            ' An empty item table gives False, so a document with no items never qualifies for the
            ' short template.
            bReturn = (oDocument.dtStavke.Rows.Count > 0)

        Catch ex As Exception

        End Try

        Return bReturn

    End Function


    ''' <summary>
    ''' Configures myReport in place and returns True when it is ready to render. On False the
    ''' template may already be assigned, but the data sources and parameters from this call are not
    ''' complete.
    ''' </summary>
    Public Function RM_ISPIS_PRIMKA(ByRef myReport As LocalReport, ByVal oDocument As RM_Document) As Boolean

        Dim bReturn As Boolean

        Try


            Dim sReportPath As String
            ' The warehouse check takes priority over the short-print setting. With
            ' RM_USE_SHORT_PRIMKA on, a document whose items are all zero gets the SHORT template,
            ' and one item with non-zero SDS_PP gets the standard template.
            If IsSkladisteMaterijalno_BySklad_ID(oDocument.SKLADISTE_ID) Then
                sReportPath = "ELTAREN.rpt_RM_Primka_MAT.rdlc"
            Else
                If G_Postavke_LOCAL.RM_USE_SHORT_PRIMKA Then
                    If CheckCanPrimkaBeShort(oDocument) Then
                        sReportPath = "ELTAREN.rpt_RM_Primka_SHORT.rdlc"
                    Else
                        sReportPath = "ELTAREN.rpt_RM_Primka.rdlc"
                    End If
                Else
                    sReportPath = "ELTAREN.rpt_RM_Primka.rdlc"
                End If
            End If
            myReport.ReportEmbeddedResource = sReportPath
            If sReportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                bReturn = False
                Exit Function
            End If

            ' The template is assigned before this check, so returning here leaves myReport with
            ' the new template but with no data sources or parameters set by this call.
            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                bReturn = False
                Exit Function
            End If

            ' Clearing first means data sources bound by an earlier call on the same LocalReport
            ' do not stay attached next to the new ones.
            myReport.DataSources.Clear()

            Dim datasource As ReportDataSource
            datasource = New ReportDataSource
            ' Each data source name must match a dataset name in the RDLC template. Items are
            ' bound through a DataView as dtList.
            datasource.Name = "dtList"

            Dim myView As New DataView(oDocument.dtStavke)
            datasource.Value = myView
            myReport.DataSources.Add(datasource)

            ' Header, incoming-invoice items and dependent costs are bound no matter which of the
            ' three templates was chosen.
            datasource = New ReportDataSource
            datasource.Name = "DT_ZAGLAVLJE"
            datasource.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource
            datasource.Name = "DT_ULAZNI_RACUN"
            datasource.Value = oDocument.dtUlazniRacunStavke
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource
            datasource.Name = "DT_ZAVISNI_TROSAK"
            datasource.Value = oDocument.dtZavisniTroskovi
            myReport.DataSources.Add(datasource)

            Dim listOfParameters As New Generic.List(Of ReportParameter)


            Dim PARTNER As String = ""

            ' The display name becomes the suggested file name on export. For example, label 15/3
            ' with company name N gives PRIMKA_15_3_N, and RemoveFileIlegalCharacters then strips
            ' characters not allowed in file names.
            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = "PRIMKA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                PARTNER = ""
            Else
                myReport.DisplayName = "PRIMKA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                ' For a company partner, PARTNER starts as the formatted company block from
                ' CreateCompanyDetailPrint.
                Dim oCompany As New DRATATO.BASE_Company(oDocument.COMPANY_ID)
                PARTNER = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oCompany)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' Without a company, the contact replaces PARTNER with name, street, town/ZIP and OIB
            ' lines. With a company, contact-person, phone and fax lines are appended to the
            ' company block. Example: empty Street, Town Split, ZIP 21000 and empty OIB give the
            ' name, a newline, then Split, 21000.
            If Not oDocument.CONTACT_ID.Equals(System.Guid.Empty) Then
                Dim oCOntakt As New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    Dim sGrad As String = ""
                    PARTNER = oDocument.CONTACT_NAME

                    If oCOntakt.Street <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & oCOntakt.Street
                    End If
                    If oCOntakt.Town = "" Then
                        sGrad = ""
                    Else
                        sGrad = oCOntakt.Town
                    End If

                    If oCOntakt.ZIP = "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & sGrad
                    Else
                        PARTNER = PARTNER & ControlChars.NewLine & sGrad & ", " & oCOntakt.ZIP
                    End If

                    If oCOntakt.OIB <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & "OIB: " & oCOntakt.OIB
                    End If
                Else
                    'kontakt osoba
                    PARTNER = PARTNER & ControlChars.NewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If oCOntakt.PhoneWork <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & "Telefon: " & oCOntakt.PhoneWork
                    End If
                    If oCOntakt.FAX <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & "FAX: " & oCOntakt.FAX
                    End If
                End If
            End If

            Dim PRINT_DEFAULT As String = G_Postavke_DB.OFFER_DESCRIPTION

            ' The third constructor argument marks each parameter as visible. Every name added
            ' here must exist as a parameter in the chosen template.
            listOfParameters.Add(New ReportParameter("PARTNER", PARTNER, True))

            Dim COMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", COMPANY, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", COMPANY_DATA_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", COMPANY_DATA_B2, True))

            listOfParameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            listOfParameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            ' Dates go through DateToString, so the template receives preformatted text rather
            ' than date values.
            listOfParameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT), True))

            listOfParameters.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT), True))

            listOfParameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))

            listOfParameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            ' The Boolean setting is passed where the constructor expects a string, so the
            ' template receives its string form, True or False.
            listOfParameters.Add(New ReportParameter("RM_SHOW_URA_DETAIL_IN_PRIMKA", G_Postavke_LOCAL.RM_SHOW_URA_DETAIL_IN_PRIMKA, True))

            ' NAPOMENA joins the storno line, work order line and description with CRLF, and Trim
            ' removes the separators left over by empty parts. Example: storno label PR-5, no work
            ' order and empty DESCRIPTION give PR-5 followed by CRLF, which Trim reduces to Storno
            ' primke: PR-5.
            Dim NAPOMENA As String = ""
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                NAPOMENA = "Storno primke: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            End If
            If oDocument.WO_ID > 0 Then
                NAPOMENA = NAPOMENA & Chr(13) + Chr(10) & "Radni nalog: " & oDocument.WO_LABEL
                NAPOMENA = NAPOMENA.Trim
            End If
            NAPOMENA = NAPOMENA & Chr(13) + Chr(10) & oDocument.DESCRIPTION
            NAPOMENA = NAPOMENA.Trim
            listOfParameters.Add(New ReportParameter("NAPOMENA", NAPOMENA.Trim, True))

            ' Only this method sends SHOW_OZNAKA_DOBAVLJACA. The currency variant does not add it.
            If G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA Then
                listOfParameters.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", True, True))
            Else
                listOfParameters.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", False, True))
            End If

            listOfParameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            If IspisSifraOnSkladisniDokument() Then
                listOfParameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                listOfParameters.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If


            ' The logo travels as Base64 text. It is empty when no logo bytes are stored or logo
            ' printing is off. Or evaluates both operands, which is harmless here because neither
            ' side dereferences the logo.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or (G_Postavke_DB.FIN_PRINT_LOGO = False) Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageString As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", imageString, True))
            End If

            ' A stored colour of 0 means Gainsboro. Any other value is read as an ARGB integer and
            ' converted to an HTML colour string, so 0xFF336699 becomes #336699.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' IMG_BARCODE is set only when barcode printing is on. The barcode image is generated
            ' from the document label, with 560 and 90 passed as its size arguments.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim BarcodeImage As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90)
                listOfParameters.Add(New ReportParameter("IMG_BARCODE", BarcodeImage, True))
            End If

            ' Parameters are applied in one call. Exceptions raised here or earlier fall to the
            ' Catch, which reports them and returns False.
            myReport.SetParameters(listOfParameters)

            bReturn = True

        Catch ex As Exception
            ' Shows the inner exception's message when there is one, and the outer message
            ' otherwise.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bReturn = False
        End Try

        Return bReturn

    End Function

    ''' <summary>
    ''' Same sequence as RM_ISPIS_PRIMKA with currency templates, but there is no short-template
    ''' check and no SHOW_OZNAKA_DOBAVLJACA parameter. The header is also bound twice under
    ''' different names.
    ''' </summary>
    Public Function RM_ISPIS_PRIMKA_VALUTA(ByRef myReport As LocalReport, ByVal oDocument As RM_Document) As Boolean


        Dim bReturn As Boolean

        Try

            Dim sReportPath As String
            ' There are only two choices here, and RM_USE_SHORT_PRIMKA has no effect on currency
            ' prints.
            If IsSkladisteMaterijalno_BySklad_ID(oDocument.SKLADISTE_ID) Then
                sReportPath = "ELTAREN.rpt_RM_Primka_Valuta_MAT.rdlc"
            Else
                sReportPath = "ELTAREN.rpt_RM_Primka_Valuta.rdlc"
            End If
            myReport.ReportEmbeddedResource = sReportPath
            If sReportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                bReturn = False
                Exit Function
            End If

            ' As in RM_ISPIS_PRIMKA, the template is already assigned when an empty item table
            ' makes the method return False.
            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                bReturn = False
                Exit Function
            End If

            ' Removes data sources from any earlier call so that only the five added below are
            ' bound.
            myReport.DataSources.Clear()

            Dim datasource As ReportDataSource
            datasource = New ReportDataSource
            ' The header table is exposed as RM_ZAGLAVLJE through a DataView and again directly as
            ' DT_ZAGLAVLJE. This lets templates that use either dataset name resolve it.
            datasource.Name = "RM_ZAGLAVLJE"

            Dim myView As New DataView(oDocument.dtZaglavlje)
            datasource.Value = myView
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource
            datasource.Name = "RM_STAVKE"
            ' Items are bound as RM_STAVKE here, unlike dtList in the non-currency print, so the
            ' currency templates must use this dataset name.
            datasource.Value = oDocument.dtStavke
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource
            datasource.Name = "DT_ZAGLAVLJE"
            datasource.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource
            datasource.Name = "DT_ULAZNI_RACUN"
            datasource.Value = oDocument.dtUlazniRacunStavke
            myReport.DataSources.Add(datasource)

            datasource = New ReportDataSource
            datasource.Name = "DT_ZAVISNI_TROSAK"
            datasource.Value = oDocument.dtZavisniTroskovi
            myReport.DataSources.Add(datasource)

            Dim listOfParameters As New Generic.List(Of ReportParameter)


            Dim PARTNER As String = ""

            ' File-name and partner text follow the same rules as RM_ISPIS_PRIMKA, producing the
            ' same PRIMKA_ prefix.
            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = "PRIMKA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                PARTNER = ""
            Else
                myReport.DisplayName = "PRIMKA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oCompany As New DRATATO.BASE_Company(oDocument.COMPANY_ID)
                PARTNER = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oCompany)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' The contact block uses the same layout rules as the non-currency print: address
            ' lines when there is no company, contact person, phone and fax otherwise.
            If Not oDocument.CONTACT_ID.Equals(System.Guid.Empty) Then
                Dim oCOntakt As New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    Dim sGrad As String = ""
                    PARTNER = oDocument.CONTACT_NAME

                    If oCOntakt.Street <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & oCOntakt.Street
                    End If
                    If oCOntakt.Town = "" Then
                        sGrad = ""
                    Else
                        sGrad = oCOntakt.Town
                    End If

                    If oCOntakt.ZIP = "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & sGrad
                    Else
                        PARTNER = PARTNER & ControlChars.NewLine & sGrad & ", " & oCOntakt.ZIP
                    End If

                    If oCOntakt.OIB <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & "OIB: " & oCOntakt.OIB
                    End If
                Else
                    'kontakt osoba
                    PARTNER = PARTNER & ControlChars.NewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If oCOntakt.PhoneWork <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & "Telefon: " & oCOntakt.PhoneWork
                    End If
                    If oCOntakt.FAX <> "" Then
                        PARTNER = PARTNER & ControlChars.NewLine & "FAX: " & oCOntakt.FAX
                    End If
                End If
            End If

            Dim PRINT_DEFAULT As String = G_Postavke_DB.OFFER_DESCRIPTION

            listOfParameters.Add(New ReportParameter("PARTNER", PARTNER, True))

            Dim COMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            listOfParameters.Add(New ReportParameter("COMPANY", COMPANY, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B1", COMPANY_DATA_B1, True))
            listOfParameters.Add(New ReportParameter("COMPANY_DATA_B2", COMPANY_DATA_B2, True))

            listOfParameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            listOfParameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            listOfParameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT), True))

            listOfParameters.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT), True))

            listOfParameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))

            listOfParameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            listOfParameters.Add(New ReportParameter("RM_SHOW_URA_DETAIL_IN_PRIMKA", G_Postavke_LOCAL.RM_SHOW_URA_DETAIL_IN_PRIMKA, True))

            ' The remark is assembled and trimmed exactly as in RM_ISPIS_PRIMKA, so empty storno
            ' or work-order parts leave no blank lines.
            Dim NAPOMENA As String = ""
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then
                NAPOMENA = "Storno primke: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            End If
            If oDocument.WO_ID > 0 Then
                NAPOMENA = NAPOMENA & Chr(13) + Chr(10) & "Radni nalog: " & oDocument.WO_LABEL
                NAPOMENA = NAPOMENA.Trim
            End If
            NAPOMENA = NAPOMENA & Chr(13) + Chr(10) & oDocument.DESCRIPTION
            NAPOMENA = NAPOMENA.Trim
            listOfParameters.Add(New ReportParameter("NAPOMENA", NAPOMENA.Trim, True))

            listOfParameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            If IspisSifraOnSkladisniDokument() Then
                listOfParameters.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                listOfParameters.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If


            ' The logo is empty unless logo bytes exist and logo printing is enabled.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or (G_Postavke_DB.FIN_PRINT_LOGO = False) Then
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageString As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                listOfParameters.Add(New ReportParameter("COMPANY_LOGO", imageString, True))
            End If

            ' The header colour falls back to Gainsboro when the stored value is 0.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                listOfParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' Without barcode printing, IMG_BARCODE is not set at all.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim BarcodeImage As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90)
                listOfParameters.Add(New ReportParameter("IMG_BARCODE", BarcodeImage, True))
            End If

            ' If the currency template does not match these parameter names, the failure is
            ' reported through the Catch below and the method returns False.
            myReport.SetParameters(listOfParameters)

            bReturn = True

        Catch ex As Exception
            ' Any failure, including template or parameter mismatches, ends in this message box
            ' and a False result.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            bReturn = False
        End Try

        Return bReturn

    End Function

End Class
