' Fills a caller-supplied LocalReport so a bill can be printed either as a delivery invoice or as
' a return form. Each function sets an embedded RDLC template and replaces the report's data
' sources with tables from the FIN_Bill. It then gathers report parameters from global settings
' and bill fields into one list and applies them with a single SetParameters call at the end.
' Buyer text comes from a company lookup that switches to the head company when one exists, with
' contact details optionally appended. Both return True once parameters are applied and False
' after a user cancel or a caught exception.
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Net.Http


Imports Newtonsoft

Imports System.Web.Script.Serialization


Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form


#Region "FIN PRINT"
    ''' <summary>
    ''' Returns False without applying parameters when the user answers No to a missing OIB or
    ''' street prompt, or when anything throws. The template and data sources are assigned before
    ''' those points, so on a False return myReport is left partly set up.
    ''' </summary>
    Public Function FIN_ISPIS_R_Otpremnica(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oBill As FIN_Bill) As Boolean


        Try


            Dim rpt_URL As String = ""

            rpt_URL = "ELTAREN.rpt_ISPIS_R_OTPREMNICA.rdlc"


            ' Every parameter name added below must be declared in this template.
            ' LocalReport.SetParameters throws for an undeclared name, which ends in the Catch and
            ' returns False.
            myReport.ReportEmbeddedResource = rpt_URL


#Region "Ako nema predloska"
            If rpt_URL = "" Then

                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function


            End If
#End Region

            ' Clearing first keeps repeated calls on the same LocalReport from piling up data
            ' sources left over from an earlier print.
            myReport.DataSources.Clear()

            Dim rptDS As Microsoft.Reporting.WinForms.ReportDataSource
            rptDS = New Microsoft.Reporting.WinForms.ReportDataSource
            ' The names ARTIKLI, AVANSI and AMBALAZA must match dataset names in the RDLC for the
            ' tables to bind.
            rptDS.Name = "ARTIKLI"
            rptDS.Value = oBill.dtArticals

            myReport.DataSources.Add(rptDS)


            rptDS = New Microsoft.Reporting.WinForms.ReportDataSource
            rptDS.Name = "AVANSI"
            rptDS.Value = oBill.dtAVANSI
            myReport.DataSources.Add(rptDS)

            rptDS = New Microsoft.Reporting.WinForms.ReportDataSource
            rptDS.Name = "AMBALAZA"
            rptDS.Value = oBill.dtAmbalaza
            myReport.DataSources.Add(rptDS)

#Region "BASE REPORT PARAMETARS [LOGO]"
            ' Parameters are only collected here and sent together at the end, so a parameter
            ' built for a branch not taken is never sent.
            Dim rptPRM As ReportParameter
            Dim LISTrptParameters = New List(Of ReportParameter)

            Dim REP_COMPANY As String = G_Postavke_DB.COMPANY.CompanyName 'CompanyName
            Dim REP_COMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1 'ovo je pravi adres normalni i nadlica iza grada
            Dim REP_COMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2 ' ovo su ove dopunne linije  ispod oba retka

            'REPORT HEADER
            rptPRM = New ReportParameter("COMPANY", REP_COMPANY, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("COMPANY_DATA_B1", REP_COMPANY_DATA_B1, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("COMPANY_DATA_B2", REP_COMPANY_DATA_B2, True)
            LISTrptParameters.Add(rptPRM)

            'za print sifra
            If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                ' ReportParameter takes its value as a string, so the integer 1 or 0 reaches the
                ' template as "1" or "0". The third argument marks the parameter visible.
                rptPRM = New ReportParameter("PRINT_SIFRA", 1, True)

            Else
                rptPRM = New ReportParameter("PRINT_SIFRA", 0, True)
            End If
            LISTrptParameters.Add(rptPRM)
#End Region

            'SECTION2- BILLs

            Dim REP_BUYER As String = ""
            ' If the bill's company has a head company, the loaded company is kept in oBM_Pro and
            ' oBM is reloaded as the head company. For example, a bill for company 57 whose head
            ' is 12 ends with oBM as 12 and oBM_Pro as 57. Without a head company, oBM_Pro stays
            ' Nothing.
            Dim oBM As New BASE_Company(oBill.COMPANY_ID, "")
            Dim oBM_Pro As BASE_Company = Nothing
            'AKO JE FIRMA IMA MATICNU
            If oBM.HEAD_COMPANY_ID > 0 Then
                oBM_Pro = oBM

                oBM = New BASE_Company(oBM.HEAD_COMPANY_ID, "")

            End If

            ' A loaded company ID of 0 gets a name built only from the bill number, with slashes
            ' turned into underscores, so bill "15/1/1" gives "R_Otpremnica_15_1_1".
            If oBM.Company_ID = 0 Then
                myReport.DisplayName = "R_Otpremnica_" & oBill.BROJRACUNA.Replace("/", "_")
                REP_BUYER = ""
            Else

                'ispis u detalju samo SVE bez matične
                myReport.DisplayName = "R_Otpremnica_" & oBill.BROJRACUNA.Replace("/", "_") & "_" & oBM.CompanyName
                ' The check is Is Nothing only, so an empty OIB string passes without a prompt.
                ' Answering No returns False before any parameter is applied.
                If oBM.OIB Is Nothing Then


                    If MessageBox.Show("Nije unesen OIB! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If

                End If

                ' Same Nothing-only test and No-means-abort rule as the OIB prompt, applied to the
                ' street address.
                If oBM.ADDRES_STREET Is Nothing Then

                    If MessageBox.Show("Nije unesea adresa firme! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If


                End If
                ' The head company goes in as oBM and, for a branch, the branch as oBM_Pro.
                REP_BUYER = CreateCompanyDetailPrint(False, oBM, oBM_Pro, False)


            End If

            ' The company name appended above can contain characters that are not allowed in file
            ' names. LocalReport uses DisplayName as the default file name when exporting.
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            'DODAJ KONTAKT NA RACUN


            'ukoliko je kontakt firma
            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL = True Then
                ' Contact text is added only when the setting is on and the bill has a non-empty
                ' CONTACT_NAME. The branch depends on the bill's own COMPANY_ID, not on the
                ' possibly replaced oBM.
                If oBill.CONTACT_NAME <> "" Then
                    If oBill.COMPANY_ID = 0 Then
                        ' When REP_BUYER was still empty, this leading newline is removed by the
                        ' Trim that follows, so the contact block starts on the first line.
                        REP_BUYER = REP_BUYER + vbNewLine
                        REP_BUYER = REP_BUYER + DRATATO.mod_Functions.CreateBillContactDetailPrint(G_Postavke_LOCAL.FIN_PRINT_CONTACT_PHONE, G_Postavke_LOCAL.FIN_PRINT_CONTACT_OIB, oBill.CONTACT_ID)
                        REP_BUYER = REP_BUYER.Trim
                    Else
                        ' With a company present, only the contact name is added on its own line
                        ' under the company block.
                        REP_BUYER = REP_BUYER & vbNewLine & oBill.CONTACT_NAME
                        REP_BUYER = REP_BUYER.Trim
                    End If

                End If
            End If

            ' BillDetail becomes one multi-line parameter in a fixed order: document date
            ' (optionally prefixed by the settlement), due date, delivery date, issuing user, then
            ' payment type. The template receives it in that order.
            Dim BillDetail As String = ""
            'LOKACIJA NAPRAVE RACUNA 
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_LOCATION = True Then
                ' Bill type 11 takes the settlement from G_POSLOVNI_PROSTOR_MP, and every other
                ' type takes it from G_POSLOVNI_PROSTOR_VP. For example, type 11 yields
                ' "<settlement>, <date>" followed by a newline.
                If oBill.BILL_TYPE_ID = 11 Then
                    BillDetail = BillDetail & G_POSLOVNI_PROSTOR_MP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                Else
                    BillDetail = BillDetail & G_POSLOVNI_PROSTOR_VP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                End If
            Else
                BillDetail = BillDetail & DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
            End If

            BillDetail = BillDetail & DateToString(oBill.DATE_VALUTA, False) & vbNewLine
            BillDetail = BillDetail & DateToString(oBill.DATE_DELIVERED, False) & vbNewLine


            ' The user marker is preferred whenever it is non-blank after trimming. A Nothing
            ' value here would throw and end in the Catch.
            If oBill.USER_FACTURED_OZNAKA.Trim <> "" Then
                BillDetail = BillDetail & oBill.USER_FACTURED_OZNAKA
            Else
                BillDetail = BillDetail & oBill.USER_FACTURED
            End If

            ' Payment type is joined with a leading newline, so the text ends without a trailing
            ' newline.
            BillDetail = BillDetail & vbNewLine & oBill.PAYMENT_TYPE

            ' slika
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                ' With no stored logo or logo printing switched off, an empty string is sent.
                ' Otherwise the logo bytes are sent as Base64 text for the template to decode as
                ' an image.
                rptPRM = New ReportParameter("COMPANY_LOGO", "", True)
            Else
                Dim base64Str = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                rptPRM = New ReportParameter("COMPANY_LOGO", base64Str, True)
            End If
            LISTrptParameters.Add(rptPRM)




            ' A stored colour of 0 is treated as unset and falls back to Gainsboro. Any other
            ' value is read as ARGB, and ToHtml drops alpha, so -16776961 (0xFF0000FF) gives
            ' "#0000FF".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rptPRM = New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True)
            Else
                rptPRM = New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True)
            End If
            LISTrptParameters.Add(rptPRM)

            ' When barcode printing is off, IMG_BARCODE is not added to the list at all. When on,
            ' the bill number is rendered at 560 by 90 and passed as a string.
            If G_Postavke_DB.FIN_PRINT_BARCODE = True Then
                Dim BarCodeImage As String = DRATATO.mod_Functions.GetBarCodeImageString(oBill.BROJRACUNA, 560, 90, False)
                rptPRM = New ReportParameter("IMG_BARCODE", BarCodeImage, True)
                LISTrptParameters.Add(rptPRM)
            End If


            Dim SHOW_PAYMENT_TYPE As Boolean

            ' Set to True unconditionally, so SHOW_PAYMENT_TYPE is always "True" in this function.
            SHOW_PAYMENT_TYPE = True


            rptPRM = New ReportParameter("BILL_FIX_DESC", G_Postavke_DB.BILL_DESCRIPTION, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("SHOW_PAYMENT_TYPE", SHOW_PAYMENT_TYPE, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BUYER", REP_BUYER, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("R_number", oBill.BROJRACUNA, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BILL_DETAIL", BillDetail, True)
            LISTrptParameters.Add(rptPRM)

            rptPRM = New ReportParameter("BillDesc", oBill.DESCRIPTION, True)
            LISTrptParameters.Add(rptPRM)

            'BILL Vrsta
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE = True Then
                rptPRM = New ReportParameter("BILL_TYPE", G_Postavke_DB.BILL_VRSTA_ISPIS, True)
            Else
                rptPRM = New ReportParameter("BILL_TYPE", "", True)
            End If
            LISTrptParameters.Add(rptPRM)

            'BILL PDV
            If G_Postavke_DB.FIN_IS_IN_PDV = False And oBill.PDV = 0.0 Then
                rptPRM = New ReportParameter("IS_IN_PDV", False, True)
            Else
                rptPRM = New ReportParameter("IS_IN_PDV", True, True)
            End If
            LISTrptParameters.Add(rptPRM)

            ' The three fiscal values are passed unchanged from the bill, whatever they hold.
            rptPRM = New ReportParameter("BILL_JIR", oBill.Fisk_fis_jir, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BILL_ZASTITNI_KOD", oBill.Fisk_zastitni_kod, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BILL_PARAGON", oBill.Fisk_fis_paragon_broj, True)
            LISTrptParameters.Add(rptPRM)

            ' SHOW_PREUZEO

            rptPRM = New ReportParameter("SHOW_PREUZEO", G_Postavke_LOCAL.FIN_BILL_PREUZEO_SHOW, True)
            LISTrptParameters.Add(rptPRM)

            'prikaz pakiranja pripravka
            rptPRM = New ReportParameter("SHOW_PAKIRANJA_IN_BILL", G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, True)
            LISTrptParameters.Add(rptPRM)
            ' The three PP values are passed as they are held on the bill, and the template
            ' formats them.
            rptPRM = New ReportParameter("BL_PP_PERCENTAGE", oBill.PP_PERCENTAGE, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("BL_PP_OSNOVICA", oBill.PP_OSNOVICA, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("BL_PP_IZNOS", oBill.PP_IZNOS, True)
            LISTrptParameters.Add(rptPRM)

            'OTPREMNICA
            If oBill.SKLADISTE_ID > 0 And oBill.BILL_TYPE_ID <> 11 Then
                rptPRM = New ReportParameter("IS_OTPREMNICA", True, True)
            ElseIf oBill.BILL_TYPE_ID = 11 And G_Postavke_LOCAL.MP_RACUN_OTPREMNICA_PRINT = True Then
                rptPRM = New ReportParameter("IS_OTPREMNICA", True, True)
            Else
                rptPRM = New ReportParameter("IS_OTPREMNICA", False, True)
            End If
            LISTrptParameters.Add(rptPRM)
            'ICSPIS KOPIJE
            If G_Postavke_LOCAL.FIN_BILL_PRINT_COPPY = True Then
                ' With copy printing on, SHOW_COPPY is the negation of IsLastBill for this bill
                ' ID. With it off, SHOW_COPPY is always False.
                rptPRM = New ReportParameter("SHOW_COPPY", Not IsLastBill(oBill.ID), True)
            Else
                rptPRM = New ReportParameter("SHOW_COPPY", False, True)
            End If
            LISTrptParameters.Add(rptPRM)

            ' This is the only call that applies parameters. A value or name the template rejects
            ' throws here and is reported by the Catch.
            myReport.SetParameters(LISTrptParameters)
            'END SECTION 2
            Return True

        Catch ex As Exception
            ' The inner exception's message is shown when one exists, otherwise the outer message.
            ' Either way the function returns False.
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show(ex.InnerException.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Builds the return form the same way, with these differences: an extra dtZaglavlje data
    ''' source, no OIB or address prompts, and no company name in DisplayName. Contact details are
    ''' added regardless of the contact-print setting. Because there are no prompts, False comes
    ''' only from the Catch.
    ''' </summary>
    Public Function FIN_ISPIS_Obrazac_POVRAT(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oBill As FIN_Bill) As Boolean


        Try


            Dim rpt_URL As String = ""

            rpt_URL = "ELTAREN.rpt_ISPIS_POVRAT.rdlc"


            ' As above, each parameter name added later must be declared in rpt_ISPIS_POVRAT, or
            ' SetParameters throws into the Catch.
            myReport.ReportEmbeddedResource = rpt_URL


#Region "Ako nema predloska"
            If rpt_URL = "" Then

                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function


            End If
#End Region

            ' Cleared for the same reason as in the invoice: reused LocalReport objects must not
            ' keep earlier sources.
            myReport.DataSources.Clear()

            Dim rptDS As Microsoft.Reporting.WinForms.ReportDataSource
            rptDS = New Microsoft.Reporting.WinForms.ReportDataSource
            rptDS.Name = "ARTIKLI"
            rptDS.Value = oBill.dtArticals

            myReport.DataSources.Add(rptDS)


            rptDS = New Microsoft.Reporting.WinForms.ReportDataSource
            rptDS.Name = "AVANSI"
            rptDS.Value = oBill.dtAVANSI
            myReport.DataSources.Add(rptDS)

            rptDS = New Microsoft.Reporting.WinForms.ReportDataSource
            rptDS.Name = "AMBALAZA"
            rptDS.Value = oBill.dtAmbalaza
            myReport.DataSources.Add(rptDS)

            rptDS = New Microsoft.Reporting.WinForms.ReportDataSource
            ' Only this template gets dtZaglavlje. Its name must match a dataset in
            ' rpt_ISPIS_POVRAT.
            rptDS.Name = "dtZaglavlje"
            rptDS.Value = oBill.dtZaglavlje
            myReport.DataSources.Add(rptDS)

#Region "BASE REPORT PARAMETARS [LOGO]"
            Dim rptPRM As ReportParameter
            Dim LISTrptParameters = New List(Of ReportParameter)

            Dim REP_COMPANY As String = G_Postavke_DB.COMPANY.CompanyName 'CompanyName
            Dim REP_COMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1 'ovo je pravi adres normalni i nadlica iza grada
            Dim REP_COMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2 ' ovo su ove dopunne linije  ispod oba retka

            'REPORT HEADER
            rptPRM = New ReportParameter("COMPANY", REP_COMPANY, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("COMPANY_DATA_B1", REP_COMPANY_DATA_B1, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("COMPANY_DATA_B2", REP_COMPANY_DATA_B2, True)
            LISTrptParameters.Add(rptPRM)

            'za print sifra
            If G_Postavke_DB.SET_SIFRA_ISPIS = True Then
                ' Like the invoice, PRINT_SIFRA reaches the template as the text "1" or "0".
                rptPRM = New ReportParameter("PRINT_SIFRA", 1, True)

            Else
                rptPRM = New ReportParameter("PRINT_SIFRA", 0, True)
            End If
            LISTrptParameters.Add(rptPRM)
#End Region

            'SECTION2- BILLs

            Dim REP_BUYER As String = ""
            Dim oBM As New BASE_Company(oBill.COMPANY_ID, "")
            Dim oBM_Pro As BASE_Company = Nothing
            'AKO JE FIRMA IMA MATICNU
            If oBM.HEAD_COMPANY_ID > 0 Then
                oBM_Pro = oBM

                oBM = New BASE_Company(oBM.HEAD_COMPANY_ID, "")

            End If

            If oBM.Company_ID = 0 Then
                ' DisplayName is assigned only when the loaded company ID is 0. With a company,
                ' DisplayName keeps whatever value the LocalReport already held before it is
                ' sanitised.
                myReport.DisplayName = "R_Povrat_" & oBill.BROJRACUNA.Replace("/", "_")

                REP_BUYER = ""
            Else

                'ispis u detalju samo SVE bez matične

                REP_BUYER = CreateCompanyDetailPrint(False, oBM, oBM_Pro, False)


            End If

            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)
            'DODAJ KONTAKT NA RACUN


            'ukoliko je kontakt firma

            If oBill.CONTACT_NAME <> "" Then
                If oBill.COMPANY_ID = 0 Then
                    REP_BUYER = REP_BUYER + vbNewLine
                    REP_BUYER = REP_BUYER + DRATATO.mod_Functions.CreateBillContactDetailPrint(G_Postavke_LOCAL.FIN_PRINT_CONTACT_PHONE, G_Postavke_LOCAL.FIN_PRINT_CONTACT_OIB, oBill.CONTACT_ID)
                    REP_BUYER = REP_BUYER.Trim
                Else
                    REP_BUYER = REP_BUYER & vbNewLine & oBill.CONTACT_NAME
                    REP_BUYER = REP_BUYER.Trim
                End If

            End If

            ' Same five-part layout as the invoice: date line with optional settlement, due date,
            ' delivery date, user, then payment type.
            Dim BillDetail As String = ""
            'LOKACIJA NAPRAVE RACUNA 
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_LOCATION = True Then
                If oBill.BILL_TYPE_ID = 11 Then
                    BillDetail = BillDetail & G_POSLOVNI_PROSTOR_MP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                Else
                    BillDetail = BillDetail & G_POSLOVNI_PROSTOR_VP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                End If
            Else
                BillDetail = BillDetail & DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
            End If

            BillDetail = BillDetail & DateToString(oBill.DATE_VALUTA, False) & vbNewLine
            BillDetail = BillDetail & DateToString(oBill.DATE_DELIVERED, False) & vbNewLine

            ' Trim on a Nothing marker would throw and end in the Catch, as in the invoice.
            If oBill.USER_FACTURED_OZNAKA.Trim <> "" Then
                BillDetail = BillDetail & oBill.USER_FACTURED_OZNAKA
            Else
                BillDetail = BillDetail & oBill.USER_FACTURED
            End If

            BillDetail = BillDetail & vbNewLine & oBill.PAYMENT_TYPE

            ' slika
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                ' An empty logo string is sent when no logo exists or logo printing is off;
                ' otherwise the bytes are sent as Base64 text.
                rptPRM = New ReportParameter("COMPANY_LOGO", "", True)
            Else
                Dim base64Str = System.Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                rptPRM = New ReportParameter("COMPANY_LOGO", base64Str, True)
            End If
            LISTrptParameters.Add(rptPRM)




            ' The header colour rule matches the invoice: 0 gives Gainsboro, any other value gives
            ' "#RRGGBB" from its ARGB bits.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                rptPRM = New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.Gainsboro), True)
            Else
                rptPRM = New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True)
            End If
            LISTrptParameters.Add(rptPRM)

            ' IMG_BARCODE is added only when barcode printing is on, rendered from the bill number
            ' at 560 by 90.
            If G_Postavke_DB.FIN_PRINT_BARCODE = True Then
                Dim BarCodeImage As String = DRATATO.mod_Functions.GetBarCodeImageString(oBill.BROJRACUNA, 560, 90, False)
                rptPRM = New ReportParameter("IMG_BARCODE", BarCodeImage, True)
                LISTrptParameters.Add(rptPRM)
            End If


            Dim SHOW_PAYMENT_TYPE As Boolean

            ' SHOW_PAYMENT_TYPE is always True here too.
            SHOW_PAYMENT_TYPE = True


            rptPRM = New ReportParameter("BILL_FIX_DESC", G_Postavke_DB.BILL_DESCRIPTION, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("SHOW_PAYMENT_TYPE", SHOW_PAYMENT_TYPE, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BUYER", REP_BUYER, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("R_number", oBill.BROJRACUNA, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BILL_DETAIL", BillDetail, True)
            LISTrptParameters.Add(rptPRM)

            rptPRM = New ReportParameter("BillDesc", oBill.DESCRIPTION, True)
            LISTrptParameters.Add(rptPRM)

            'BILL Vrsta
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE = True Then
                rptPRM = New ReportParameter("BILL_TYPE", G_Postavke_DB.BILL_VRSTA_ISPIS, True)
            Else
                rptPRM = New ReportParameter("BILL_TYPE", "", True)
            End If
            LISTrptParameters.Add(rptPRM)

            'BILL PDV
            If G_Postavke_DB.FIN_IS_IN_PDV = False And oBill.PDV = 0.0 Then
                rptPRM = New ReportParameter("IS_IN_PDV", False, True)
            Else
                rptPRM = New ReportParameter("IS_IN_PDV", True, True)
            End If
            LISTrptParameters.Add(rptPRM)

            rptPRM = New ReportParameter("BILL_JIR", oBill.Fisk_fis_jir, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BILL_ZASTITNI_KOD", oBill.Fisk_zastitni_kod, True)
            LISTrptParameters.Add(rptPRM)


            rptPRM = New ReportParameter("BILL_PARAGON", oBill.Fisk_fis_paragon_broj, True)
            LISTrptParameters.Add(rptPRM)

            ' SHOW_PREUZEO

            rptPRM = New ReportParameter("SHOW_PREUZEO", G_Postavke_LOCAL.FIN_BILL_PREUZEO_SHOW, True)
            LISTrptParameters.Add(rptPRM)

            'prikaz pakiranja pripravka
            rptPRM = New ReportParameter("SHOW_PAKIRANJA_IN_BILL", G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("BL_PP_PERCENTAGE", oBill.PP_PERCENTAGE, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("BL_PP_OSNOVICA", oBill.PP_OSNOVICA, True)
            LISTrptParameters.Add(rptPRM)
            rptPRM = New ReportParameter("BL_PP_IZNOS", oBill.PP_IZNOS, True)
            LISTrptParameters.Add(rptPRM)

            'OTPREMNICA
            If oBill.SKLADISTE_ID > 0 And oBill.BILL_TYPE_ID <> 11 Then
                rptPRM = New ReportParameter("IS_OTPREMNICA", True, True)
            ElseIf oBill.BILL_TYPE_ID = 11 And G_Postavke_LOCAL.MP_RACUN_OTPREMNICA_PRINT = True Then
                rptPRM = New ReportParameter("IS_OTPREMNICA", True, True)
            Else
                rptPRM = New ReportParameter("IS_OTPREMNICA", False, True)
            End If
            LISTrptParameters.Add(rptPRM)
            'ICSPIS KOPIJE
            If G_Postavke_LOCAL.FIN_BILL_PRINT_COPPY = True Then
                ' The copy flag depends on IsLastBill for this bill ID exactly as in the invoice.
                rptPRM = New ReportParameter("SHOW_COPPY", Not IsLastBill(oBill.ID), True)
            Else
                rptPRM = New ReportParameter("SHOW_COPPY", False, True)
            End If
            LISTrptParameters.Add(rptPRM)

            ' All parameters are applied in one call, and any rejection is handled by the Catch
            ' below.
            myReport.SetParameters(LISTrptParameters)
            'END SECTION 2
            Return True

        Catch ex As Exception
            ' The inner exception's message is preferred when one exists, then False is returned.
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show(ex.InnerException.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(ex.Message, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End Try

    End Function

#End Region


End Class
