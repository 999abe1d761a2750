' Two functions prepare a caller-supplied LocalReport for printing: one for an offer printed as a
' pickup confirmation, and one for a document moving stock between two warehouses. Each follows
' the same order. It sets the embedded RDLC resource, clears the old data sources and binds new
' ones, and builds a recipient text block from the company and/or contact. It then gathers
' parameters from G_Postavke_DB and G_Postavke_LOCAL and applies them in one SetParameters call.
' True means the report is ready to render. Any exception is shown in a message box and gives
' False.
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports DRATATO
Partial Public Class frm_Report
    Inherits Form

#Region "ROBA_PONUDA_POTVRDA_PREUZIMANJA"


    ''' <summary>
    ''' The pickup confirmation reuses the offer's article table. bIsEuro switches to the English
    ''' payment text, the euro description and the exchange-rate dialog. False is returned if the
    ''' rate dialog is cancelled or anything throws. The resource and data sources are already
    ''' replaced by then, but no parameters have been applied.
    ''' </summary>
    Public Function FIN_ISPIS_Ponuda_PotvrdaPreuzimanja(ByRef myReport As LocalReport, ByVal oPonuda As FIN_Offer, Optional bIsEuro As Boolean = False) As Boolean
        Try

            Dim strReportResource As String = "ELTAREN.PONUDA_POTVRDA_PREUZIMANJA.rdlc"

            myReport.ReportEmbeddedResource = strReportResource

            If strReportResource = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If


            Dim reportDataSource1 As New ReportDataSource

            'ovo mora ostati artikli zato morale isti dataset koristit.
            reportDataSource1.Name = "ARTIKLI"
            Dim objDV As New DataView(oPonuda.dtArticals)
            reportDataSource1.Value = objDV
            ' Clearing first stops data sources from an earlier print through the same LocalReport
            ' instance from staying bound. The name given to each source must match a dataset name
            ' declared in the RDLC.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)

            reportDataSource1 = New ReportDataSource
            ' The settings table is bound as its own dataset so the template can read company-wide
            ' settings directly.
            reportDataSource1.Name = "dtPostavke"
            reportDataSource1.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(reportDataSource1)

            Dim param As New List(Of ReportParameter)()

            Dim myPrimalac As String = ""

            Dim strPARTNER_NAZIV As String = ""
            Dim strPARTNER_ADR As String = ""
            Dim strPARTNER_NBR As String = ""

            Dim strOFFER_DESCRIPTION As String = ""


            ' COMPANY_ID 0 means the offer has no company, so the recipient block starts empty.
            ' DisplayName becomes the report's default export file name. For example, label "15/3"
            ' gives "Ponuda_15_3", with "_" and the company name added when a company is set.
            If oPonuda.COMPANY_ID = 0 Then
                myReport.DisplayName = "Ponuda_" & oPonuda.OFFER_LABEL.Replace("/", "_")
                'primalac blejsanje
                myPrimalac = ""

            Else
                myReport.DisplayName = "Ponuda_" & oPonuda.OFFER_LABEL.Replace("/", "_") & "_" & oPonuda.COMPANY_NAME

                'primalac tvrtka

                Dim oPrimalac As New BASE_Company(oPonuda.COMPANY_ID, "")
                ' For a company recipient, the whole address block comes from
                ' CreateCompanyDetailPrint. bIsEuro is passed on to it.
                myPrimalac = CreateCompanyDetailPrint(False, oPrimalac, Nothing, bIsEuro)
            End If

            ' The name is cleaned only after both branches have set it, so the company name
            ' appended above is covered as well.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' The block is skipped when CONTACT_ID equals its type's default value. Without a
            ' company, the contact's own address block replaces the empty recipient. With a
            ' company, the contact name, phone and fax are appended below the company block.
            If oPonuda.CONTACT_ID <> Nothing Then
                '===============================================
                'kontakt ima samo ako nije tvtka
                'dodati oznaku u konekt osoba
                Dim oKupac As New BASE_Contact(oPonuda.CONTACT_ID)

                If oPonuda.COMPANY_ID = 0 Then
                    Dim tempBLN As String = ""
                    myPrimalac = oPonuda.CONTACT_NAME

                    If oKupac.Street <> "" Then myPrimalac = myPrimalac & vbNewLine & oKupac.Street

                    If oKupac.Town = "" Then
                        tempBLN = ""
                    Else
                        tempBLN = oKupac.Town
                    End If

                    ' A town with a ZIP gives "Town, 10000" on one line. If both are empty, an
                    ' empty line is still appended.
                    If oKupac.ZIP = "" Then
                        myPrimalac = myPrimalac & vbNewLine & tempBLN
                    Else
                        myPrimalac = myPrimalac & vbNewLine & tempBLN & ", " & oKupac.ZIP
                    End If

                    If oKupac.OIB <> "" Then myPrimalac = myPrimalac & vbNewLine & "OIB: " & oKupac.OIB

                Else
                    myPrimalac = myPrimalac & vbNewLine & "Kontakt osoba: " & oPonuda.CONTACT_NAME
                    If oKupac.PhoneWork <> "" Then myPrimalac = myPrimalac & vbNewLine & "Telefon: " & oKupac.PhoneWork
                    If oKupac.FAX <> "" Then myPrimalac = myPrimalac & vbNewLine & "FAX: " & oKupac.FAX
                End If

            End If


            strOFFER_DESCRIPTION = G_Postavke_DB.OFFER_DESCRIPTION

            param.Add(New ReportParameter("BUYER", myPrimalac, True))

            'dodatna ponuda
            strPARTNER_NAZIV = G_Postavke_DB.COMPANY.CompanyName
            strPARTNER_ADR = G_Postavke_DB.COMPANY_DATA_B1
            strPARTNER_NBR = G_Postavke_DB.COMPANY_DATA_B2

            param.Add(New ReportParameter("COMPANY", strPARTNER_NAZIV, True))
            param.Add(New ReportParameter("COMPANY_DATA_B1", strPARTNER_ADR, True))
            param.Add(New ReportParameter("COMPANY_DATA_B2", strPARTNER_NBR, True))

            ' The EUR description is used only when printing in euro and the setting is non-empty;
            ' otherwise the domestic description is used. VB's And evaluates both operands.
            If bIsEuro = True And G_Postavke_DB.FIN_OFFER_DESCRIPTION_EUR <> "" Then
                param.Add(New ReportParameter("OFFER_DESC_STATIC", G_Postavke_DB.FIN_OFFER_DESCRIPTION_EUR, True))
            Else
                param.Add(New ReportParameter("OFFER_DESC_STATIC", G_Postavke_DB.OFFER_DESCRIPTION, True))
            End If

            'ispis poziv na broj kod stupnje naplate
            If G_Postavke_LOCAL.FIN_PRINT_POZIV_NA_BROJ = True Then
                If bIsEuro = True Then
                    ' The regex turns every character except digits and hyphens into a space. For
                    ' example, label "15/3-1" becomes "15 3-1", which is appended after "00  " on
                    ' a new line below the offer description.
                    Dim currDesk As String = "When paying, please quote the reference number 00  " & Regex.Replace(oPonuda.OFFER_LABEL, "[^\d\-]", " ")
                    param.Add(New ReportParameter("OFFER_DESCRIPTION", oPonuda.DESCRIPTION & vbCrLf & currDesk, True))
                Else
                    Dim currDesk As String = "Prilikom plaćanja molimo pozovite se na broj 00  " & Regex.Replace(oPonuda.OFFER_LABEL, "[^\d\-]", " ")
                    param.Add(New ReportParameter("OFFER_DESCRIPTION", oPonuda.DESCRIPTION & vbCrLf & currDesk, True))
                End If

            Else
                param.Add(New ReportParameter("OFFER_DESCRIPTION", oPonuda.DESCRIPTION, True))
            End If


            ' ReportParameter values are strings, so VB turns 1/0 into "1"/"0" here. The transfer
            ' method passes True/False instead, which become "True"/"False". Each template has to
            ' read its own form.
            If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                param.Add(New ReportParameter("PRINT_SIFRA", 1, True))
            Else
                param.Add(New ReportParameter("PRINT_SIFRA", 0, True))
            End If


            param.Add(New ReportParameter("PONUDA_BROJ", oPonuda.OFFER_LABEL, True))
            param.Add(New ReportParameter("PONUDA_DATUM", DateToString(oPonuda.DATE_DOCUMENT, False), True))

            ' The creator's short label is preferred and the full USER_CREATED is the fallback
            ' when the label is blank. When the setting is off, a " - " placeholder is printed
            ' instead.
            If G_Postavke_DB.FIN_PRINT_OFFER_USER_CREATED = True Then
                If oPonuda.USER_CREATED_OZNAKA.Trim <> "" Then
                    param.Add(New ReportParameter("PONUDA_SASTAVIO", oPonuda.USER_CREATED_OZNAKA, True))
                Else
                    param.Add(New ReportParameter("PONUDA_SASTAVIO", oPonuda.USER_CREATED, True))
                End If


            Else
                param.Add(New ReportParameter("PONUDA_SASTAVIO", " - ", True))

            End If

            param.Add(New ReportParameter("PONUDA_DATUM_VALJANOST", DateToString(oPonuda.DATE_VALID, False), True))


            ' Report parameters only carry text, so the logo bytes travel as a Base64 string. An
            ' empty string covers both a missing logo and logo printing being turned off. Or
            ' evaluates both sides even when the logo is Nothing.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                param.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim strBase64LogoName As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                param.Add(New ReportParameter("COMPANY_LOGO", strBase64LogoName, True))
            End If

            ' 0 counts as "no colour chosen" and falls back to Gainsboro. Any other value is taken
            ' as ARGB and turned into an HTML colour without alpha. For example, &HFF336699 gives
            ' "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                param.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                param.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ' IS_IN_PDV is False only when the company is outside VAT and the offer's PDV is 0.
            ' Every other combination prints as in VAT.
            If G_Postavke_DB.FIN_IS_IN_PDV = False And oPonuda.PDV = 0 Then
                param.Add(New ReportParameter("IS_IN_PDV", False, True))
            Else
                param.Add(New ReportParameter("IS_IN_PDV", True, True))
            End If


            ' These numeric values are converted to strings implicitly, so their format follows
            ' the current culture.
            param.Add(New ReportParameter("OFF_PP_PERCENTAGE", oPonuda.PP_PERCENTAGE, True))
            param.Add(New ReportParameter("OFF_PP_OSNOVICA", oPonuda.PP_OSNOVICA, True))
            param.Add(New ReportParameter("OFF_PP_IZNOS", oPonuda.PP_IZNOS, True))


            param.Add(New ReportParameter("DESCRIPTION_FONT_SIZE", G_Postavke_DB.FIN_DESC_FONT_SIZE, True))

            ' IMG_BARCODE is added only when barcode printing is on. Otherwise the template's own
            ' default for that parameter applies. The offer barcode is 70 high, and the transfer
            ' barcode is 90.
            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim strEmpty As String = GetBarCodeImageString(oPonuda.OFFER_LABEL, 560, 70, False)
                param.Add(New ReportParameter("IMG_BARCODE", strEmpty, True))
            End If


            'ako je eur onda ispitati tecaj i kada je unesen...
            If bIsEuro = True Then
                'Unjeti tecaj
                Using oTecaj As New frm_BASE_ValutaDate(oPonuda.DATE_DOCUMENT, oPonuda.OFF_EUR_TECAJ)
                    ' The dialog opens with the document date and the rate already stored on the
                    ' offer. Using disposes the form on every path, including the early Return.
                    If oTecaj.ShowDialog = DialogResult.OK Then
                        param.Add(New ReportParameter("EUR_TECAJ", oTecaj.CHOSED_VALUE, True))
                        ' The rate is saved back only when it differs from the stored one. A failed
                        ' save aborts the print and its error is shown.
                        If oPonuda.OFF_EUR_TECAJ <> oTecaj.CHOSED_VALUE Then
                            oPonuda.OFF_EUR_TECAJ = oTecaj.CHOSED_VALUE
                            oPonuda.UpdateTecaj()
                        End If
                    Else
                        Return False
                    End If
                End Using

            End If

            ' All parameters are applied in one call at the end. Every name added above must be
            ' declared in the template.
            myReport.SetParameters(param)
            Return True

        Catch ex As Exception
            ' The inner exception's message is shown when there is one; otherwise the exception's
            ' own message is shown.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


