' Prepares a LocalReport for printing a wholesale bill, then reports whether it is ready. First it
' chooses a template: an external .rdlc path from local settings, or an embedded resource chosen
' by currency, language and discount. Next it binds the bill's tables, the settings table and a
' freshly recalculated tax recap as named data sources. It then builds report parameters from
' company settings, the buyer's company record, the bill's own fields and several local and
' database switches. Euro bills may open an exchange-rate dialog whose choice is saved back to the
' bill before SetParameters is called.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Security
Imports DRATATO

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "Fiskalizacija Bill specific"

    ''' <summary>
    ''' Returns True only after every parameter has been set. It returns False when the user
    ''' declines on a missing OIB or address, cancels the rate dialog, or when any exception occurs,
    ''' in which case the message has already been shown.
    ''' </summary>
    Public Function FIN_ISPIS_Racun_VP(ByRef myReport As Microsoft.Reporting.WinForms.LocalReport, oBill As FIN_Bill, Optional bIsEuro As Boolean = False, Optional bSkipTecajAskIfExists As Boolean = False, Optional bEnglish As Boolean = False) As Boolean
        Try
            Dim sTEMPLATE_BILL As String = ""
            ' Euro is tested before English, so a call with both flags set uses the euro template
            ' and ignores bEnglish here. Later, bEnglish still affects the fixed description.
            If bIsEuro Then
                ' A non-blank local path wins over the embedded templates. Clearing
                ' ReportEmbeddedResource makes the report load from the file path. External images
                ' are enabled on the viewer's own LocalReport, not on the myReport argument.
                If G_Postavke_LOCAL.TEMPLATE_BILL_VP_EUR IsNot Nothing AndAlso G_Postavke_LOCAL.TEMPLATE_BILL_VP_EUR.Trim <> "" Then
                    sTEMPLATE_BILL = G_Postavke_LOCAL.TEMPLATE_BILL_VP_EUR.Trim
                    rptViewer.ProcessingMode = ProcessingMode.Local
                    myReport.ReportPath = sTEMPLATE_BILL
                    myReport.ReportEmbeddedResource = ""
                    rptViewer.LocalReport.EnableExternalImages = True
                Else
                    ' FIN_FOOL_EUR_BILL picks between the two embedded euro layouts.
                    If G_Postavke_DB.FIN_FOOL_EUR_BILL Then
                        sTEMPLATE_BILL = "ELTAREN.BILL_EUR_VP_FOOL.rdlc"
                    Else
                        sTEMPLATE_BILL = "ELTAREN.BILL_EUR_VP.rdlc"
                    End If
                    myReport.ReportEmbeddedResource = sTEMPLATE_BILL
                End If
            ElseIf bEnglish Then
                ' English bills always use embedded templates, and the only choice is whether the
                ' bill carries a discount, as judged by HaveBillRabat.
                If HaveBillRabat(oBill) Then
                    sTEMPLATE_BILL = "ELTAREN.BILL_VP_ENG.rdlc"
                Else
                    sTEMPLATE_BILL = "ELTAREN.BILL_VP_ENG_NO_RABAT.rdlc"
                End If
                myReport.ReportEmbeddedResource = sTEMPLATE_BILL
            Else
                If G_Postavke_LOCAL.TEMPLATE_BILL_VP IsNot Nothing AndAlso G_Postavke_LOCAL.TEMPLATE_BILL_VP.Trim <> "" Then
                    sTEMPLATE_BILL = G_Postavke_LOCAL.TEMPLATE_BILL_VP.Trim
                    rptViewer.ProcessingMode = ProcessingMode.Local
                    myReport.ReportPath = sTEMPLATE_BILL
                    myReport.ReportEmbeddedResource = ""
                    rptViewer.LocalReport.EnableExternalImages = True
                Else
                    ' The no-discount layout is used only when this setting is on and the bill has
                    ' no discount; in every other case the standard layout is used.
                    If G_Postavke_LOCAL.FIN_USE_NO_RABAT_TAMPLATE_FOR_VP_OFF_BILL Then
                        If HaveBillRabat(oBill) Then
                            sTEMPLATE_BILL = "ELTAREN.BILL_VP.rdlc"
                        Else
                            sTEMPLATE_BILL = "ELTAREN.BILL_VP_NO_RABAT.rdlc"
                        End If
                    Else
                        sTEMPLATE_BILL = "ELTAREN.BILL_VP.rdlc"
                    End If
                    myReport.ReportEmbeddedResource = sTEMPLATE_BILL
                End If
            End If
            If sTEMPLATE_BILL = "" Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' Clearing first keeps repeated calls on the same report from piling up duplicate data
            ' sources. Each name must match a dataset name in the chosen template.
            myReport.DataSources.Clear()
            Dim rd1 As New Microsoft.Reporting.WinForms.ReportDataSource
            rd1.Name = "ARTIKLI"
            rd1.Value = oBill.dtArticals
            myReport.DataSources.Add(rd1)
            rd1 = New Microsoft.Reporting.WinForms.ReportDataSource
            rd1.Name = "AVANSI"
            rd1.Value = oBill.dtAVANSI
            myReport.DataSources.Add(rd1)
            rd1 = New Microsoft.Reporting.WinForms.ReportDataSource
            rd1.Name = "ZAGLAVLJE"
            rd1.Value = oBill.dtZaglavlje
            myReport.DataSources.Add(rd1)
            rd1 = New Microsoft.Reporting.WinForms.ReportDataSource
            rd1.Name = "AMBALAZA"
            rd1.Value = oBill.dtAmbalaza
            myReport.DataSources.Add(rd1)
            Dim rd As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
            rd.Name = "dtPostavkeRacun"
            rd.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rd)
            Dim rdd As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
            rdd.Name = "dtTaxes"
            ' The tax recap is rebuilt just before PDV_DTable is bound, so the printed tax rows
            ' reflect the bill's current items.
            oBill.RekapitulacijaPoreza_RecalculateAll(True)
            rdd.Value = oBill.PDV_DTable
            myReport.DataSources.Add(rdd)
            Dim companyName As String = ""
            Dim COMPANY_DATA_B1 As String = ""
            Dim COMPANY_DATA_B2 As String = ""
            Dim parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            companyName = G_Postavke_DB.COMPANY.CompanyName
            COMPANY_DATA_B1 = G_Postavke_DB.COMPANY_DATA_B1
            ' The branch line is appended only when the setting is on and the bill has a street.
            ' Because And is not short-circuiting, both sides are always evaluated. Without a
            ' branch name the new line reads "Poslovnica: street, settlement"; with one it reads
            ' "name, street, settlement".
            If G_Postavke_DB.FIN_PODRUZNICA_PRINT And oBill.PP_ADR_ULICA <> "" Then
                If oBill.PP_NAZIV = "" Then
                    COMPANY_DATA_B1 = COMPANY_DATA_B1 & vbNewLine & "Poslovnica: "
                    COMPANY_DATA_B1 = COMPANY_DATA_B1 & oBill.PP_ADR_ULICA & ", " & oBill.PP_ADR_NASELJE
                Else
                    COMPANY_DATA_B1 = COMPANY_DATA_B1 & vbNewLine & oBill.PP_NAZIV & ", " & oBill.PP_ADR_ULICA & ", " & oBill.PP_ADR_NASELJE
                End If
            End If
            COMPANY_DATA_B2 = G_Postavke_DB.COMPANY_DATA_B2
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY", companyName, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B1", COMPANY_DATA_B1, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_DATA_B2", COMPANY_DATA_B2, True))
            ' The report receives PRINT_SIFRA as the number 1 or 0 rather than as a Boolean.
            If G_Postavke_DB.SET_SIFRA_ISPIS Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", 1, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("PRINT_SIFRA", 0, True))
            End If
            Dim buyercontact As String = ""
            ' When the bill's company has a head company, the loaded record becomes OHead and the
            ' head company becomes the printed buyer. Both records are passed to
            ' CreateCompanyDetailPrint.
            Dim oBuyer As New BASE_Company(oBill.COMPANY_ID, "")
            Dim OHead As BASE_Company = Nothing
            If oBuyer.HEAD_COMPANY_ID > 0 Then
                OHead = oBuyer
                oBuyer = New BASE_Company(oBuyer.HEAD_COMPANY_ID, "")
            End If
            ' A Company_ID of 0 means the bill has no buyer company, so the buyer text stays
            ' empty. The display name is built from the bill number with "/" replaced by "_", for
            ' example "7/1/1" becomes "RN_7_1_1", with the contact name appended when there is
            ' one.
            If oBuyer.Company_ID = 0 Then
                If oBill.CONTACT_NAME <> "" Then
                    myReport.DisplayName = "RN_" & oBill.BROJRACUNA.Replace("/", "_") & "_" & oBill.CONTACT_NAME
                Else
                    myReport.DisplayName = "RN_" & oBill.BROJRACUNA.Replace("/", "_")
                End If
                buyercontact = ""
            Else
                myReport.DisplayName = "RN_" & oBill.BROJRACUNA.Replace("/", "_") & "_" & oBuyer.CompanyName
                ' Only Nothing triggers these questions; an empty OIB or street passes without
                ' asking. Answering No stops the print and returns False.
                If oBuyer.OIB Is Nothing Then
                    If MessageBox.Show("Nije unesen OIB! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
                If oBuyer.ADDRES_STREET Is Nothing Then
                    If MessageBox.Show("Nije unesea adresa firme! Želite li nastaviti s ispisom?", "Upit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
                buyercontact = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oBuyer, OHead, bIsEuro)
            End If
            ' DisplayName is the name the viewer suggests when exporting, so characters that are
            ' not allowed in file names are removed.
            myReport.DisplayName = DRATATO.mod_Functions.RemoveFileIlegalCharacters(myReport.DisplayName)
            ' For bills without a company, the contact block is built from the contact ID with the
            ' phone and OIB switches; otherwise only the contact name is added. Trim removes the
            ' leading line break when no company text came first, so "" plus a line break plus "X"
            ' becomes "X".
            If G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL Then
                If oBill.CONTACT_NAME <> "" Then
                    If oBill.COMPANY_ID = 0 Then
                        buyercontact = buyercontact + vbNewLine + DRATATO.mod_Functions.CreateBillContactDetailPrint(G_Postavke_LOCAL.FIN_PRINT_CONTACT_PHONE, G_Postavke_LOCAL.FIN_PRINT_CONTACT_OIB, oBill.CONTACT_ID)
                        buyercontact = buyercontact.Trim
                    Else
                        buyercontact = buyercontact + vbNewLine + oBill.CONTACT_NAME
                        buyercontact = buyercontact.Trim
                    End If
                End If
            End If
            ' BILL_DETAIL is one string of line-separated values in a fixed order: date (with the
            ' premises settlement when enabled), due date, delivery date, the invoicing user, and
            ' the payment type.
            Dim billdetail As String = ""
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_LOCATION Then
                ' Bill type 11 takes the settlement from G_POSLOVNI_PROSTOR_MP; every other type
                ' takes it from G_POSLOVNI_PROSTOR_VP.
                If oBill.BILL_TYPE_ID = 11 Then
                    billdetail = billdetail + mod_Global_FIN.G_POSLOVNI_PROSTOR_MP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                Else
                    billdetail = billdetail + mod_Global_FIN.G_POSLOVNI_PROSTOR_VP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
                End If
            Else
                billdetail = billdetail & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine
            End If
            billdetail = billdetail & Mod_Main.DateToString(oBill.DATE_VALUTA, False) & vbNewLine
            billdetail = billdetail & Mod_Main.DateToString(oBill.DATE_DELIVERED, False) & vbNewLine

            ' The user's marking is printed when it is not blank; otherwise the user value is
            ' printed.
            If oBill.USER_FACTURED_OZNAKA.Trim <> "" Then
                billdetail = billdetail & oBill.USER_FACTURED_OZNAKA
            Else
                billdetail = billdetail & oBill.USER_FACTURED
            End If

            billdetail = billdetail & vbNewLine & oBill.PAYMENT_TYPE
            ' The logo bytes reach the report as a Base64 string. An empty string is passed when
            ' there is no logo or logo printing is off; Or evaluates both sides.
            If G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", "", True))
            Else
                Dim logo As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("COMPANY_LOGO", logo, True))
            End If
            ' A stored colour of 0 means Gainsboro, which ToHtml returns as the colour name. Any
            ' other value is read as ARGB and becomes "#RRGGBB" with alpha dropped, for example
            ' &HFF0000 gives "#FF0000".
            If G_Postavke_DB.BOJA_ZAGLAVLJA = 0 Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro), True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA)), True))
            End If
            ' IMG_BARCODE is added only for transaction bills when barcode printing is on;
            ' otherwise the parameter is not set at all. IMG_QR_CODE, by contrast, is set on every
            ' print.
            If G_Postavke_DB.FIN_PRINT_BARCODE And oBill.IS_TRANSAKCIJSKI Then
                Dim img_BarCode As String = DRATATO.mod_Functions.Get_2D_BarCodeImageString(oBill.Get_2D_BARCODE_TXT)
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IMG_BARCODE", img_BarCode, True))
            End If
            Dim img_QR_CODE As String = ""
            img_QR_CODE = DRATATO.mod_Functions.Get_QR_CodeImageString(oBill.Get_QR_CODE_TXT)
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IMG_QR_CODE", img_QR_CODE, True))
            ' This flag is never changed, so SHOW_PAYMENT_TYPE is always sent as True.
            Dim isShowPayType As Boolean = True
            ' Euro or English prints use the euro description only when it is non-empty; otherwise
            ' they fall back to the default description.
            If (bIsEuro Or bEnglish) And G_Postavke_DB.FIN_BILL_DESCRIPTION_EUR <> "" Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_FIX_DESC", G_Postavke_DB.FIN_BILL_DESCRIPTION_EUR, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_FIX_DESC", G_Postavke_DB.BILL_DESCRIPTION, True))
            End If
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_PAYMENT_TYPE", isShowPayType, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BUYER", buyercontact, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("R_number", oBill.BROJRACUNA, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_DETAIL", billdetail, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("RN_VERSION", oBill.BL_VERSION, True))
            If G_Postavke_LOCAL.FIN_IS_KUPAC_POSITION_RIGHT Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("RN_BUYER_ALLIGMENT", 1, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("RN_BUYER_ALLIGMENT", 0, True))
            End If
            ' The reference-number sentence is appended to the description only when this setting
            ' is on and the payment's fiscal sign is "T". Its language follows bIsEuro, not
            ' bEnglish, and the number is prefixed with "00".
            If G_Postavke_LOCAL.FIN_PRINT_POZIV_NA_BROJ And oBill.PAYMENT_TYPE_FISKAL_SIGN = "T" Then
                If bIsEuro Then
                    Dim desc2 As String = "When paying, please quote the reference number 00  " & oBill.POZIV_NA_BROJ
                    parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BillDesc", oBill.DESCRIPTION & vbNewLine & desc2, True))
                Else
                    Dim desc2 As String = "Prilikom plaćanja molimo pozovite se na broj 00  " & oBill.POZIV_NA_BROJ
                    parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BillDesc", oBill.DESCRIPTION & vbNewLine & desc2, True))
                End If
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BillDesc", oBill.DESCRIPTION, True))
            End If
            If G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_TYPE", G_Postavke_DB.BILL_VRSTA_ISPIS, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_TYPE", "", True))
            End If
            ' IS_IN_PDV is False when the company is outside the VAT setting and the bill's PDV is
            ' zero, or whenever BL_IS_PP_MARZA is set.
            If (G_Postavke_DB.FIN_IS_IN_PDV = False And oBill.PDV = 0.0) Or oBill.BL_IS_PP_MARZA Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IS_IN_PDV", False, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IS_IN_PDV", True, True))
            End If
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_JIR", oBill.Fisk_fis_jir, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_ZASTITNI_KOD", oBill.Fisk_zastitni_kod, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BILL_PARAGON", oBill.Fisk_fis_paragon_broj, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_PREUZEO", G_Postavke_LOCAL.FIN_BILL_PREUZEO_SHOW, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_PAKIRANJA_IN_BILL", G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("FIN_SHOW_BARKOD", False, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BL_PP_PERCENTAGE", oBill.PP_PERCENTAGE, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BL_PP_OSNOVICA", oBill.PP_OSNOVICA, True))
            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("BL_PP_IZNOS", oBill.PP_IZNOS, True))
            ' Non-type-11 bills with a warehouse above 0 always print as a delivery note. Type 11
            ' bills do so only when MP_RACUN_OTPREMNICA_PRINT is on.
            If oBill.SKLADISTE_ID > 0 And oBill.BILL_TYPE_ID <> 11 Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IS_OTPREMNICA", True, True))
            ElseIf oBill.BILL_TYPE_ID = 11 And G_Postavke_LOCAL.MP_RACUN_OTPREMNICA_PRINT Then
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IS_OTPREMNICA", True, True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("IS_OTPREMNICA", False, True))
            End If
            If G_Postavke_LOCAL.FIN_BILL_PRINT_COPPY Then
                ' When copy marking is enabled, every bill that IsLastBill does not report as the
                ' last one is marked as a copy.
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_COPPY", Not mod_Functions.IsLastBill(oBill.ID), True))
            Else
                parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("SHOW_COPPY", False, True))
            End If

            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("DESCRIPTION_FONT_SIZE", G_Postavke_DB.FIN_DESC_FONT_SIZE, True))

            If bIsEuro Then
                ' And binds tighter than Or, so the stored rate is used without asking when the
                ' document is locked, even if that rate is 0, or when skipping was requested and a
                ' positive rate exists. In all other euro cases the user is asked.
                If mod_Functions.IsDodumentLocked(oBill, False) Or bSkipTecajAskIfExists And oBill.BL_EUR_TECAJ > 0 Then
                    parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("EUR_TECAJ", oBill.BL_EUR_TECAJ, True))
                Else
                    ' The dialog starts from the bill date and its current rate. Cancelling it
                    ' returns False before any parameters are applied.
                    Using frmVal As New frm_BASE_ValutaDate(oBill.DATE_DOCUMENT, oBill.BL_EUR_TECAJ)
                        If frmVal.ShowDialog = Windows.Forms.DialogResult.OK Then
                            ' Choosing a different rate saves it to the bill. If saving throws, the
                            ' print is aborted and the error is shown.
                            parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("EUR_TECAJ", frmVal.CHOSED_VALUE, True))
                            If oBill.BL_EUR_TECAJ <> frmVal.CHOSED_VALUE Then
                                oBill.BL_EUR_TECAJ = frmVal.CHOSED_VALUE
                                oBill.UpdateTecaj()
                            End If
                        Else
                            Return False
                        End If
                    End Using

                End If
            End If

            ' All parameters are applied in one call. A parameter the template does not define
            ' makes this throw, and the Catch handles it.
            myReport.SetParameters(parameters)
            Return True
        Catch ex As Exception
            ' The inner exception's message is preferred when present, and every failure path ends
            ' with False.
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
