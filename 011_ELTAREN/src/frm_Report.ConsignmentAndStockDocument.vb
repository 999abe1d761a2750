' Prepares a Microsoft Reporting LocalReport for three kinds of stock documents held in an
' RM_Document, so a caller can render or print it afterwards. Each method chooses an embedded RDLC
' template and binds the document's item table as the "dtList" data source. Two of the methods
' also bind header tables, and one binds an invoice table as well. Each method then builds a
' partner address block, collects report parameters from document fields and the global settings
' objects, and applies them with a single SetParameters call. A True result means the report is
' ready, and False comes back after a message box has been shown. Data source names and parameter
' names must match those declared in the chosen template.
Imports System.Data.SqlClient
Imports DRATATO.mod_Main
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.modPrinting
Imports DRATATO

Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the "POVRAT_DOBAVLJACU_" printout from the fixed template rpt_RM_OdjavaKomisije.
    ''' Unlike the other two methods, it binds only the item table, adds no header data source and
    ''' does not check how many item rows there are. The partner block, company data, logo, header
    ''' colour and barcode handling match RM_ISPIS_DOCUMENT. The storno note reads "Storno primke"
    ''' here.
    ''' </summary>
    Public Function RM_ISPIS_ODJAVA_KOMISIJE(ByRef myReport As LocalReport, oDocument As RM_Document) As Boolean
        Try
            Dim sReportFileName As String = "ELTAREN.rpt_RM_OdjavaKomisije.rdlc"
            myReport.ReportEmbeddedResource = sReportFileName
            If sReportFileName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' The items are wrapped in a DataView under the name "dtList", which must be the
            ' dataset name used in the template. Clearing DataSources first means that sources
            ' from an earlier preparation of the same LocalReport do not stay attached.
            Dim rDS As ReportDataSource = New ReportDataSource
            rDS.Name = "dtList"
            Dim myView As DataView = New DataView(oDocument.dtStavke)
            rDS.Value = myView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rDS)

            'parameters

            Dim Parameters As New List(Of ReportParameter)()
            Dim sPARTNER As String = ""


            ' A COMPANY_ID of 0 means the document has no company, so the partner block starts
            ' empty. For example, a label "15/3" gives the name "POVRAT_DOBAVLJACU_15_3", and with
            ' a company "_" plus the company name is appended. With a company, the block is
            ' CreateCompanyDetailPrint's text for a BASE_Company loaded by that ID.
            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = "POVRAT_DOBAVLJACU_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_").ToString
                sPARTNER = ""
            Else
                myReport.DisplayName = "POVRAT_DOBAVLJACU_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_").ToString & "_" & oDocument.COMPANY_NAME
                Dim oC As New BASE_Company(oDocument.COMPANY_ID, "")
                sPARTNER = CreateCompanyDetailPrint(False, oC, Nothing, False)
            End If
            ' DisplayName is the report viewer's default export file name. Cleaning therefore runs
            ' after the company name is appended, because that name can carry characters that are
            ' not allowed in file names.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' The contact part runs only when CONTACT_ID differs from its type's default value
            ' (Nothing). A BASE_Contact is then loaded to read the address and phone fields.
            If oDocument.CONTACT_ID.Equals(Nothing) = False Then
                Dim oContact As New BASE_Contact(oDocument.CONTACT_ID)
                ' With no company, the contact replaces the empty partner block. The lines are
                ' name, street, town with ZIP, and OIB. For example, town "Split" and ZIP "21000"
                ' give "Split, 21000", and an empty ZIP leaves only the town. If town and ZIP are
                ' both empty, an empty line is still appended.
                If oDocument.COMPANY_ID = 0 Then
                    sPARTNER = oDocument.CONTACT_NAME
                    If oContact.Street <> "" Then sPARTNER += vbNewLine & oContact.Street
                    Dim sPartnerGrad As String
                    If oContact.Town = "" Then
                        sPartnerGrad = ""
                    Else
                        sPartnerGrad = oContact.Town
                    End If
                    If oContact.ZIP = "" Then
                        sPARTNER += vbNewLine & sPartnerGrad
                    Else
                        sPARTNER += vbNewLine & sPartnerGrad & ", " & oContact.ZIP
                    End If
                    If oContact.OIB <> "" Then sPARTNER += vbNewLine & "OIB: " & oContact.OIB
                Else

                    ' With a company, the contact is appended below the company block as a contact
                    ' person line. Phone and fax lines follow only when they are non-empty.
                    sPARTNER += vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME

                    If oContact.PhoneWork <> "" Then
                        sPARTNER += vbNewLine & "Telefon: " & oContact.PhoneWork
                    End If
                    If oContact.FAX <> "" Then
                        sPARTNER += vbNewLine & "FAX: " & oContact.FAX
                    End If
                End If
            End If


            Dim sOfferDescription As String = G_Postavke_DB.OFFER_DESCRIPTION

            ' The third ReportParameter argument is the parameter's visibility flag, and every
            ' parameter in this method passes True.
            Parameters.Add(New ReportParameter("PARTNER", sPARTNER, True))

            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2
            Parameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))

            Parameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))

            ' The parameter name "DOCUMENT_PARTMER_NUMBER" must stay exactly as the template
            ' declares it.
            Parameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            Parameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT), True))

            ' The document date is formatted with DateToString's second argument set to True,
            ' while the partner document date is formatted without it.
            Parameters.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT, True), True))

            Parameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            Parameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))
            ' The note starts with the storno label when DOC_ZAGLAVLJE_STORNED_ID is positive, and
            ' then a newline and the description are added. Trim removes the leading newline when
            ' there is no storno, so with no storno and description "Hitno" the text becomes just
            ' "Hitno".
            Dim sNAPOMENA As String = ""
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then sNAPOMENA = "Storno primke: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            sNAPOMENA = sNAPOMENA & vbNewLine & oDocument.DESCRIPTION
            Parameters.Add(New ReportParameter("NAPOMENA", sNAPOMENA.Trim, True))

            Parameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            Parameters.Add(New ReportParameter("PRINT_SIFRA", IspisSifraOnSkladisniDokument, True))

            ' The logo is sent as Base64 text. It is an empty string when no logo bytes are stored
            ' or when logo printing is turned off. Because Or evaluates both sides, reading
            ' FIN_PRINT_LOGO happens even when the logo is Nothing.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                Parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else

                Dim sCompanyLogoBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                Parameters.Add(New ReportParameter("COMPANY_LOGO", sCompanyLogoBase64, True))
            End If

            ' A stored colour of 0 selects Gainsboro, which ColorTranslator.ToHtml returns as the
            ' name "Gainsboro". Any other value is read as an ARGB integer, and ToHtml keeps only
            ' its RGB bytes. For example, bytes 33 66 99 give "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                Parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                Parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' The barcode is generated from the document label at 560 by 90 only when barcode
            ' printing is enabled. Otherwise IMG_BARCODE is not set and keeps whatever the
            ' template defines.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim sIMG_BARCODE As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90)
                Parameters.Add(New ReportParameter("IMG_BARCODE", sIMG_BARCODE, True))
            End If


            ' All parameters are applied in one call after the list is complete, and any failure
            ' here lands in the catch below.
            myReport.SetParameters(Parameters)


            Return True
        Catch ex As Exception
            ' The inner exception's message is shown when there is one, and otherwise the
            ' exception's own message. The caller only receives False.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function



    ''' <summary>
    ''' Builds a general stock document printout, with the template chosen by the two flags.
    ''' bOnlyCounts takes precedence over bHideMPC, so when both are True the SAMO_KOLICINE template
    ''' is used, and when neither is set the full rpt_RM_Document is used. The method refuses
    ''' documents without items and binds the header table in addition to the item list.
    ''' </summary>
    Public Function RM_ISPIS_DOCUMENT(ByRef myReport As LocalReport, oDocument As RM_Document, Optional bHideMPC As Boolean = False, Optional bOnlyCounts As Boolean = False) As Boolean
        Try

            Dim sReportFileName As String
            If bOnlyCounts Then
                sReportFileName = "ELTAREN.rpt_RM_Document_SAMO_KOLICINE.rdlc"
            ElseIf bHideMPC Then
                sReportFileName = "ELTAREN.rpt_RM_Document_BEZ_MPC.rdlc"
            Else
                sReportFileName = "ELTAREN.rpt_RM_Document.rdlc"
            End If

            myReport.ReportEmbeddedResource = sReportFileName
            If sReportFileName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim rDS As ReportDataSource = New ReportDataSource

            ' An empty item table stops the method after the template is set but before any data
            ' source is touched. The LocalReport therefore keeps its previous data sources.
            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            rDS.Name = "dtList"
            Dim myView As DataView = New DataView(oDocument.dtStavke)
            rDS.Value = myView
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rDS)

            'zaglavlje
            rDS = New ReportDataSource
            ' The header table is bound directly as a DataTable under "DT_ZAGLAVLJE". It is added
            ' after "dtList" without another Clear, so both sources stay attached.
            rDS.Name = "DT_ZAGLAVLJE"
            rDS.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(rDS)

            'parameters

            Dim Parameters As New List(Of ReportParameter)()
            Dim sPARTNER As String = ""


            If oDocument.COMPANY_ID = 0 Then
                ' Here the display name starts with the document type name instead of a fixed
                ' prefix, for example DOCUMENT_NAME plus "_15_3".
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_").ToString
                sPARTNER = ""
            Else
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_").ToString & "_" & oDocument.COMPANY_NAME
                Dim oC As New BASE_Company(oDocument.COMPANY_ID, "")
                sPARTNER = CreateCompanyDetailPrint(False, oC, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            If oDocument.CONTACT_ID.Equals(Nothing) = False Then
                Dim oContact As New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    sPARTNER = oDocument.CONTACT_NAME
                    If oContact.Street <> "" Then sPARTNER += vbNewLine & oContact.Street
                    Dim sPartnerGrad As String
                    If oContact.Town = "" Then
                        sPartnerGrad = ""
                    Else
                        sPartnerGrad = oContact.Town
                    End If
                    If oContact.ZIP = "" Then
                        sPARTNER += vbNewLine & sPartnerGrad
                    Else
                        sPARTNER += vbNewLine & sPartnerGrad & ", " & oContact.ZIP
                    End If
                    If oContact.OIB <> "" Then sPARTNER += vbNewLine & "OIB: " & oContact.OIB
                Else

                    sPARTNER += vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME

                    If oContact.PhoneWork <> "" Then
                        sPARTNER += vbNewLine & "Telefon: " & oContact.PhoneWork
                    End If
                    If oContact.FAX <> "" Then
                        sPARTNER += vbNewLine & "FAX: " & oContact.FAX
                    End If
                End If
            End If


            Dim sOfferDescription As String = G_Postavke_DB.OFFER_DESCRIPTION

            Parameters.Add(New ReportParameter("PARTNER", sPARTNER, True))

            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2
            Parameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))

            Parameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))

            Parameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            Parameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT), True))

            Parameters.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT, True), True))

            Parameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            Parameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))
            Dim sNAPOMENA As String = ""
            ' The storno note uses the generic text "Storno dokumenta" in this method, whereas the
            ' other two methods use "Storno primke".
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then sNAPOMENA = "Storno dokumenta: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            sNAPOMENA = sNAPOMENA & vbNewLine & oDocument.DESCRIPTION
            Parameters.Add(New ReportParameter("NAPOMENA", sNAPOMENA.Trim, True))

            Parameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            Parameters.Add(New ReportParameter("PRINT_SIFRA", IspisSifraOnSkladisniDokument, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                Parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else

                Dim sCompanyLogoBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                Parameters.Add(New ReportParameter("COMPANY_LOGO", sCompanyLogoBase64, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                Parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                Parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim sIMG_BARCODE As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90)
                Parameters.Add(New ReportParameter("IMG_BARCODE", sIMG_BARCODE, True))
            End If


            myReport.SetParameters(Parameters)


            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the quantities-only "PRIMKA_" printout and rejects documents without items. It binds
    ''' three sources: items, header, and the invoice items under "DT_ULAZNI_RACUN". It also passes
    ''' two display switches from G_Postavke_LOCAL and can add a work order line to the note.
    ''' </summary>
    Public Function RM_ISPIS_PRIMKA_SAMO_KOLICINE(ByRef myReport As LocalReport, oDocument As RM_Document) As Boolean
        Try

            Dim sReportFileName As String = "ELTAREN.rpt_RM_Primka_SAMO_KOLICINE.rdlc"
            myReport.ReportEmbeddedResource = sReportFileName
            If sReportFileName = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            If oDocument.dtStavke.Rows.Count = 0 Then
                MessageBox.Show("Nema stavki!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' In this method Clear runs before the first source is created. The end result is the
            ' same as in the other methods: only the sources added below remain.
            myReport.DataSources.Clear()
            Dim rDS As ReportDataSource = New ReportDataSource
            rDS.Name = "dtList"
            Dim myView As DataView = New DataView(oDocument.dtStavke)
            rDS.Value = myView
            myReport.DataSources.Add(rDS)

            'zaglavlje
            rDS = New ReportDataSource
            rDS.Name = "DT_ZAGLAVLJE"
            rDS.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(rDS)

            'ulazni racun
            rDS = New ReportDataSource
            ' The invoice item table is bound under the name the template expects for the invoice
            ' section.
            rDS.Name = "DT_ULAZNI_RACUN"
            rDS.Value = oDocument.dtUlazniRacunStavke
            myReport.DataSources.Add(rDS)

            'parameters

            Dim Parameters As New List(Of ReportParameter)()
            Dim sPARTNER As String = ""


            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = "PRIMKA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_").ToString
                sPARTNER = ""
            Else
                myReport.DisplayName = "PRIMKA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_").ToString & "_" & oDocument.COMPANY_NAME
                Dim oC As New BASE_Company(oDocument.COMPANY_ID, "")
                sPARTNER = CreateCompanyDetailPrint(False, oC, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            ' The contact handling matches the other two methods. With no company the contact's
            ' address replaces the partner block, and otherwise contact person, phone and fax
            ' lines are appended.
            If oDocument.CONTACT_ID.Equals(Nothing) = False Then
                Dim oContact As New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    sPARTNER = oDocument.CONTACT_NAME
                    If oContact.Street <> "" Then sPARTNER += vbNewLine & oContact.Street
                    Dim sPartnerGrad As String
                    If oContact.Town = "" Then
                        sPartnerGrad = ""
                    Else
                        sPartnerGrad = oContact.Town
                    End If
                    If oContact.ZIP = "" Then
                        sPARTNER += vbNewLine & sPartnerGrad
                    Else
                        sPARTNER += vbNewLine & sPartnerGrad & ", " & oContact.ZIP
                    End If
                    If oContact.OIB <> "" Then sPARTNER += vbNewLine & "OIB: " & oContact.OIB
                Else

                    sPARTNER += vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME

                    If oContact.PhoneWork <> "" Then
                        sPARTNER += vbNewLine & "Telefon: " & oContact.PhoneWork
                    End If
                    If oContact.FAX <> "" Then
                        sPARTNER += vbNewLine & "FAX: " & oContact.FAX
                    End If
                End If
            End If


            Dim sOfferDescription As String = G_Postavke_DB.OFFER_DESCRIPTION

            Parameters.Add(New ReportParameter("PARTNER", sPARTNER, True))

            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2
            Parameters.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))

            Parameters.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))

            ' This is the only parameter passed with visibility False, and its value is still set.
            Parameters.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, False))
            Parameters.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT), True))

            ' Unlike the other two methods, the document date here is formatted without
            ' DateToString's second argument.
            Parameters.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT), True))

            Parameters.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            Parameters.Add(New ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))
            ' This switch comes from the local settings object G_Postavke_LOCAL, not from
            ' G_Postavke_DB like most other values.
            Parameters.Add(New ReportParameter("RM_SHOW_URA_DETAIL_IN_PRIMKA", G_Postavke_LOCAL.RM_SHOW_URA_DETAIL_IN_PRIMKA, True))
            Dim sNAPOMENA As String = ""
            If oDocument.DOC_ZAGLAVLJE_STORNED_ID > 0 Then sNAPOMENA = "Storno primke: " & oDocument.DOC_ZAGLAVLJE_STORNED_LABEL
            ' When a work order exists, its line follows any storno line and the text is trimmed.
            ' For example, with no storno and WO_LABEL "RN 5", the text becomes "Radni nalog: RN
            ' 5" and not a string with a leading newline.
            If oDocument.WO_ID > 0 Then
                sNAPOMENA &= vbNewLine & "Radni nalog: " & oDocument.WO_LABEL
                sNAPOMENA = sNAPOMENA.Trim
            End If
            ' The description is appended after a newline and trimmed again, so an empty
            ' description leaves no trailing blank line.
            sNAPOMENA = sNAPOMENA & vbNewLine & oDocument.DESCRIPTION
            sNAPOMENA = sNAPOMENA.Trim
            Parameters.Add(New ReportParameter("NAPOMENA", sNAPOMENA.Trim, True))


            Parameters.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            Parameters.Add(New ReportParameter("PRINT_SIFRA", IspisSifraOnSkladisniDokument, True))

            ' The supplier label switch is also read from the local settings and sent as a
            ' template parameter.
            Parameters.Add(New ReportParameter("SHOW_OZNAKA_DOBAVLJACA", G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA, True))

            ' The logo, header colour and barcode are handled the same way as in the other two
            ' methods: empty logo text when disabled, Gainsboro for a stored colour of 0, and the
            ' barcode only when enabled.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                Parameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else

                Dim sCompanyLogoBase64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                Parameters.Add(New ReportParameter("COMPANY_LOGO", sCompanyLogoBase64, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                Parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                Parameters.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim sIMG_BARCODE As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90)
                Parameters.Add(New ReportParameter("IMG_BARCODE", sIMG_BARCODE, True))
            End If


            ' The parameters are applied once, and an exception from building or applying them is
            ' reported by the catch below.
            myReport.SetParameters(Parameters)


            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
