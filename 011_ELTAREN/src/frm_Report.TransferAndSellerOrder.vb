' Prepares a LocalReport (RDLC) for three printouts: a transfer document, a seller order or
' supplier order or inquiry, and an HZZO prescription bill. Each print function follows the same
' sequence. It picks a template, clears and rebinds the named data sources, collects every
' ReportParameter from the document object and the global settings (G_Postavke_DB,
' G_Postavke_LOCAL, G_RM_POSTAVKE), and passes them in one SetParameters call. It returns True on
' success; on any exception it shows the message and returns False, so callers should only render
' when True comes back. Two helper functions report whether any row of an offer's article table
' carries a non-zero discount.
Imports Microsoft.Reporting.WinForms
Imports System
Imports System.Drawing.Printing


Imports DRATATO
Imports System.Windows.Forms

Partial Public Class frm_Report
    Inherits System.Windows.Forms.Form

#Region "FINANCIJSKE ISPRAVE"
    ''' <summary>
    ''' Builds the transfer printout from the embedded template. The caller's LocalReport is
    ''' configured in place, and the return value only signals whether setup finished without an
    ''' exception.
    ''' </summary>
    Public Function FIN_ISPIS_PRIJNOS_VELEPRODAJA(ByRef myReport As LocalReport, oBill As FIN_Bill) As Boolean
        Try
            Dim ReportName As String = ""

            ReportName = "ELTAREN.rpt_ISPIS_PRIJENOS_VELEPRODAJA.rdlc"
            myReport.ReportEmbeddedResource = ReportName

            If (ReportName = "") Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' Clearing first means a LocalReport reused from an earlier print does not keep old
            ' sources. Each Name must match a dataset name declared in the template.
            myReport.DataSources.Clear()
            Dim rptDataSource As New ReportDataSource
            rptDataSource.Name = "ARTIKLI"
            rptDataSource.Value = oBill.dtArticals
            myReport.DataSources.Add(rptDataSource)

            rptDataSource = New ReportDataSource
            rptDataSource.Name = "AVANSI"
            rptDataSource.Value = oBill.dtAVANSI
            myReport.DataSources.Add(rptDataSource)

            rptDataSource = New ReportDataSource
            rptDataSource.Name = "dtPostavkeRacun"
            rptDataSource.Value = G_Postavke_DB.DT_DATA
            myReport.DataSources.Add(rptDataSource)


            Dim Parameters As New List(Of ReportParameter)

            Dim COMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMP_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMP_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2
            Parameters.Add(New ReportParameter("COMPANY", COMPANY))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B1", COMP_DATA_B1))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B2", COMP_DATA_B2))
            ' The code passes PRINT_SIFRA as 1 or 0, not as a Boolean.
            If (G_Postavke_DB.SET_SIFRA_ISPIS) Then
                Parameters.Add(New ReportParameter("PRINT_SIFRA", 1))
            Else
                Parameters.Add(New ReportParameter("PRINT_SIFRA", 0))
            End If
            Dim BUYER As String = ""

            ' When the billed company has a head company, the head company becomes the printed
            ' buyer and the billed company is passed as the second argument. For example, company
            ' 42 with HEAD_COMPANY_ID 7 prints company 7, with 42 passed alongside it.
            Dim oBuyer As New BASE_Company(oBill.COMPANY_ID)
            Dim oBuyerHeadCompany As BASE_Company = Nothing
            If (oBuyer.HEAD_COMPANY_ID > 0) Then
                oBuyerHeadCompany = oBuyer
                oBuyer = New BASE_Company(oBuyer.HEAD_COMPANY_ID)
            End If


            ' A buyer whose Company_ID is 0 gives an empty buyer block and a display name without
            ' a company. The display name has slashes replaced, so bill "12/1/1" becomes
            ' "PRIJENOS_12_1_1".
            If (oBuyer.Company_ID = 0) Then
                myReport.DisplayName = "PRIJENOS_" & oBill.BROJRACUNA.Replace("/", "_")
                BUYER = ""
            Else
                myReport.DisplayName = "PRIJENOS_" & oBill.BROJRACUNA.Replace("/", "_") & "_" & oBuyer.CompanyName
                BUYER = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oBuyer, oBuyerHeadCompany, False)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            ' The contact is added only when the setting is on and a contact name exists. Without
            ' a company, the full contact block is built from CONTACT_ID; otherwise only the name
            ' is appended. Trim removes the leading newline when BUYER was still empty.
            If (G_Postavke_DB.FIN_ALLOW_PRINT_CONTACT_BILL) Then
                If (oBill.CONTACT_NAME <> "") Then

                    If (oBill.COMPANY_ID = 0) Then
                        BUYER = BUYER & vbNewLine & DRATATO.mod_Functions.CreateBillContactDetailPrint(G_Postavke_LOCAL.FIN_PRINT_CONTACT_PHONE, G_Postavke_LOCAL.FIN_PRINT_CONTACT_OIB, oBill.CONTACT_ID)
                        BUYER = BUYER.Trim()
                    Else
                        BUYER = BUYER & vbNewLine & oBill.CONTACT_NAME
                        BUYER = BUYER.Trim()
                    End If
                End If
            End If


            ' BILL_DETAIL is a single newline-separated string, so line order matters: document
            ' date (optionally prefixed by place), currency date, delivery date, user, payment
            ' type.
            Dim BILL_DETAIL As String = ""

            If (G_Postavke_DB.FIN_BILL_PRINT_BILL_LOCATION) Then
                ' Bill type 11 takes the place from G_POSLOVNI_PROSTOR_MP; every other type uses
                ' G_POSLOVNI_PROSTOR_VP.
                If (oBill.BILL_TYPE_ID = 11) Then
                    BILL_DETAIL = BILL_DETAIL & G_POSLOVNI_PROSTOR_MP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine

                Else
                    BILL_DETAIL = BILL_DETAIL & G_POSLOVNI_PROSTOR_VP.v_adresa_naselje & ", " & Mod_Main.DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine

                End If
            Else
                BILL_DETAIL = BILL_DETAIL & DateToString(oBill.DATE_DOCUMENT, True) & vbNewLine

            End If


            BILL_DETAIL = BILL_DETAIL & DateToString(oBill.DATE_VALUTA, False) & vbNewLine
            BILL_DETAIL = BILL_DETAIL & DateToString(oBill.DATE_DELIVERED, False) & vbNewLine
            ' The user mark is preferred whenever it is non-blank after trimming; otherwise the
            ' factured user is printed.
            If (oBill.USER_FACTURED_OZNAKA.Trim <> "") Then
                BILL_DETAIL = BILL_DETAIL & oBill.USER_FACTURED_OZNAKA
            Else
                BILL_DETAIL = BILL_DETAIL & oBill.USER_FACTURED
            End If
            BILL_DETAIL = BILL_DETAIL & vbNewLine & oBill.PAYMENT_TYPE

            ' The logo travels as a base64 string. An empty string is sent when there is no logo
            ' or logo printing is turned off.
            If (G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False) Then
                Parameters.Add(New ReportParameter("COMPANY_LOGO", ""))
            Else
                Dim logo_base64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                Parameters.Add(New ReportParameter("COMPANY_LOGO", logo_base64))
            End If

            ' A stored value of 0 means the default Gainsboro colour. Any other value is read as
            ' ARGB and converted to an HTML colour, so -16776961 (0xFF0000FF) becomes "#0000FF".
            If (G_Postavke_DB.BOJA_ZAGLAVLJA = 0) Then
                Parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro)))
            Else
                Parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))))
            End If

            ' IMG_BARCODE is only set when barcode printing is enabled. Otherwise this method does
            ' not supply that parameter at all.
            If (G_Postavke_DB.FIN_PRINT_BARCODE) Then
                Dim imgBarode = DRATATO.mod_Functions.GetBarCodeImageString(oBill.BROJRACUNA, 560, 90)
                Parameters.Add(New ReportParameter("IMG_BARCODE", imgBarode))
            End If

            ' The payment type is always shown on this printout.
            Dim SHOW_PAYMENT_TYPE As Boolean = True

            Parameters.Add(New ReportParameter("BILL_FIX_DESC", G_Postavke_DB.BILL_DESCRIPTION))
            Parameters.Add(New ReportParameter("SHOW_PAYMENT_TYPE", SHOW_PAYMENT_TYPE))

            Parameters.Add(New ReportParameter("BUYER", BUYER))
            Parameters.Add(New ReportParameter("R_number", oBill.BROJRACUNA))

            Parameters.Add(New ReportParameter("BILL_DETAIL", BILL_DETAIL))
            If (G_Postavke_LOCAL.FIN_PRINT_POZIV_NA_BROJ = True And oBill.PAYMENT_TYPE_FISKAL_SIGN = "T") Then
                Parameters.Add(New ReportParameter("BillDesc", oBill.DESCRIPTION))
            Else
                Parameters.Add(New ReportParameter("BillDesc", oBill.DESCRIPTION))
            End If

            If (G_Postavke_DB.FIN_BILL_PRINT_BILL_TYPE) Then
                Parameters.Add(New ReportParameter("BILL_TYPE", G_Postavke_DB.BILL_VRSTA_ISPIS))
            Else
                Parameters.Add(New ReportParameter("BILL_TYPE", ""))
            End If


            ' In VB, And binds tighter than Or. IS_IN_PDV is therefore False when either the VAT
            ' setting is off and PDV is 0, or the bill is a margin bill.
            If (G_Postavke_DB.FIN_IS_IN_PDV = False And oBill.PDV = 0 Or oBill.BL_IS_PP_MARZA = True) Then
                Parameters.Add(New ReportParameter("IS_IN_PDV", False))
            Else
                Parameters.Add(New ReportParameter("IS_IN_PDV", True))
            End If

            Parameters.Add(New ReportParameter("BILL_JIR", oBill.Fisk_fis_jir))
            Parameters.Add(New ReportParameter("BILL_ZASTITNI_KOD", oBill.Fisk_zastitni_kod))
            Parameters.Add(New ReportParameter("BILL_PARAGON", oBill.Fisk_fis_paragon_broj))
            Parameters.Add(New ReportParameter("SHOW_PREUZEO", G_Postavke_LOCAL.FIN_BILL_PREUZEO_SHOW))
            Parameters.Add(New ReportParameter("SHOW_PAKIRANJA_IN_BILL", G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_BILL))
            Parameters.Add(New ReportParameter("FIN_SHOW_BARKOD", False))

            Parameters.Add(New ReportParameter("BL_PP_PERCENTAGE", oBill.PP_PERCENTAGE))
            Parameters.Add(New ReportParameter("BL_PP_OSNOVICA", oBill.PP_OSNOVICA))
            Parameters.Add(New ReportParameter("BL_PP_IZNOS", oBill.PP_IZNOS))

            ' The document is marked as a delivery note in two cases: a warehouse is set on a
            ' non-11 bill type, or the bill is type 11 and the local setting asks for it.
            If (oBill.SKLADISTE_ID > 0 And oBill.BILL_TYPE_ID <> 11) Then
                Parameters.Add(New ReportParameter("IS_OTPREMNICA", True))
            ElseIf (oBill.BILL_TYPE_ID = 11 And G_Postavke_LOCAL.MP_RACUN_OTPREMNICA_PRINT = True) Then
                Parameters.Add(New ReportParameter("IS_OTPREMNICA", True))
            Else
                Parameters.Add(New ReportParameter("IS_OTPREMNICA", False))
            End If

            ' With copy printing on, SHOW_COPPY is True only when IsLastBill returns False for
            ' this bill ID.
            If (G_Postavke_LOCAL.FIN_BILL_PRINT_COPPY) Then
                Parameters.Add(New ReportParameter("SHOW_COPPY", (Not IsLastBill(oBill.ID))))
            Else
                Parameters.Add(New ReportParameter("SHOW_COPPY", False))
            End If


            ' All parameters are applied in one call. A name unknown to the template throws here
            ' and ends up in the Catch below.
            myReport.SetParameters(Parameters)


            Return True
        Catch ex As Exception
            ' The inner exception's message is shown when one exists, since it usually carries the
            ' more specific cause.
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Configures the order printout. The template depends on the picture setting and the supplier
    ''' flag, and IsUpit switches the title and file-name prefix between inquiry and order.
    ''' </summary>
    Public Function FIN_ISPIS_ProdajniNalog(ByRef myReport As LocalReport, oProdajniNalog As FIN_SellerOrder, Optional IsUpit As Boolean = False) As Boolean
        Try
            Dim ReportName As String = ""

            ' The RM settings are loaded lazily on first use, because the next line reads them.
            If (G_RM_POSTAVKE Is Nothing) Then
                mod_Functions.Load_Postavke_RM()
            End If

            ' The picture template needs an IMG_SLIKA column of base64 strings derived from
            ' SOA_IMAGE. An existing column is removed first, because adding a duplicate column
            ' name would throw on a second print. This changes the caller's table.
            If (G_RM_POSTAVKE.HAVE_PICTURE_IN_PURCHASE_ORDER_STAVKA = True) Then

                ReportName = "ELTAREN.rpt_ISPIS_ProdajniNalog_SLIKA.rdlc"
                myReport.ReportEmbeddedResource = ReportName


                If (oProdajniNalog.dtArticals.Columns.Contains("IMG_SLIKA")) Then
                    oProdajniNalog.dtArticals.Columns.Remove("IMG_SLIKA")
                End If

                oProdajniNalog.dtArticals.Columns.Add("IMG_SLIKA")
                'SOA_IMAGE
                For i = 0 To oProdajniNalog.dtArticals.Rows.Count - 1
                    Dim imageByte As Byte() = GetValue(oProdajniNalog.dtArticals.Rows(i), "SOA_IMAGE")
                    ' Rows without image bytes get an empty string rather than a null cell.
                    If (imageByte Is Nothing) Then
                        oProdajniNalog.dtArticals.Rows(i).Item("IMG_SLIKA") = ""
                        Continue For
                    End If
                    Dim picString As String = Convert.ToBase64String(imageByte)
                    oProdajniNalog.dtArticals.Rows(i).Item("IMG_SLIKA") = picString
                Next
            Else

                ' Supplier orders use an external template file. Setting ReportPath and blanking
                ' the embedded resource ensures the file path is what loads, and external images
                ' are enabled on the viewer's report.
                If (oProdajniNalog.SO_IS_NARUDZBA_DOBAVLJACA = True) Then
                    ReportName = G_RM_POSTAVKE.TEMPLATE_PATH_NARUDZBA_DOBAVLJACA

                    rptViewer.ProcessingMode = ProcessingMode.Local
                    myReport.ReportPath = ReportName
                    myReport.ReportEmbeddedResource = ""
                    rptViewer.LocalReport.EnableExternalImages = True

                    myReport.ReportPath = ReportName

                End If

            End If


            ' This is the fallback when no branch chose a template. It also applies when the
            ' configured supplier template path is empty.
            If ReportName = "" Then
                ReportName = "ELTAREN.rpt_ISPIS_ProdajniNalog.rdlc"
                myReport.ReportEmbeddedResource = ReportName
            End If


            Dim rptDataSource As New ReportDataSource
            rptDataSource.Name = "ARTIKLI"
            rptDataSource.Value = oProdajniNalog.dtArticals
            ' The sources are cleared before the first add, so any sources from an earlier report
            ' are dropped.
            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource)

            rptDataSource = New ReportDataSource
            rptDataSource.Name = "DT_ZAGLAVLJE"
            rptDataSource.Value = oProdajniNalog.dtZaglavlje
            myReport.DataSources.Add(rptDataSource)


            Dim Parameters As New List(Of ReportParameter)

            Dim BUYER As String = ""

            ' The display name is the order label plus either the contact or the company name. It
            ' is cleaned and then prefixed, so label "SO-5" with company "Firma" becomes
            ' "NARUDZBA_SO-5_Firma".
            If (oProdajniNalog.COMPANY_ID = 0) Then
                If (oProdajniNalog.CONTACT_NAME <> "") Then

                    myReport.DisplayName = oProdajniNalog.SO_LABELA + "_" + oProdajniNalog.CONTACT_NAME
                Else
                    myReport.DisplayName = oProdajniNalog.SO_LABELA
                End If
                BUYER = ""
            Else
                myReport.DisplayName = oProdajniNalog.SO_LABELA + "_" + oProdajniNalog.COMPANY_NAME
                Dim oBuyer As New BASE_Company(oProdajniNalog.COMPANY_ID)
                BUYER = DRATATO.mod_Functions.CreateCompanyDetailPrint(False, oBuyer)
            End If
            myReport.DisplayName = RemoveFileIlegalCharacters(myReport.DisplayName)

            If (IsUpit) Then
                myReport.DisplayName = "UPIT_" + myReport.DisplayName
            Else
                myReport.DisplayName = "NARUDZBA_" + myReport.DisplayName
            End If

            ' This runs only when CONTACT_ID differs from its default value. Without a company,
            ' the buyer block is replaced entirely with the contact's name, street, town with ZIP
            ' (town held in sPhone), and OIB. With a company, the contact person, phone and fax
            ' are appended to the company block.
            If (Not oProdajniNalog.CONTACT_ID = Nothing) Then
                Dim oContact As New BASE_Contact(oProdajniNalog.CONTACT_ID)
                If (oProdajniNalog.COMPANY_ID = 0) Then
                    Dim sPhone As String = ""
                    BUYER = oContact.FIRST_NAME
                    If (oContact.Street <> "") Then
                        BUYER = BUYER & vbNewLine & oContact.Street
                    End If

                    If (oContact.Town = "") Then
                        sPhone = ""
                    Else
                        sPhone = oContact.Town
                    End If

                    If (oContact.ZIP = "") Then
                        BUYER = BUYER & vbNewLine & sPhone
                    Else
                        BUYER = BUYER & vbNewLine & sPhone & ", " & oContact.ZIP
                    End If

                    If (oContact.OIB <> "") Then
                        BUYER = BUYER & vbNewLine & "OIB: " & oContact.OIB
                    End If
                Else
                    BUYER = BUYER & vbNewLine & "Kontakt osoba: " & oProdajniNalog.CONTACT_NAME

                    If (oContact.PhoneWork <> "") Then
                        BUYER = BUYER & vbNewLine & "Telefon: " & oContact.PhoneWork
                    End If
                    If (oContact.FAX <> "") Then
                        BUYER = BUYER & vbNewLine & "FAX: " & oContact.FAX
                    End If

                End If
            End If

            Dim DESCRIPTION As String = G_Postavke_DB.OFFER_DESCRIPTION
            Parameters.Add(New ReportParameter("BUYER", BUYER))
            Dim COMPANY As String = G_Postavke_DB.COMPANY.CompanyName
            Dim COMP_DATA_B1 As String = G_Postavke_DB.COMPANY_DATA_B1
            Dim COMP_DATA_B2 As String = G_Postavke_DB.COMPANY_DATA_B2

            Parameters.Add(New ReportParameter("COMPANY", COMPANY))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B1", COMP_DATA_B1))
            Parameters.Add(New ReportParameter("COMPANY_DATA_B2", COMP_DATA_B2))

            Parameters.Add(New ReportParameter("SELLER_ORDER_LABEL", oProdajniNalog.SO_LABELA))

            Parameters.Add(New ReportParameter("DESCRIPTION", oProdajniNalog.DESCRIPTION))
            Parameters.Add(New ReportParameter("SO_DATUM", Mod_Main.DateToString(oProdajniNalog.DATE_DOCUMENT, False)))


            Parameters.Add(New ReportParameter("PONUDA_BROJ", oProdajniNalog.OFFER_LABEL))
            Parameters.Add(New ReportParameter("SO_SASTAVIO", oProdajniNalog.USER_CREATED))
            ' IS_UPIT lets the template switch its own content between inquiry and order.
            Parameters.Add(New ReportParameter("IS_UPIT", IsUpit))
            If (G_Postavke_DB.SET_SIFRA_ISPIS) Then
                Parameters.Add(New ReportParameter("PRINT_SIFRA", 1))
            Else
                Parameters.Add(New ReportParameter("PRINT_SIFRA", 0))
            End If


            If (G_Postavke_DB.COMPANY_LOGO Is Nothing Or G_Postavke_DB.FIN_PRINT_LOGO = False) Then
                Parameters.Add(New ReportParameter("COMPANY_LOGO", ""))
            Else
                Dim logo_base64 As String = Convert.ToBase64String(G_Postavke_DB.COMPANY_LOGO)
                Parameters.Add(New ReportParameter("COMPANY_LOGO", logo_base64))
            End If

            If (G_Postavke_DB.BOJA_ZAGLAVLJA = 0) Then
                Parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(System.Drawing.Color.Gainsboro)))
            Else
                Parameters.Add(New ReportParameter("HEADER_COLOR", ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(G_Postavke_DB.BOJA_ZAGLAVLJA))))
            End If
            ' The title is one of three texts: supplier inquiry, supplier order, or customer
            ' order. SetControlStatic receives the default text and a key for it.
            If (oProdajniNalog.SO_IS_NARUDZBA_DOBAVLJACA = True) Then
                If (IsUpit) Then
                    Parameters.Add(New ReportParameter("TITLE", SetControlStatic("UPIT DOBAVLJAČU BROJ | OFFER REQUEST NO.:  ", "REPORT_UPIT_DOBAVLJACU_TITLE")))
                Else
                    Parameters.Add(New ReportParameter("TITLE", SetControlStatic("NARUDŽBA DOBAVLJAČU BROJ | PURCHASE ORDER NO.:  ", "REPORT_NALOG_DOBAVLJACU_TITLE")))

                End If
            Else
                Parameters.Add(New ReportParameter("TITLE", SetControlStatic("NARUDŽBA KUPCA BROJ | CUSTOMER ORDER NO.:  ", "REPORT_NALOG_KUPCA_TITLE")))

            End If
            ' This mirrors the bill barcode but uses a lower height (70 instead of 90).
            If (G_Postavke_DB.FIN_PRINT_BARCODE) Then
                Dim imgBarode = DRATATO.mod_Functions.GetBarCodeImageString(oProdajniNalog.SO_LABELA, 560, 70)
                Parameters.Add(New ReportParameter("IMG_BARCODE", imgBarode))
            End If

            myReport.SetParameters(Parameters)


            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True as soon as any article row has a non-zero OA_DISCOUNT. An empty table gives
    ''' False. Exceptions are swallowed, leaving whatever value had been set before the failure.
    ''' </summary>
    Public Function HaveOFFERRabat(oOffer As FIN_Offer) As Boolean
        HaveOFFERRabat = False
        Try
            Dim i As Integer
            For i = 0 To oOffer.dtArticals.Rows.Count - 1
                If (Not (GetValue(oOffer.dtArticals.Rows(i), "OA_DISCOUNT") = 0)) Then
                    HaveOFFERRabat = True
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Works like HaveOFFERRabat but tests the BA_DISCOUNT column of the offer's article table.
    ''' </summary>
    Public Function HaveBillRabat(oOffer As FIN_Offer) As Boolean
        HaveBillRabat = False
        Try
            Dim i As Integer
            For i = 0 To oOffer.dtArticals.Rows.Count - 1
                If (Not (GetValue(oOffer.dtArticals.Rows(i), "BA_DISCOUNT") = 0)) Then
                    HaveBillRabat = True
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Binds the prescription rows, the prescription header and the settings table to the embedded
    ''' HZZO template, naming the output file after the prescription label.
    ''' </summary>
    Public Function ISPIS_RECEPT_RACUN_HZZO_OSNOVNO(ByRef myReport As LocalReport, oRecept As FIN_Recept) As Boolean

        Try
            Dim ReportName As String = ""

            ReportName = "ELTAREN.Recept_HZZO_Osnovno.rdlc"
            myReport.ReportEmbeddedResource = ReportName

            If (ReportName = "") Then
                MessageBox.Show("Nije definiran predložak za ispis!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            myReport.DisplayName = "RACUN_HZZO_OSNOVNO_" & oRecept.LABEL

            Dim rptDataSource As New ReportDataSource
            rptDataSource.Name = "dtReceptStavke"
            rptDataSource.Value = oRecept.dtStavke

            myReport.DataSources.Clear()
            myReport.DataSources.Add(rptDataSource)

            rptDataSource = New ReportDataSource
            rptDataSource.Name = "dtRecept"
            rptDataSource.Value = oRecept.dtZaglavlje


            myReport.DataSources.Add(rptDataSource)


            rptDataSource = New ReportDataSource
            rptDataSource.Name = "dtPostavke"
            rptDataSource.Value = G_Postavke_DB.DT_DATA

            myReport.DataSources.Add(rptDataSource)


            Dim Parameters As New List(Of ReportParameter)

            ' An empty list is applied, so the template's parameters keep their own defaults.
            myReport.SetParameters(Parameters)


            Return True
        Catch ex As Exception
            MessageBox.Show(If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
