' Prepares a Microsoft ReportViewer LocalReport for printing finance documents by choosing an RDLC
' template, building report parameters and attaching data tables. Data comes from the bill object
' and from the global settings G_Postavke_DB and G_Postavke_LOCAL. FIN_ISPIS_Racun picks a print
' routine from the bill type, and advance bills are handled by FIN_ISPIS_Avans.
' FIN_ISPIS_Postavke_fiskalizacija prints a settings sheet from a four-table DataSet. Each routine
' returns True once the report is ready, and False after the user cancels or after an exception,
' which is shown in a message box.
Imports Microsoft.Reporting.WinForms
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills myReport for an advance bill. Euro takes precedence over English, and the default
    ''' Croatian template can be replaced by a file path from local settings. The function then
    ''' builds the company, buyer, bill detail, amount, fiscal and QR parameters, asks for the euro
    ''' rate when needed, and finally attaches the header and settings tables.
    ''' </summary>
    Function FIN_ISPIS_Avans(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oBill As FIN_Bill, Optional ByVal bIsEuro As Boolean = False, Optional ByVal bSkipTecajAskIfExists As Boolean = False, Optional ByVal bEnglish As Boolean = False) As Boolean
        Try
            Dim TEMPLATE As String = ""
            If bIsEuro Then
                TEMPLATE = "ELTAREN.AVANS_EUR.rdlc"
                myReport.ReportEmbeddedResource = TEMPLATE
            ElseIf bEnglish Then
                TEMPLATE = "ELTAREN.AVANS_ENG.rdlc"
                myReport.ReportEmbeddedResource = TEMPLATE
            Else
                ' A non-blank TEMPLATE_AVANS is loaded as a file path instead of an embedded
                ' resource. The embedded resource name is cleared so the path is the one used.
                ' Processing mode and external images are set on the form's rptViewer.
                If G_Postavke_LOCAL.TEMPLATE_AVANS IsNot Nothing AndAlso G_Postavke_LOCAL.TEMPLATE_AVANS.Trim <> "" Then
                    TEMPLATE = G_Postavke_LOCAL.TEMPLATE_AVANS.Trim
                    rptViewer.ProcessingMode = ProcessingMode.Local
                    myReport.ReportPath = TEMPLATE
                    myReport.ReportEmbeddedResource = ""
                    rptViewer.LocalReport.EnableExternalImages = True
                Else
                    TEMPLATE = "ELTAREN.AVANS.rdlc"
                    myReport.ReportEmbeddedResource = TEMPLATE
                End If
            End If

            If TEMPLATE = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Dim oRepParms As New List(Of ReportParameter)
            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1

            ' The branch address is appended to the second company block only when branch printing
            ' is enabled and the bill has a street. The branch name leads the line when it is
            ' present; otherwise the line uses the "Poslovnica:" label.
            If G_Postavke_DB.FIN_PODRUZNICA_PRINT And oBill.PP_ADR_ULICA <> "" Then
                If oBill.PP_NAZIV = "" Then
                    sCOMPANY_DATA_B1 &= vbCrLf & "Poslovnica: "
                    sCOMPANY_DATA_B1 &= oBill.PP_ADR_ULICA & ", " & oBill.PP_ADR_NASELJE
                Else
                    sCOMPANY_DATA_B1 &= vbCrLf & oBill.PP_NAZIV & ", " & oBill.PP_ADR_ULICA & ", " & oBill.PP_ADR_NASELJE
                End If
            End If
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2
            oRepParms.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            oRepParms.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            oRepParms.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))

            Dim sBuyerDB As String = ""
            Dim oCompany As New BASE_Company(oBill.COMPANY_ID, "")
            Dim oHeadCompany As BASE_Company = Nothing
            ' When the billed company has a head company, the head company becomes oCompany and is
            ' printed as the buyer. The original company is passed along as oHeadCompany.
            If oCompany.HEAD_COMPANY_ID > 0 Then
                oHeadCompany = oCompany
                oCompany = New BASE_Company(oCompany.HEAD_COMPANY_ID, "")
            End If
            ' A Company_ID of 0 means the bill has no company. The file display name then uses the
            ' contact name if one exists, and the buyer text stays empty.
            If oCompany.Company_ID = 0 Then
                If oBill.CONTACT_NAME <> "" Then
                    myReport.DisplayName = "RN_" & oBill.BROJRACUNA.Replace("/", "_") & "_" & oBill.CONTACT_NAME
                Else
                    myReport.DisplayName = "RN_" & oBill.BROJRACUNA.Replace("/", "_")
                End If

                sBuyerDB = ""
            Else
                myReport.DisplayName = "RN_" & oBill.BROJRACUNA.Replace("/", "_") & "_" & oCompany.CompanyName

                ' Only a Nothing OIB or street triggers the prompt. Answering No aborts the print
                ' with False.
                If oCompany.OIB Is Nothing Then
                    If System.Windows.Forms.MessageBox.Show("Nije unesen OIB! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
                If oCompany.ADDRES_STREET Is Nothing Then
                    If System.Windows.Forms.MessageBox.Show("Nije unesea adresa firme! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
                sBuyerDB = CreateCompanyDetailPrint(False, oCompany, oHeadCompany, bIsEuro)
            End If

            ' The display name is built from the bill number and a buyer name. It is sanitised
            ' here so it can serve as an export file name.
            myReport.DisplayName = DRATATO.mod_Functions.RemoveFileIlegalCharacters(myReport.DisplayName)

            ' Contact details are appended when allowed. Without a company, the full contact block
            ' is added, with phone and OIB controlled by local flags. With a company, only the
            ' contact name is added. Trim removes the leading newline when sBuyerDB was empty, so
            ' "" plus a newline plus the details becomes just the details.
            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
                If oBill.CONTACT_NAME <> "" Then
                    If oBill.COMPANY_ID = 0 Then
                        sBuyerDB &= vbNewLine & DRATATO.mod_Functions.CreateBillContactDetailPrint(G_Postavke_LOCAL.FIN_PRINT_CONTACT_PHONE, G_Postavke_LOCAL.FIN_PRINT_CONTACT_OIB, oBill.CONTACT_ID)
                        sBuyerDB = sBuyerDB.Trim
                    Else
                        sBuyerDB &= vbNewLine & oBill.CONTACT_NAME
                        sBuyerDB = sBuyerDB.Trim
                    End If
                End If
            End If

            ' Or evaluates both sides. The logo is passed to the template as a Base64 string, and
            ' an empty string means no logo.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oRepParms.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageString = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oRepParms.Add(New ReportParameter("COMPANY_LOGO", imageString, True))
            End If

            ' BILL_DETAIL is one newline-separated string: place and document date, due date,
            ' delivery date, issuing user, then payment type. The template relies on this order.
            ' Retail bills take the place from the retail premises and all other bills from the
            ' wholesale premises.
            Dim sBILL_DETAIL As String = ""
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_LOCATION Then
                If oBill.IS_MALOPRODAJA() Then
                    sBILL_DETAIL &= G_POSLOVNI_PROSTOR_MP.v_adresa_naselje & ", " & DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                Else
                    sBILL_DETAIL &= G_POSLOVNI_PROSTOR_VP.v_adresa_naselje & ", " & DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                End If
            Else
                sBILL_DETAIL &= DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
            End If
            sBILL_DETAIL &= DateToString(oBill.DATE_VALUTA, False) & vbNewLine
            sBILL_DETAIL &= DateToString(oBill.DATE_DELIVERED, False) & vbNewLine

            ' The user's label is preferred; the plain USER_FACTURED value is used when the label
            ' is blank.
            If oBill.USER_FACTURED_OZNAKA.Trim <> "" Then
                sBILL_DETAIL &= oBill.USER_FACTURED_OZNAKA & vbNewLine
            Else
                sBILL_DETAIL &= oBill.USER_FACTURED & vbNewLine
            End If

            sBILL_DETAIL &= oBill.PAYMENT_TYPE

            oRepParms.Add(New ReportParameter("BILL_DETAIL", sBILL_DETAIL, True))

            oRepParms.Add(New ReportParameter("BUYER", sBuyerDB, True))

            oRepParms.Add(New ReportParameter("R_number", oBill.BROJRACUNA, True))
            oRepParms.Add(New ReportParameter("Description", oBill.DESCRIPTION, True))
            ' The net amount is derived from the gross total and the tax. For example, AVANS 125
            ' and PDV 25 give Avans_netto 100. PDV carries the rate, formatted with
            ' DoubleToString.
            oRepParms.Add(New ReportParameter("Avans_netto", oBill.AVANS - oBill.PDV, True))
            oRepParms.Add(New ReportParameter("AvansPDV", oBill.PDV, True))
            oRepParms.Add(New ReportParameter("AvansTOTAL", oBill.AVANS, True))
            oRepParms.Add(New ReportParameter("PDV", DoubleToString(oBill.TAX_AVANS), True))
            oRepParms.Add(New ReportParameter("OFFER_LABEL", oBill.OFFER_LABEL, True))
            oRepParms.Add(New ReportParameter("SO_LABEL", oBill.SO_LABEL, True))
            ' And binds tighter than Or, so IS_IN_PDV is False when the company is outside the VAT
            ' system with a zero tax amount, or whenever the bill is a margin bill.
            If Not G_Postavke_DB.FIN_IS_IN_PDV And oBill.PDV = 0 Or oBill.BL_IS_PP_MARZA Then ''------------- Ako je postavljena opcija da račun NEMA poseban PDV ili postoji PDV ali nije upisan nikakav iznos u PDV stupcu
                oRepParms.Add(New ReportParameter("IS_IN_PDV", CStr(False), True))
            Else
                oRepParms.Add(New ReportParameter("IS_IN_PDV", CStr(True), True))
            End If


            ''----------------------------------- 17.02.2016.
            ''------------------------------- Dodavanje QR koda u račun
            Dim sIMG_QR As String = Get_QR_CodeImageString(oBill.Get_QR_CODE_TXT)
            ' The QR text comes from the bill and is rendered into an image string for the
            ' IMG_QR_CODE parameter.
            oRepParms.Add(New ReportParameter("IMG_QR_CODE", sIMG_QR, True))


            ''--------------------Ispis vrste račun   /// Ispis naziv: Bill type
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then
                oRepParms.Add(New ReportParameter("BILL_TYPE", G_Postavke_DB.BILL_VRSTA_ISPIS, True))
            Else
                oRepParms.Add(New ReportParameter("BILL_TYPE", "", True))
            End If


            ' The euro description is used for euro and English prints when it is not empty;
            ' otherwise the general description applies.
            If (bIsEuro Or bEnglish) And G_Postavke_DB.FIN_BILL_DESCRIPTION_EUR <> "" Then
                oRepParms.Add(New ReportParameter("BILL_FIX_DESC", G_Postavke_DB.FIN_BILL_DESCRIPTION_EUR, True))
            Else
                oRepParms.Add(New ReportParameter("BILL_FIX_DESC", G_Postavke_DB.BILL_DESCRIPTION, True))
            End If


            ''------------------ Ispis fisk broja JIR
            oRepParms.Add(New ReportParameter("BILL_JIR", oBill.Fisk_fis_jir, True))
            ' The fiscal protective code and paragon number are passed exactly as stored on the
            ' bill.
            oRepParms.Add(New ReportParameter("BILL_ZASTITNI_KOD", oBill.Fisk_zastitni_kod, True))
            oRepParms.Add(New ReportParameter("BILL_PARAGON", oBill.Fisk_fis_paragon_broj, True))


            ' When copy marking is enabled, SHOW_COPPY is True for every bill that IsLastBill does
            ' not report as the last one.
            If G_Postavke_LOCAL.FIN_BILL_PRINT_COPPY Then ''-------- Provjera pod PP,VP,II
                oRepParms.Add(New ReportParameter("SHOW_COPPY", CStr(Not IsLastBill(oBill.ID)), True))
            Else
                oRepParms.Add(New ReportParameter("SHOW_COPPY", CStr(False), True))
            End If

            oRepParms.Add(New ReportParameter("DESCRIPTION_FONT_SIZE", CStr(G_Postavke_DB.FIN_DESC_FONT_SIZE), True))

            ' The rate is taken from the bill without asking when the document is locked, or when
            ' the caller asked to skip the prompt and the bill already has a positive rate. With
            ' skip set but a rate of 0, the dialog still opens.
            If bIsEuro Then
                If IsDodumentLocked(oBill, False) Or bSkipTecajAskIfExists And oBill.BL_EUR_TECAJ > 0 Then
                    oRepParms.Add(New ReportParameter("EUR_TECAJ", oBill.BL_EUR_TECAJ, True))
                Else
                    ' The dialog opens with the document date and the current rate. Cancel aborts
                    ' the print.
                    Using oFrm As New DRATATO.frm_BASE_ValutaDate(oBill.DATE_DOCUMENT, oBill.BL_EUR_TECAJ)
                        If oFrm.ShowDialog = DialogResult.OK Then
                            oRepParms.Add(New ReportParameter("EUR_TECAJ", oFrm.CHOSED_VALUE, True))
                            ' A changed rate is written back to the bill and saved before
                            ' printing, so later prints of an unlocked bill start from it.
                            If oBill.BL_EUR_TECAJ <> oFrm.CHOSED_VALUE Then
                                ' A failed save of the new rate aborts the print and is shown.
                                oBill.BL_EUR_TECAJ = oFrm.CHOSED_VALUE
                                oBill.UpdateTecaj()
                            End If
                        Else
                            Return False
                        End If
                    End Using
                End If
            End If

            ' Parameters are set before the data sources. A parameter name the template lacks
            ' makes SetParameters throw, which the Catch reports.
            myReport.SetParameters(oRepParms)
            ' Clearing prevents data sources from an earlier print of the same LocalReport from
            ' staying attached.
            myReport.DataSources.Clear()

            Dim dsDataPrint As ReportDataSource = Nothing
            dsDataPrint = New ReportDataSource()
            ' Data source names must match the dataset names defined in the RDLC template.
            dsDataPrint.Name = "ZAGLAVLJE"
            dsDataPrint.Value = oBill.dtZaglavlje
            myReport.DataSources.Add(dsDataPrint)

            dsDataPrint = New ReportDataSource()
            dsDataPrint.Name = "dtPostavke"
            dsDataPrint.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(dsDataPrint)

            Return True

        Catch ex As Exception
            ' The inner exception message is preferred because it usually holds the concrete cause
            ' from report processing.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Scans the bill's article rows and stops at the first one with a non-zero BA_DISCOUNT. Any
    ''' exception, such as a missing table or column, leaves the result False.
    ''' </summary>
    Function HaveBillRabat(ByVal oBill As FIN_Bill) As Boolean
        Dim bRET As Boolean = False
        Try
            Dim xx As Integer
            For xx = 0 To oBill.dtArticals.Rows.Count - 1
                If Not GetValue(oBill.dtArticals.Rows(xx), "BA_DISCOUNT") = 0 Then
                    bRET = True
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

        Return bRET
    End Function

    ''' <summary>
    ''' Prints the settings sheet from dsData, which must hold at least four tables in this order:
    ''' retail fiscal, wholesale fiscal, database settings, users. With fewer tables, the Tables
    ''' indexer throws and the function returns False.
    ''' </summary>
    Function FIN_ISPIS_Postavke_fiskalizacija(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal dsData As DataSet) As Boolean
        Try
            Dim TEMPLATE As String = "ELTAREN.rpt_Postavke_Ispis.rdlc"
            myReport.ReportEmbeddedResource = TEMPLATE

            Dim sCOMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim sCOMPANY_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim sCOMPANY_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            Dim oRepParms As New List(Of ReportParameter)
            oRepParms.Add(New ReportParameter("COMPANY", sCOMPANY, True))
            oRepParms.Add(New ReportParameter("COMPANY_DATA_B1", sCOMPANY_DATA_B1, True))
            oRepParms.Add(New ReportParameter("COMPANY_DATA_B2", sCOMPANY_DATA_B2, True))
            ' The POS header and footer come from the fiscalisation configuration.
            oRepParms.Add(New ReportParameter("ISPIS_POS_HEADER", varConfig_FISKALIZACIJA.MP_POS_HEADER, True))
            oRepParms.Add(New ReportParameter("ISPIS_POS_FOOTER", varConfig_FISKALIZACIJA.MP_POS_FOOTER, True))

            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or Not G_Postavke_DB.FIN_PRINT_LOGO Then
                oRepParms.Add(New ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim imageString = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                oRepParms.Add(New ReportParameter("COMPANY_LOGO", imageString, True))
            End If

            ' A header colour of 0 falls back to Gainsboro. Any other value is read as an ARGB
            ' integer and turned into an HTML colour. For example, -16776961 is 0xFF0000FF and
            ' becomes "#0000FF", with alpha dropped.
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                oRepParms.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(Drawing.Color.Gainsboro), True))
            Else
                oRepParms.Add(New ReportParameter("HEADER_COLOR", System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If

            myReport.DisplayName = "Postavke_PRODUX_" & G_Postavke_DB.COMPANY.CompanyName
            myReport.DisplayName = DRATATO.mod_Functions.RemoveFileIlegalCharacters(myReport.DisplayName)

            myReport.DataSources.Clear()

            Dim dsDataPrint As ReportDataSource = Nothing

            dsDataPrint = New ReportDataSource()
            dsDataPrint.Name = "dt_MP_FISKAL"
            dsDataPrint.Value = dsData.Tables(0)
            myReport.DataSources.Add(dsDataPrint)

            dsDataPrint = New ReportDataSource()
            dsDataPrint.Name = "dt_VP_FISKAL"
            dsDataPrint.Value = dsData.Tables(1)
            myReport.DataSources.Add(dsDataPrint)

            dsDataPrint = New ReportDataSource()
            dsDataPrint.Name = "dt_DB_POSTAVKE"
            dsDataPrint.Value = dsData.Tables(2)
            myReport.DataSources.Add(dsDataPrint)

            dsDataPrint = New ReportDataSource()
            dsDataPrint.Name = "dt_Korisnici"
            dsDataPrint.Value = dsData.Tables(3)
            myReport.DataSources.Add(dsDataPrint)

            ' Here the parameters are set after the data sources; LocalReport accepts either
            ' order.
            myReport.SetParameters(oRepParms)

            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Dispatches on BILL_TYPE_ID. Types 2 and 5 go to the advance print, 7, 8 and margin bills go
    ''' to retail, and 1, 4, 9, 10 and 11 go to wholesale. The type check comes first, so a margin
    ''' bill of type 2 still prints as an advance. Any other type returns False without a message.
    ''' The retail call does not pass bEnglish.
    ''' </summary>
    Function FIN_ISPIS_Racun(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oBill As FIN_Bill, Optional ByVal bIsEuro As Boolean = False, Optional ByVal bSkipTecajAskIfExists As Boolean = False, Optional ByVal bEnglish As Boolean = False) As Boolean
        Try
            If oBill.BILL_TYPE_ID = 2 Or oBill.BILL_TYPE_ID = 5 Then
                Return FIN_ISPIS_Avans(myReport, oBill, bIsEuro, bSkipTecajAskIfExists, bEnglish)
            ElseIf oBill.BILL_TYPE_ID = 7 Or oBill.BILL_TYPE_ID = 8 Or oBill.BL_IS_PP_MARZA Then
                Return FIN_ISPIS_Racun_MP(myReport, oBill, bIsEuro, bSkipTecajAskIfExists)
            ElseIf oBill.BILL_TYPE_ID = 1 Or oBill.BILL_TYPE_ID = 4 Or oBill.BILL_TYPE_ID = 9 Or oBill.BILL_TYPE_ID = 10 Or oBill.BILL_TYPE_ID = 11 Then
                '' 30.12.2014. Dodana vrsta: Predračun avansni 9
                ''11     dodan nov tip dokumenta (prebačaj u veleprodaju)
                Return FIN_ISPIS_Racun_VP(myReport, oBill, bIsEuro, bSkipTecajAskIfExists, bEnglish)
            End If
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Transfer-to-wholesale documents always use the wholesale print, never skip the rate prompt
    ''' and never use the English template.
    ''' </summary>
    Function FIN_ISPIS_PRIJENOS_U_VELEPRODAJU(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, ByVal oBill As FIN_Bill, Optional ByVal bIsEuro As Boolean = False) As Boolean
        Try
            Return FIN_ISPIS_Racun_VP(myReport, oBill, bIsEuro, False, False)
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
