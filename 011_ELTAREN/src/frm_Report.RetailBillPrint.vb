' Prepares a report viewer's local report for printing a retail bill or a cash payout slip, and
' looks up the EUR rate from the currency table. Each print method returns True when the report is
' ready and False when the user declines or an error has been shown. FIN_ISPIS_Racun_MP chooses a
' template, binds the bill's tables and the shared settings table, builds header, buyer, detail,
' image, fiscal and exchange-rate parameters, and then sets them all at once. BLG_IsplatnicaIspis
' follows the same pattern for a transaction with one data source. Both print methods read the
' global settings objects G_Postavke_DB and G_Postavke_LOCAL, and both catch any exception, show
' it in a message box and return False.
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports Infragistics.Win.UltraWinToolbars
Imports Microsoft.Reporting.WinForms
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Configures the passed report in place; the caller renders it. The result variable is set to
    ''' True up front, so reaching the end of the Try block reports success. Every early exit
    ''' returns False, except the hand-off to FIN_ISPIS_Racun, whose result is passed back
    ''' unchanged.
    ''' </summary>
    Public Function FIN_ISPIS_Racun_MP(ByRef myReport As LocalReport, oBill As FIN_Bill, Optional bIsEuro As Boolean = False, Optional bSkipTecajAskIfExists As Boolean = False) As Boolean
        Dim myCompany As BASE_Company

        Dim myParameters As New List(Of ReportParameter)


        FIN_ISPIS_Racun_MP = True

        Try


            ' Bills with type id 11 that are not PP marža bills are printed by FIN_ISPIS_Racun
            ' instead. Because And does not short-circuit, both properties are read even when the
            ' first test fails.
            If oBill.BILL_TYPE_ID = 11 And oBill.BL_IS_PP_MARZA = False Then Return FIN_ISPIS_Racun(myReport, oBill, False, False, False)

            Dim strReportPath As String = ""

            ' The template is chosen in this order. The euro flag wins and uses its embedded
            ' template. Next, a non-blank TEMPLATE_BILL_MP is used as a file path. Otherwise the
            ' embedded default is used.
            If bIsEuro = True Then

                strReportPath = "ELTAREN.BILL_EUR_MP.rdlc"

                myReport.ReportEmbeddedResource = strReportPath

            Else

                If G_Postavke_LOCAL.TEMPLATE_BILL_MP IsNot Nothing AndAlso G_Postavke_LOCAL.TEMPLATE_BILL_MP.Trim() <> "" Then

                    strReportPath = G_Postavke_LOCAL.TEMPLATE_BILL_MP.Trim

                    Me.rptViewer.ProcessingMode = ProcessingMode.Local
                    myReport.ReportPath = strReportPath
                    ' The embedded resource name is cleared so that the file path set just above
                    ' is the definition the report uses.
                    myReport.ReportEmbeddedResource = ""
                    ' This setting is made on the viewer's own LocalReport, not on the myReport
                    ' parameter.
                    Me.rptViewer.LocalReport.EnableExternalImages = True

                Else


                    strReportPath = "ELTAREN.BILL_MP.rdlc"
                    myReport.ReportEmbeddedResource = strReportPath
                End If
            End If


            If strReportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Clearing first removes data sources left bound by an earlier print on the same
            ' report. Each Name must match a dataset name in the template.
            myReport.DataSources.Clear()

            Dim rpDataSource As ReportDataSource = New ReportDataSource

            rpDataSource.Name = "ARTIKLI"
            rpDataSource.Value = oBill.dtArticals
            myReport.DataSources.Add(rpDataSource)

            rpDataSource = New ReportDataSource
            rpDataSource.Name = "AVANSI"
            rpDataSource.Value = oBill.dtAVANSI
            myReport.DataSources.Add(rpDataSource)

            rpDataSource = New ReportDataSource
            rpDataSource.Name = "ZAGLAVLJE"
            rpDataSource.Value = oBill.dtZaglavlje
            myReport.DataSources.Add(rpDataSource)

            rpDataSource = New ReportDataSource
            rpDataSource.Name = "AMBALAZA"
            rpDataSource.Value = oBill.dtAmbalaza
            myReport.DataSources.Add(rpDataSource)

            rpDataSource = New ReportDataSource
            rpDataSource.Name = "dtPostavkeRacun"
            rpDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rpDataSource)

            rpDataSource = New ReportDataSource
            rpDataSource.Name = "dtTaxes"

            ' The tax recap is recalculated before PDV_DTable is read, so the table bound to
            ' dtTaxes reflects the bill's current lines.
            oBill.RekapitulacijaPoreza_RecalculateAll(True)

            rpDataSource.Value = oBill.PDV_DTable
            myReport.DataSources.Add(rpDataSource)

            Dim StrCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim strData1 As String = G_Postavke_DB.COMPANY_DATA_B1
            ' The branch address is added only when the setting is on and the bill has a street.
            ' Example: B1 "X", no PP_NAZIV, street "Ilica 1" and settlement "Zagreb" give "X", a
            ' line break, then "Poslovnica: Ilica 1, Zagreb".
            If G_Postavke_DB.FIN_PODRUZNICA_PRINT = True And oBill.PP_ADR_ULICA <> "" Then

                If oBill.PP_NAZIV = "" Then
                    strData1 = strData1 + vbCrLf + "Poslovnica: "
                    strData1 = strData1 & oBill.PP_ADR_ULICA & ", " & oBill.PP_ADR_NASELJE
                Else
                    strData1 = strData1 & vbCrLf & oBill.PP_NAZIV & ", " & oBill.PP_ADR_ULICA & ", " & oBill.PP_ADR_NASELJE
                End If
            End If
            Dim strData2 As String = G_Postavke_DB.COMPANY_DATA_B2

            myParameters.Add(New ReportParameter("COMPANY", StrCOMPANY, True))
            myParameters.Add(New ReportParameter("COMPANY_DATA_B1", strData1, True))
            myParameters.Add(New ReportParameter("COMPANY_DATA_B2", strData2, True))
            ' The integers 1 and 0 are passed where ReportParameter expects a string, so VB
            ' converts them implicitly to "1" and "0". The same applies to the Boolean and numeric
            ' values passed below, which are formatted with the current culture.
            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                myParameters.Add(New ReportParameter("PRINT_SIFRA", 1, True))
            Else
                myParameters.Add(New ReportParameter("PRINT_SIFRA", 0, True))
            End If

            Dim strContactCopmanyDetail As String = ""

            ' If the bill's company has a head company, the loaded company is kept as HeadCompany
            ' and the head becomes the buyer. Both are then handed to CreateCompanyDetailPrint.
            myCompany = New BASE_Company(oBill.COMPANY_ID, "")

            Dim HeadCompany As BASE_Company = Nothing
            If myCompany.HEAD_COMPANY_ID > 0 Then
                HeadCompany = myCompany
                myCompany = New BASE_Company(myCompany.HEAD_COMPANY_ID, "")
            End If

            ' A Company_ID of 0 means the bill has no company. In that case the report name uses
            ' the contact, and the buyer block starts empty.
            If myCompany.Company_ID = 0 Then
                If oBill.CONTACT_NAME <> "" Then
                    ' Example: BROJRACUNA "12/1/1" with contact "Kupac" gives "RN_12_1_1_Kupac".
                    myReport.DisplayName = "RN_" + oBill.BROJRACUNA.Replace("/", "_") & "_" & oBill.CONTACT_NAME
                Else
                    myReport.DisplayName = "RN_" + oBill.BROJRACUNA.Replace("/", "_")
                End If

                strContactCopmanyDetail = ""
            Else
                myReport.DisplayName = "RN_" + oBill.BROJRACUNA.Replace("/", "_") & "_" & myCompany.CompanyName

                ' Only Nothing triggers these prompts; an empty string does not. Answering No
                ' aborts with False, and answering Yes continues printing.
                If myCompany.OIB Is Nothing Then
                    If MessageBox.Show("Nije unesen OIB! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If

                If myCompany.ADDRES_STREET Is Nothing Then
                    If MessageBox.Show("Nije unesea adresa firme! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
                strContactCopmanyDetail = CreateCompanyDetailPrint(False, myCompany, HeadCompany, False)
            End If

            ' The report viewer offers DisplayName as the default file name on export, so
            ' characters that are illegal in file names (for example from company or contact
            ' names) are removed here.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL = True Then

                If oBill.CONTACT_NAME <> "" Then
                    ' Without a company, the contact block is built from the contact id using the
                    ' local phone and OIB flags. With a company, only the contact name is
                    ' appended. Trim removes the leading line break when the company part was
                    ' empty.
                    If oBill.COMPANY_ID = 0 Then
                        strContactCopmanyDetail = strContactCopmanyDetail & vbCrLf & CreateBillContactDetailPrint(G_Postavke_LOCAL.FIN_PRINT_CONTACT_PHONE, G_Postavke_LOCAL.FIN_PRINT_CONTACT_OIB, oBill.CONTACT_ID)
                        strContactCopmanyDetail = strContactCopmanyDetail.Trim

                    Else
                        strContactCopmanyDetail = strContactCopmanyDetail & vbCrLf & oBill.CONTACT_NAME
                        strContactCopmanyDetail = strContactCopmanyDetail.Trim
                    End If
                End If
            End If

            ' BILL_DETAIL is one text block with lines in a fixed order. It holds an optional
            ' location with the document date, then the due date, the delivery date, the user mark
            ' or name, and the payment type.
            Dim strDetail As String = ""
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_LOCATION Then
                strDetail = strDetail & G_POSLOVNI_PROSTOR_MP.v_adresa_naselje & ", " & DateToString(oBill.DATE_DOCUMENT, True) & vbCrLf
            Else
                strDetail = strDetail & DateToString(oBill.DATE_DOCUMENT, True) & vbCrLf
            End If
            strDetail = strDetail & DateToString(oBill.DATE_VALUTA, False) & vbCrLf
            strDetail = strDetail & DateToString(oBill.DATE_DELIVERED, False) & vbCrLf
            ' A non-blank user mark replaces the user's name on the bill.
            If oBill.USER_FACTURED_OZNAKA.Trim() <> "" Then
                strDetail = strDetail + oBill.USER_FACTURED_OZNAKA
            Else
                strDetail = strDetail & oBill.USER_FACTURED
            End If

            strDetail = strDetail & vbCrLf & oBill.PAYMENT_TYPE

            ' The logo is passed as a Base64 string, and an empty string means no logo. Or
            ' evaluates both conditions.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                myParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageStr As String
                imageStr = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                myParameters.Add(New ReportParameter("COMPANY_LOGO", imageStr, True))
            End If
            ' A value of 0 falls back to Gainsboro. Any other value is read as a 32-bit ARGB
            ' integer, and ToHtml drops the alpha. Example: &HFF336699 becomes "#336699".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                myParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True))

            Else
                myParameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If


            ' IMG_BARCODE is set only for transactional bills when the setting is on; otherwise
            ' the template's own value for it applies. The QR code parameter is always set.
            If G_Postavke_DB.FIN_PRINT_BARCODE And oBill.IS_TRANSAKCIJSKI Then
                Dim Result = Get_2D_BarCodeImageString(oBill.Get_2D_BARCODE_TXT)

                myParameters.Add(New ReportParameter("IMG_BARCODE", Result, True))
            End If

            Dim result2 = Get_QR_CodeImageString(oBill.Get_QR_CODE_TXT)
            myParameters.Add(New ReportParameter("IMG_QR_CODE", result2, True))

            ' This flag is never changed, so SHOW_PAYMENT_TYPE is always passed as True.
            Dim bShowPaymentType As Boolean = True

            ' The euro description is used only when printing in euro and that description is not
            ' empty. Otherwise the standard description is used.
            If (bIsEuro = True Or bIsEuro = True) And G_Postavke_DB.FIN_BILL_DESCRIPTION_EUR <> "" Then
                myParameters.Add(New ReportParameter("BILL_FIX_DESC", G_Postavke_DB.FIN_BILL_DESCRIPTION_EUR, True))
            Else
                myParameters.Add(New ReportParameter("BILL_FIX_DESC", G_Postavke_DB.BILL_DESCRIPTION, True))
            End If


            myParameters.Add(New ReportParameter("SHOW_PAYMENT_TYPE", bShowPaymentType, True))

            myParameters.Add(New ReportParameter("BUYER", strContactCopmanyDetail,
                                                 True))
            myParameters.Add(New ReportParameter("R_number", oBill.BROJRACUNA,
                                                 True))

            myParameters.Add(New ReportParameter("BILL_DETAIL", strDetail, True))
            myParameters.Add(New ReportParameter("RN_VERSION", oBill.BL_VERSION, True))

            If G_Postavke_LOCAL.FIN_IS_KUPAC_POSITION_RIGHT Then
                myParameters.Add(New ReportParameter("RN_BUYER_ALLIGMENT", 1, True))
            Else
                myParameters.Add(New ReportParameter("RN_BUYER_ALLIGMENT", 0, True))
            End If


            ' The payment reference line is appended only when the local setting is on and the
            ' payment's fiscal sign is "T". Its language follows the euro flag.
            If G_Postavke_LOCAL.FIN_PRINT_POZIV_NA_BROJ = True And oBill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                If bIsEuro Then
                    Dim strPAyMessage As String = "When paying, please quote the reference number 00  " & oBill.POZIV_NA_BROJ
                    myParameters.Add(New ReportParameter("BillDesc", oBill.DESCRIPTION & vbCrLf & strPAyMessage, True))
                Else
                    Dim strPAyMessage As String = "Prilikom plaćanja molimo pozovite se na broj 00  " & oBill.POZIV_NA_BROJ
                    myParameters.Add(New ReportParameter("BillDesc", oBill.DESCRIPTION & vbCrLf & strPAyMessage, True))
                End If

            Else
                myParameters.Add(New ReportParameter("BillDesc", oBill.DESCRIPTION, True))
            End If


            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then
                myParameters.Add(New ReportParameter("BILL_TYPE", G_Postavke_DB.BILL_VRSTA_ISPIS, True))
            Else
                myParameters.Add(New ReportParameter("BILL_TYPE", "", True))
            End If

            'PP MARZA nema PDV
            If G_Postavke_DB.FIN_IS_IN_PDV = False And oBill.PDV = 0.0 Or oBill.BL_IS_PP_MARZA = True Then
                ' And binds tighter than Or here. So every PP marža bill gets IS_IN_PDV False, and
                ' so does a zero-PDV bill from a company outside the VAT system.
                myParameters.Add(New ReportParameter("IS_IN_PDV", False, True))
            Else
                myParameters.Add(New ReportParameter("IS_IN_PDV", True, True))
            End If

            myParameters.Add(New ReportParameter("BILL_JIR", oBill.Fisk_fis_jir, True))
            myParameters.Add(New ReportParameter("BILL_ZASTITNI_KOD", oBill.Fisk_zastitni_kod, True))

            myParameters.Add(New ReportParameter("BILL_PARAGON", oBill.Fisk_fis_paragon_broj, True))

            myParameters.Add(New ReportParameter("BL_PP_PERCENTAGE", oBill.PP_PERCENTAGE, True))
            myParameters.Add(New ReportParameter("BL_PP_OSNOVICA", oBill.PP_OSNOVICA, True))
            myParameters.Add(New ReportParameter("BL_PP_IZNOS", oBill.PP_IZNOS, True))

            myParameters.Add(New ReportParameter("SHOW_PREUZEO", G_Postavke_LOCAL.FIN_BILL_PREUZEO_SHOW, True))
            myParameters.Add(New ReportParameter("RACUN_OTPREMNICA_PRINT", G_Postavke_LOCAL.MP_RACUN_OTPREMNICA_PRINT, True))
            myParameters.Add(New ReportParameter("SHOW_PAKIRANJA_IN_BILL", G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, True))
            myParameters.Add(New ReportParameter("FIN_SHOW_BARKOD", False, True))

            If G_Postavke_LOCAL.FIN_BILL_PRINT_COPPY = True Then
                ' When copy marking is enabled, the bill is flagged as a copy unless IsLastBill
                ' reports it as the last bill.
                myParameters.Add(New ReportParameter("SHOW_COPPY", Not IsLastBill(oBill.ID), True))
            Else
                myParameters.Add(New ReportParameter("SHOW_COPPY", False, True))
            End If

            myParameters.Add(New ReportParameter("DESCRIPTION_FONT_SIZE", G_Postavke_DB.FIN_DESC_FONT_SIZE, True))


            If bIsEuro Then

                ' The stored rate is used without asking when the document is locked, or when the
                ' caller asked to skip and a rate above 0 is stored. Or does not short-circuit, so
                ' IsDodumentLocked is always called.
                If IsDodumentLocked(oBill, False) Or (bSkipTecajAskIfExists = True And oBill.BL_EUR_TECAJ > 0.0) Then
                    myParameters.Add(New ReportParameter("EUR_TECAJ", oBill.BL_EUR_TECAJ, True))

                Else

                    ' The dialog opens with the document date and the stored rate. Cancelling it
                    ' aborts the print with False, and EUR_TECAJ is then never set.
                    Using myDialog As New frm_BASE_ValutaDate(oBill.DATE_DOCUMENT, oBill.BL_EUR_TECAJ)

                        If myDialog.ShowDialog = DialogResult.OK Then

                            myParameters.Add(New ReportParameter("EUR_TECAJ", myDialog.CHOSED_VALUE, True))
                            ' Only a changed rate is written back. A failure while storing it stops
                            ' the print, and its error is shown.
                            If oBill.BL_EUR_TECAJ <> myDialog.CHOSED_VALUE Then
                                oBill.BL_EUR_TECAJ = myDialog.CHOSED_VALUE
                                oBill.UpdateTecaj()

                            End If
                        Else
                            Return False
                        End If
                    End Using

                End If

            End If
            ' All parameters are applied in one call. A name that the template does not define
            ' makes SetParameters throw, and the catch below reports it.
            myReport.SetParameters(myParameters)


        Catch ex As Exception
            ' The inner exception's message is preferred because it usually carries the underlying
            ' cause.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the currency table on first use, then returns VAL_TECAJ from the first row named
    ''' "EUR". With no match, or on any exception (which is swallowed), the default 0 is returned.
    ''' Without an As clause the function returns Object holding a Double.
    ''' </summary>
    Public Function GetEurTecaj()

        Dim dTecaj As Double

        Try


            If G_Valute Is Nothing Then
                GetAllValutes()
            End If

            For i = 0 To G_Valute.Rows.Count - 1

                If GetValue(G_Valute.Rows(i), "VAL_NAZIV") = "EUR" Then

                    dTecaj = GetValue(G_Valute.Rows(i), "VAL_TECAJ")
                    Exit For

                End If
            Next

        Catch ex As Exception

        End Try

        Return dTecaj
    End Function

    ''' <summary>
    ''' Fills the report for a payout slip from a fixed embedded template. Unlike the bill method,
    ''' it sets parameters before binding its only data source, the settings table named
    ''' "dtPostavke".
    ''' </summary>
    Public Function BLG_IsplatnicaIspis(ByRef myReport As LocalReport, oTransaction As FIN_Transaction) As Boolean
        Try

            Dim strReportPath As String = "ELTAREN.rpt_BLAG_Isplatnica.rdlc"

            myReport.ReportEmbeddedResource = strReportPath

            If strReportPath = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            myReport.DisplayName = "ISPLATNICA_" & oTransaction.BLABAJNA_BROJ_UPLATE_ISPLATE

            Dim myParameters As New List(Of ReportParameter)
            Dim PARTNER As String = ""
            Dim KUPAC As String = ""
            Dim OPIS As String = ""
            Dim company As BASE_Company
            Dim StrCOMPANY, strData1 As String

            ' PARTNER is built step by step. Example: a company "X" with OIB "123" and a contact
            ' "K" give "X OIB: 123, K". Without a company, the result is the contact name plus its
            ' OIB when that OIB is not empty.
            If oTransaction.COMPANY_ID = 0 Then
                PARTNER = ""
            Else
                company = New BASE_Company(oTransaction.COMPANY_ID, "")
                PARTNER = company.CompanyName & " OIB: " & company.OIB

            End If


            ' Comparing with Nothing tests against the id type's default value, so a default id
            ' skips the contact part entirely.
            If oTransaction.CONTACT_ID <> Nothing Then
                ' The contact is loaded only to read its OIB, which is used when the transaction
                ' has no company.
                Dim contact As New BASE_Contact(oTransaction.CONTACT_ID)
                If oTransaction.COMPANY_ID = 0 Then
                    KUPAC = ""
                    PARTNER = oTransaction.CONTACT_NAME
                    If contact.OIB <> "" Then
                        PARTNER = PARTNER & " OIB: " & contact.OIB
                    End If


                Else
                    PARTNER = PARTNER & ", " & oTransaction.CONTACT_NAME
                End If

            End If

            OPIS = G_Postavke_DB.OFFER_DESCRIPTION
            myParameters.Add(New ReportParameter("PARTNER", PARTNER, True))

            StrCOMPANY = G_Postavke_DB.COMPANY.CompanyName
            strData1 = G_Postavke_DB.COMPANY_DATA_B1

            myParameters.Add(New ReportParameter("COMPANY", StrCOMPANY, True))
            myParameters.Add(New ReportParameter("COMPANY_DATA_B1", strData1, True))

            myParameters.Add(New ReportParameter("BROJ", oTransaction.BLABAJNA_BROJ_UPLATE_ISPLATE, True))
            myParameters.Add(New ReportParameter("DATUM", DateToString(oTransaction.DATE_VALUTA, False), True))
            myParameters.Add(New ReportParameter("IZNOS", oTransaction.IZNOS, True))
            myParameters.Add(New ReportParameter("SVRHA", oTransaction.OPIS_TRANSAKCIJE, True))
            myParameters.Add(New ReportParameter("BLAGAJNA", oTransaction.BLAGAJNA, True))

            ' The logo rule is the same as on the bill: a Base64 string, or an empty string when
            ' there is no logo or logo printing is disabled.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                myParameters.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageStr As String
                imageStr = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                myParameters.Add(New ReportParameter("COMPANY_LOGO", imageStr, True))
            End If

            myReport.SetParameters(myParameters)

            ' Clearing removes data sources left over from an earlier print on the same report.
            myReport.DataSources.Clear()

            Dim rpDataSource As ReportDataSource


            rpDataSource = New ReportDataSource
            rpDataSource.Name = "dtPostavke"
            rpDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rpDataSource)
            Return True

        Catch ex As Exception

            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function




End Class