#End Region
#Region "RM_FUNCTIONS"
    ''' <summary>
    ''' Fills myReport for a transfer between SKLADISTE_ID (outgoing) and SKLADISTE_ID_2 (incoming).
    ''' Unlike the offer, only the item table is bound and no dialog is shown. It returns True when
    ''' ready and False on any exception.
    ''' </summary>
    Public Function RM_ISPIS_MEDJUSKLADISNICA(ByRef myReport As LocalReport, ByVal oDocument As RM_Document) As Boolean
        Try


            Dim strReportResource As String = ""
            ' The results are held as Integer, and in the comparison below True converts to -1.
            ' The barcode layout "_BC" is chosen only when both values are -1. Any other pair
            ' selects the plain layout.
            Dim skladisteMaterialno_1 As Integer = IsSkladisteMaterijalno_BySklad_ID(oDocument.SKLADISTE_ID)
            Dim skladisteMaterialno_2 As Integer = IsSkladisteMaterijalno_BySklad_ID(oDocument.SKLADISTE_ID_2)


            If skladisteMaterialno_1 = True And skladisteMaterialno_2 = True Then
                strReportResource = "ELTAREN.rpt_RM_MedSklad_BC.rdlc"
            Else
                strReportResource = "ELTAREN.rpt_RM_MedSklad.rdlc"
            End If


            myReport.ReportEmbeddedResource = strReportResource

            If strReportResource = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim reportDataSource1 As New ReportDataSource

            'ovo mora ostati artikli zato morale isti dataset koristit.
            reportDataSource1.Name = "STAVKE"
            ' The items are bound under "STAVKE". This template gets no settings dataset, so any
            ' company data it needs must arrive through parameters.
            Dim objDV As New DataView(oDocument.dtStavke)
            reportDataSource1.Value = objDV
            myReport.DataSources.Clear()
            myReport.DataSources.Add(reportDataSource1)


            Dim param As New List(Of ReportParameter)()

            Dim strPARTNER_NAZIV As String = ""
            Dim strPARTNER_ADR As String = ""
            Dim strPARTNER_NBR As String = ""

            Dim strNOTE As String = ""


            Dim myPrimalac As String = ""

            If oDocument.COMPANY_ID = 0 Then
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_")
                'primalac blejsanje
                myPrimalac = ""

            Else
                myReport.DisplayName = oDocument.DOCUMENT_NAME & "_" & oDocument.DOC_ZAGLAVLJE_LABEL.Replace("/", "_") & "_" & oDocument.COMPANY_NAME

                'primalac tvrtka

                Dim oPrimalac As New BASE_Company(oDocument.COMPANY_ID, "")
                ' Euro is always False here, so the company block uses the domestic form.
                myPrimalac = CreateCompanyDetailPrint(False, oPrimalac, Nothing, False)
            End If

            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' Same recipient rules as the offer. A contact without a company gets a full address
            ' block, and a contact with a company adds name, phone and fax lines.
            If oDocument.CONTACT_ID <> Nothing Then
                '===============================================
                'kontakt ima samo ako nije tvtka
                'dodati oznaku u konekt osoba
                Dim oKupac As New BASE_Contact(oDocument.CONTACT_ID)

                If oDocument.COMPANY_ID = 0 Then
                    Dim tempBLN As String = ""
                    myPrimalac = oDocument.CONTACT_NAME

                    If oKupac.Street <> "" Then myPrimalac = myPrimalac & vbNewLine & oKupac.Street

                    If oKupac.Town = "" Then
                        tempBLN = ""
                    Else
                        tempBLN = oKupac.Town
                    End If

                    If oKupac.ZIP = "" Then
                        myPrimalac = myPrimalac & vbNewLine & tempBLN
                    Else
                        myPrimalac = myPrimalac & vbNewLine & tempBLN & ", " & oKupac.ZIP
                    End If

                    If oKupac.OIB <> "" Then myPrimalac = myPrimalac & vbNewLine & "OIB: " & oKupac.OIB

                Else
                    myPrimalac = myPrimalac & vbNewLine & "Kontakt osoba: " & oDocument.CONTACT_NAME
                    If oKupac.PhoneWork <> "" Then myPrimalac = myPrimalac & vbNewLine & "Telefon: " & oKupac.PhoneWork
                    If oKupac.FAX <> "" Then myPrimalac = myPrimalac & vbNewLine & "FAX: " & oKupac.FAX
                End If

            End If


            strNOTE = G_Postavke_DB.OFFER_DESCRIPTION

            param.Add(New ReportParameter("PARTNER", myPrimalac, True))

            'dodatna ponuda
            strPARTNER_NAZIV = G_Postavke_DB.COMPANY.CompanyName
            strPARTNER_ADR = G_Postavke_DB.COMPANY_DATA_B1
            strPARTNER_NBR = G_Postavke_DB.COMPANY_DATA_B2

            param.Add(New ReportParameter("COMPANY", strPARTNER_NAZIV, True))
            param.Add(New ReportParameter("COMPANY_DATA_B1", strPARTNER_ADR, True))
            param.Add(New ReportParameter("COMPANY_DATA_B2", strPARTNER_NBR, True))

            param.Add(New ReportParameter("DOCUMENT_NOTE", oDocument.DESCRIPTION, True))

            'dodati podatke o dokumentu
            param.Add(New ReportParameter("DOCUMENT_PARTMER_NUMBER", oDocument.PARTNER_DOCUMENT_NAZIV, True))
            param.Add(New ReportParameter("DOCUMENT_PARTNER_DATE", DateToString(oDocument.DATE_PARTNER_DOCUMENT, False), True))


            param.Add(New ReportParameter("DOCUMENT_DATE", DateToString(oDocument.DATE_DOCUMENT, True), True))
            param.Add(New ReportParameter("DOCUMENT_LABEL", oDocument.DOC_ZAGLAVLJE_LABEL, True))
            ' SKLADISTE_NAME fills the outgoing-warehouse parameter and SKLADISTE_NAME_2 fills the
            ' incoming one. Swapping them would swap the labels on the printout.
            param.Add(New ReportParameter("SKLADISTE_IZLAZ", oDocument.SKLADISTE_NAME, True))
            param.Add(New ReportParameter("SKLADISTE_ULAZ", oDocument.SKLADISTE_NAME_2, True))

            param.Add(New ReportParameter("DOCUMENT_TYPE", oDocument.DOCUMENT_NAME, True))

            ' Whether codes print on warehouse documents comes from IspisSifraOnSkladisniDokument,
            ' not from SET_SIFRA_ISPIS, which the offer uses.
            If IspisSifraOnSkladisniDokument() = True Then
                param.Add(New ReportParameter("PRINT_SIFRA", True, True))
            Else
                param.Add(New ReportParameter("PRINT_SIFRA", False, True))
            End If

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                param.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim strBase64LogoName As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                param.Add(New ReportParameter("COMPANY_LOGO", strBase64LogoName, True))
            End If

            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                param.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))
            Else
                param.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            ' The quantity total is shown based on the local setting, not the database-wide one.
            If G_Postavke_LOCAL.RM_SHOW_KOLICINA_SUM Then
                param.Add(New ReportParameter("SHOW_KOLICINA_SUM", True, True))
            Else
                param.Add(New ReportParameter("SHOW_KOLICINA_SUM", False, True))
            End If

            If G_Postavke_DB.FIN_PRINT_BARCODE Then
                Dim strEmpty As String = GetBarCodeImageString(oDocument.DOC_ZAGLAVLJE_LABEL, 560, 90, False)
                param.Add(New ReportParameter("IMG_BARCODE", strEmpty, True))
            End If


            ' Parameters are applied only after every value above has been built, so an exception
            ' in any earlier step leaves none of them set.
            myReport.SetParameters(param)
            Return True

        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region
End Class
