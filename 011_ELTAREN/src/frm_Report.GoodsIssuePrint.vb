' Fills a ReportViewer LocalReport for a warehouse goods-issue document (RM_Document) by picking
' an embedded RDLC template, binding the document's item and header tables, and passing header
' text, settings flags, logo, colour and barcode as report parameters. Both functions take the
' caller's LocalReport ByRef and set it up in place; the caller renders it only after a True
' return. Global settings come from G_Postavke_DB and G_Postavke_LOCAL. Any exception ends in an
' error message box and False, and the report may then be left half configured.
Imports DRATATO
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Documents.Excel

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the full issue note. It chooses the template from the warehouse type and the item
    ''' rows, binds two data sources, then collects every parameter into one list and applies them
    ''' with a single SetParameters call at the end.
    ''' </summary>
    Public Function RM_ISPIS_IZDATNICA(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, oDocument As RM_Document) As Boolean
        Try
            Dim sReportName As String

            ' The lookup's result is kept as an Integer, and only whether it is nonzero matters in
            ' the template choice below.
            Dim bPrintMaterijalno As Integer = mod_Functions.IsSkladisteMaterijalno_BySklad_ID(oDocument.SKLADISTE_ID)
            Dim bIsSDS As Boolean = False
            'provjera jesu li potrošne stavke ili SDS stavke
            For t = 0 To oDocument.dtStavke.Rows.Count - 1
                ' The scan stops at the first item row whose SDS_NORM_ID is above zero. With no
                ' rows, or with every value at zero or below, bIsSDS stays False.
                If GetValue(oDocument.dtStavke.Rows(t), "SDS_NORM_ID") > 0 Then
                    bIsSDS = True
                    Exit For
                End If
            Next
            ' Integer Or Boolean is a bitwise Or in VB, so any nonzero warehouse result or an SDS
            ' row selects the MAT template. For example, 0 with True gives -1, which picks MAT,
            ' while 0 with False picks the plain template.
            If bPrintMaterijalno Or bIsSDS Then
                sReportName = "ELTAREN.rpt_RM_Izdatnica_MAT.rdlc"
            Else
                sReportName = "ELTAREN.rpt_RM_Izdatnica.rdlc"
            End If

            ' The template is loaded from the assembly's embedded resources, so the name must
            ' match the resource exactly, including the ELTAREN namespace prefix.
            myReport.ReportEmbeddedResource = sReportName
            If sReportName = "" Then MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Return False

            ' Clearing first keeps data sources from an earlier call on the same LocalReport from
            ' piling up or clashing by name.
            myReport.DataSources.Clear()

            Dim rds As Microsoft.Reporting.WinForms.ReportDataSource

            'DATASOURCE = STAVKE
            rds = New Microsoft.Reporting.WinForms.ReportDataSource
            ' The names dtList and dtZaglavlje must equal the dataset names inside the RDLC, or
            ' the template's tables find no data.
            rds.Name = "dtList"
            Dim dv As New DataView(oDocument.dtStavke)
            rds.Value = dv
            myReport.DataSources.Add(rds)

            'DATASOURCE = ZAGLAVLJE
            rds = New Microsoft.Reporting.WinForms.ReportDataSource
            ' The header table is bound directly rather than through a DataView, as the items are.
            rds.Name = "dtZaglavlje"
            rds.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(rds)

            'Parametri
            Dim parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            Dim sPartnerData As String = ""
            ' COMPANY_ID 0 means no business partner, so the partner block starts empty and the
            ' display name omits a company.
            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = "IZDATNICA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartnerData = ""
            Else
                myReport.DisplayName = "IZDATNICA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oPartner As BASE_Company = New BASE_Company(oDocument.COMPANY_ID, "")
                sPartnerData = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oPartner, Nothing, False)
            End If
            ' DisplayName becomes the default file name on export. For example, label "IZ-5/3"
            ' with company "Foo" gives "IZDATNICA_IZ-5_3_Foo" before illegal file-name characters
            ' are stripped.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' A contact is used only when CONTACT_ID differs from an empty Guid. Its data then
            ' replaces or extends the partner block.
            If Not oDocument.CONTACT_ID.Equals(New Guid) Then
                Dim oContact As New BASE_Contact(oDocument.CONTACT_ID)
                ' Without a company, the contact becomes the addressee and overwrites sPartnerData
                ' with name, street, town and ZIP, and OIB. With a company, contact lines are
                ' appended under the company details.
                If oDocument.COMPANY_ID = 0 Then
                    Dim sTownZip As String = ""
                    sPartnerData = oDocument.CONTACT_NAME
                    If oContact.Street <> "" Then sPartnerData &= vbNewLine & oContact.Street
                    If oContact.Town = "" Then sTownZip = "" Else sTownZip = oContact.Town
                    ' Town "Split" with ZIP "21000" gives the line "Split, 21000". An empty ZIP
                    ' leaves just the town, and if both are empty an empty line is still appended.
                    If oContact.ZIP = "" Then
                        sPartnerData &= vbNewLine & sTownZip
                    Else
                        sPartnerData &= vbNewLine & sTownZip & ", " & oContact.ZIP
                    End If
                    If oContact.OIB <> "" Then sPartnerData &= vbNewLine & "OIB: " & oContact.OIB
                Else
                    ' The contact name is always written here, while phone and fax are added only
                    ' when they are non-empty.
                    sPartnerData &= vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If oContact.PhoneWork <> "" Then sPartnerData &= vbNewLine & "Telefon: " & oContact.PhoneWork
                    If oContact.FAX <> "" Then sPartnerData &= vbNewLine & "FAX: " & oContact.FAX
                End If
            End If
            Dim sSluzbaEmail As String = G_Postavke_DB.OFFER_DESCRIPTION

            ' The third argument of each ReportParameter marks it visible. Every name added must
            ' exist in the chosen template, or SetParameters throws.
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER", sPartnerData, True))

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName 'firma
            Dim sCompanyDescB1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyDescB2 As String = G_Postavke_DB.COMPANY_DATA_B2

            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY", sCompanyName, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B1", sCompanyDescB1, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B2", sCompanyDescB2, True))

            ' DESCRIPTION is sent twice: raw as DOCUMENT_NOTE, and again as the last part of
            ' NAPOMENA below.
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT, True), True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            ' Each part is prefixed with a newline, and the Trim after each append removes the
            ' leading break and surrounding spaces. With work order "W1", no cost centre and
            ' description "x", the result is "Radni nalog: W1" on one line and "x" on the next. If
            ' nothing is set, the result is "".
            Dim sNapomena As String = ""
            If oDocument.WO_ID > 0 Then
                sNapomena &= vbNewLine & "Radni nalog: " & oDocument.WO_LABEL
                sNapomena = sNapomena.Trim
            End If
            If oDocument.MJESTO_TROSKA_ID > 0 Then
                sNapomena &= vbNewLine & "Mjesto troška: " & oDocument.MJESTO_TROSKA_NAZIV
                sNapomena = sNapomena.Trim
            End If
            sNapomena &= vbNewLine & oDocument.DESCRIPTION
            sNapomena = sNapomena.Trim
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NAPOMENA", sNapomena.Trim, True))

            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            ' The boolean flags let the template show or hide columns. The two branches differ
            ' only in the value passed.
            If IspisSifraOnSkladisniDokument() Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", False, True))
            End If

            If G_Postavke_LOCAL.RM_SHOW_KOLICINA_SUM Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_KOLICINA_SUM", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_KOLICINA_SUM", False, True))
            End If

            If G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_OZNAKA_DOBAVLJACA", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_OZNAKA_DOBAVLJACA", False, True))
            End If

            ' Only the full issue note sends HIDE_IZDATNICA_NC. The short variant never adds it.
            If G_Postavke_DB.RM_HIDE_IZDATNICA_NC Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HIDE_IZDATNICA_NC", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HIDE_IZDATNICA_NC", False, True))
            End If

            ' The logo goes to the template as Base64 text. An empty string is sent when no logo
            ' bytes exist or logo printing is off, and both checks run because Or does not
            ' short-circuit.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageString As String
                imageString = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)

                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", imageString, True))
            End If

            ' A stored value of 0 falls back to Gainsboro. Any other value is read as a packed
            ' ARGB integer and sent as HTML colour text, so &HFF336699 becomes "#336699" with the
            ' alpha dropped.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ' IMG_BARCODE is added only when barcode printing is on, encoding the document label
            ' at 560×90. Otherwise it is not set here, and the template's own value applies.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim imageStringBarCode As String
                imageStringBarCode = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IMG_BARCODE", imageStringBarCode, True))
            End If

            ' All parameters are applied in one call after the list is complete. A name missing
            ' from the template raises an error here, which the Catch turns into False.
            myReport.SetParameters(parameters)

            Return True

        Catch ex As Exception
            ' The inner exception's message is preferred, because report-processing errors often
            ' wrap the real cause.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A shorter variant of the issue note whose template depends only on bOnlyKolicine, not on
    ''' warehouse type or SDS rows. Its data sources and parameters match the full version except
    ''' that HIDE_IZDATNICA_NC is never sent.
    ''' </summary>
    Public Function RM_ISPIS_IZDATNICA_SHORT(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, oDocument As RM_Document, Optional bOnlyKolicine As Boolean = False) As Boolean
        Try
            Dim sReportName As String
            ' True selects the quantities-only template. The default False always uses the MAT
            ' template, even for a non-material warehouse.
            If bOnlyKolicine Then
                sReportName = "ELTAREN.rpt_RM_IzdatnicaKolicine.rdlc"
            Else
                sReportName = "ELTAREN.rpt_RM_Izdatnica_MAT.rdlc"
            End If

            myReport.ReportEmbeddedResource = sReportName
            If sReportName = "" Then MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) : Return False

            ' As in the full version, old data sources are cleared so that the names below are
            ' bound only once.
            myReport.DataSources.Clear()

            Dim rds As Microsoft.Reporting.WinForms.ReportDataSource

            'DATASOURCE = STAVKE
            rds = New Microsoft.Reporting.WinForms.ReportDataSource
            ' The item rows are wrapped in a new DataView over dtStavke, with no filter or sort
            ' applied.
            rds.Name = "dtList"
            Dim dv As New DataView(oDocument.dtStavke)
            rds.Value = dv
            myReport.DataSources.Add(rds)

            'DATASOURCE = ZAGLAVLJE
            rds = New Microsoft.Reporting.WinForms.ReportDataSource
            rds.Name = "dtZaglavlje"
            rds.Value = oDocument.dtZaglavlje
            myReport.DataSources.Add(rds)

            'Parametri
            Dim parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            Dim sPartnerData As String = ""
            ' The partner block and DisplayName follow the same rules as the full version: no
            ' company means an empty block and a label-only name.
            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = "IZDATNICA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                sPartnerData = ""
            Else
                myReport.DisplayName = "IZDATNICA_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME
                Dim oPartner As BASE_Company = New BASE_Company(oDocument.COMPANY_ID, "")
                sPartnerData = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oPartner, Nothing, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' Contact details are merged exactly as in the full version, replacing the block when
            ' there is no company and appending contact lines otherwise.
            If Not oDocument.CONTACT_ID.Equals(New Guid) Then
                Dim oContact As New BASE_Contact(oDocument.CONTACT_ID)
                If oDocument.COMPANY_ID = 0 Then
                    Dim sTownZip As String = ""
                    sPartnerData = oDocument.CONTACT_NAME
                    If oContact.Street <> "" Then sPartnerData &= vbNewLine & oContact.Street
                    If oContact.Town = "" Then sTownZip = "" Else sTownZip = oContact.Town
                    If oContact.ZIP = "" Then
                        sPartnerData &= vbNewLine & sTownZip
                    Else
                        sPartnerData &= vbNewLine & sTownZip & ", " & oContact.ZIP
                    End If
                    If oContact.OIB <> "" Then sPartnerData &= vbNewLine & "OIB: " & oContact.OIB
                Else
                    sPartnerData &= vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If oContact.PhoneWork <> "" Then sPartnerData &= vbNewLine & "Telefon: " & oContact.PhoneWork
                    If oContact.FAX <> "" Then sPartnerData &= vbNewLine & "FAX: " & oContact.FAX
                End If
            End If
            Dim sSluzbaEmail As String = G_Postavke_DB.OFFER_DESCRIPTION

            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PARTNER", sPartnerData, True))

            Dim sCompanyName As String = G_Postavke_DB.COMPANY.CompanyName 'firma
            Dim sCompanyDescB1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCompanyDescB2 As String = G_Postavke_DB.COMPANY_DATA_B2

            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY", sCompanyName, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B1", sCompanyDescB1, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B2", sCompanyDescB2, True))

            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT, True), True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SKLADISTE", oDocument.SKLADISTE_NAME, True))

            ' The note is built with a Trim after each step, so optional work order and
            ' cost-centre lines never leave a blank first line.
            Dim sNapomena As String = ""
            If oDocument.WO_ID > 0 Then
                sNapomena &= vbNewLine & "Radni nalog: " & oDocument.WO_LABEL
                sNapomena = sNapomena.Trim
            End If
            If oDocument.MJESTO_TROSKA_ID > 0 Then
                sNapomena &= vbNewLine & "Mjesto troška: " & oDocument.MJESTO_TROSKA_NAZIV
                sNapomena = sNapomena.Trim
            End If
            sNapomena &= vbNewLine & oDocument.DESCRIPTION
            sNapomena = sNapomena.Trim
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("NAPOMENA", sNapomena.Trim, True))

            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            If IspisSifraOnSkladisniDokument() Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", False, True))
            End If

            ' The logo is Base64 text, or empty when no bytes exist or logo printing is disabled.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageString As String
                imageString = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)

                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", imageString, True))
            End If

            ' Header colour 0 means Gainsboro. Other values are converted from packed ARGB to HTML
            ' colour text.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' These flags come from local settings, while the logo, colour and barcode switches
            ' come from the database settings.
            If G_Postavke_LOCAL.RM_SHOW_KOLICINA_SUM Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_KOLICINA_SUM", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_KOLICINA_SUM", False, True))
            End If

            If G_Postavke_LOCAL.RM_SHOW_OZNAKA_DOBAVLJACA Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_OZNAKA_DOBAVLJACA", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_OZNAKA_DOBAVLJACA", False, True))
            End If

            ' The barcode parameter appears only when enabled, so the template must cope without
            ' it.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim imageStringBarCode As String
                imageStringBarCode = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IMG_BARCODE", imageStringBarCode, True))
            End If

            ' The whole list is applied at once. Any unknown parameter name makes the call throw
            ' and the function return False.
            myReport.SetParameters(parameters)

            Return True

        Catch ex As Exception
            ' On failure the user sees the innermost available message and the caller receives
            ' False.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


End Class
