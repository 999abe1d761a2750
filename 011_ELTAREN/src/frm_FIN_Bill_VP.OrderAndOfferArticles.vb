' These routines fill the bill form from one of three source documents: a seller order, an offer
' or a service order. Each loader resets the form into add mode and copies the source's company,
' contact and link ids into m_Bill. It then applies the company's discount, price list and payment
' delay, and sets the due date from that delay or from the default days setting. Next it turns
' every source item row into a row of m_dtDataSource, adding tax and PP flags read from the
' article itself. The bill's advance list is then refreshed for the linked ids, and
' Recalculate_Bill and grdStavke.UpdateData run last.
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports DRATATO
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinChart

Partial Public Class frm_FIN_Bill_VP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bill being built; each loader overwrites its company, contact and link ids before anything
    ''' reads them.
    ''' </summary>
    Public m_Bill As FIN_Bill
    ''' <summary>
    ''' Item rows the loaders rebuild from scratch; every column name written below must exist in
    ''' it, or that item is reported and skipped.
    ''' </summary>
    Private m_dtDataSource As DataTable
    ''' <summary>
    ''' Passed to SetCompany_AutoRabat_PosebniCjenik together with the company id; this file does
    ''' not read it afterwards.
    ''' </summary>
    Private m_COMPANY_RABAT As Double
    ''' <summary>
    ''' Payment delay in days for the current company, read straight after
    ''' SetCompany_AutoRabat_PosebniCjenik; zero or less means the default due date is used.
    ''' </summary>
    Private m_COMPANY_ODGODA As Integer

    ''' <summary>
    ''' Company price list table handed to SetCompany_AutoRabat_PosebniCjenik; it is not read in
    ''' this file.
    ''' </summary>
    Private m_dt_CompanyCjenik As DataTable

    ''' <summary>
    ''' Builds a new bill from a seller order, clears any offer link and copies the order's profit
    ''' centre, fiscal process and partner order number.
    ''' </summary>
    Public Sub LoadSellerOrderArticles(ByVal oSellerOrder As FIN_SellerOrder)
        Try
            ' Clearing and switching to add mode come first, and old rows are removed, so loading
            ' twice never doubles the items.
            ClearControls()
            SetMode(e_ViewModes.eAdd, Nothing)
            m_dtDataSource.Rows.Clear()
            m_Bill.COMPANY_ID = oSellerOrder.COMPANY_ID
            m_Bill.CONTACT_ID = oSellerOrder.CONTACT_ID
            ' Offer link is zeroed so an offer left in m_Bill from earlier is not carried into the
            ' new bill or into the advance lookup below.
            m_Bill.OFFER_ID = 0
            m_Bill.OFFER_LABEL = ""
            m_Bill.SO_ID = oSellerOrder.ID
            m_Bill.PROFITNI_CENTAR_ID = oSellerOrder.PROFITNI_CENTAR_ID
            lblProfitniCentar.Text = oSellerOrder.PROFITNI_CENTAR_NAZIV
            lblCompany.Text = oSellerOrder.COMPANY_NAME
            lblContact.Text = oSellerOrder.CONTACT_NAME
            lblSellerOrder.Text = oSellerOrder.SO_LABELA
            'Postavljanje Company  RABAT-a
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
            ' Both sides are evaluated (And, not AndAlso). With a delay, the due date is the
            ' delivered date already on the form plus the delay, e.g. delivered on the 1st with 30
            ' days gives the 31st; document and delivered dates are left as they are.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                Dim _dtDateDelivered As DateTime = CDate(dtDateDelivered.Value)
                _dtDateDelivered = _dtDateDelivered.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = _dtDateDelivered
            Else
                ' Without a company or a delay, all three dates restart from now, and the due date
                ' is now plus FIN_BILL_VALUTA days.
                dtDateDocument.Value = Now
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = Now
            End If

            'NAPOMENA kopirati iz ponude
            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL = True Then
                txtDescription.Text = oSellerOrder.DESCRIPTION
            End If

            ' Fiscal process and partner order number are taken over only on this seller-order
            ' path.
            cmbPoslProc.Value = oSellerOrder.SO_FISK2_PROCES
            txtPartnerNarudzbaBroj.Text = oSellerOrder.SO_PARTNER_NARUDZBA_BR

            'KOPIRANJE STAVKI IZ PONUDE
            lblPDV.Text = "0"
            ' Totals show zero until Recalculate_Bill runs after all rows are in.
            lblTotal.Text = "0"

            ' An order with no items skips the loop, but advances are still looked up and the bill
            ' recalculated.
            For i As Int32 = 0 To oSellerOrder.dtArticals.Rows.Count - 1
                Try
                    ' NewRow() builds the row outside the table, and it is added only after every
                    ' column is filled. If a line throws, the row is not added, the message is shown,
                    ' and the loop goes on with the next item.
                    Dim nRow As DataRow = m_dtDataSource.NewRow()
                    nRow("ID") = 0
                    nRow("NAZIV") = oSellerOrder.dtArticals.Rows(i)("ART_NAZIV")
                    ' Only this loader passes the item text through SetDateFormatIfExists with the
                    ' current time; the offer and service loaders copy it unchanged.
                    nRow("OPIS") = SetDateFormatIfExists(Convert.ToString(oSellerOrder.dtArticals.Rows(i)("SOA_ART_OPIS")), Now)
                    nRow("ARTIKAL_ID") = oSellerOrder.dtArticals.Rows(i)("SOA_ART_ID")
                    nRow("CODE") = oSellerOrder.dtArticals.Rows(i)("ART_SIFRA")
                    nRow("QUANTITY") = oSellerOrder.dtArticals.Rows(i)("SOA_COUNT")
                    nRow("RABAT") = oSellerOrder.dtArticals.Rows(i)("SOA_DISCOUNT")
                    nRow("JED_MJERE") = oSellerOrder.dtArticals.Rows(i)("SOA_MJERA")
                    nRow("PRICE") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_PRICE")
                    'OVDJE OVJERITI DA LI JE NA ARTIKLU AKTIVIRANA PP
                    Dim oArticle As New FIN_Artical(CInt(oSellerOrder.dtArticals.Rows(i)("SOA_ART_ID")))
                    ' HAVE_PP is written only when the article has a positive PP amount; otherwise
                    ' it keeps the value NewRow gave it.
                    If oArticle.PP_IZNOS > 0 Then
                        nRow("HAVE_PP") = True
                    End If
                    'OVDJE OVJERITI DA LI JE NA ARTIKLU AKTIVIRANA PP MARZA
                    If oArticle.TAX_IS_PP_MARZA = True Then
                        ' For margin taxation the article's purchase price is stored with the row;
                        ' other articles get 0 and False.
                        nRow("PP_MARZA_NABAVNA_CIJENA") = oArticle.PRICE_NABAVA
                        nRow("HAVE_PP_MARZA") = True
                    Else
                        nRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        nRow("HAVE_PP_MARZA") = False
                    End If
                    'END - OVJERITI DA LI JE NA ARTIKLU PP MARZA
                    'END - OVJERITI DA LI JE NA ARTIKLU AKTIVIRANA PP
                    nRow("ART_PN") = oArticle.POVRATNA_NAKNADA
                    nRow("PDV") = oArticle.TAX_value
                    nRow("PDV_ID") = oArticle.TAXES_ID
                    ' Discounted unit price is price minus price times discount over 100, e.g. 200
                    ' with 15 gives 200 - 30 = 170.
                    nRow("PRICE_RABAT") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_PRICE") - ((GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100)
                    ' Line total is the stored discounted price times the quantity, rounded to 2
                    ' decimals, e.g. 170 × 3 = 510.00.
                    nRow("TOTAL") = RoundDecimal(CDbl(nRow("PRICE_RABAT") * GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_COUNT")), 2)
                    nRow("DESCRIPTION_ADDITIONAL") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_ART_OPIS2")
                    nRow("DELETED") = False
                    ' Each new row starts not deleted, with the fixed "BRIŠI" text in its DELETE
                    ' column.
                    nRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            '***********************************************
            'OVJERITI DA LI IMA AVANSNIH RACUNA ZA UKLJUCITI
            'PROSIRENJE FUNKCIONALNOSTI 11.07.2023. G.
            '***********************************************
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            '----------------------------------------------------------
            Recalculate_Bill()
            ' Commits any pending grid edit to the bound data after the rows and totals are in
            ' place.
            grdStavke.UpdateData()
        Catch ex As Exception
            ' A failure outside the item loop stops the remaining steps, so the form can be left
            ' partly filled.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new bill from an offer; it clears the seller-order link and takes the PP amount,
    ''' base and percentage from the offer header.
    ''' </summary>
    Public Sub LoadOfferArticles(ByVal oOffer As FIN_Offer)
        Try
            ClearControls()
            SetMode(e_ViewModes.eAdd, Nothing)
            m_dtDataSource.Rows.Clear()
            m_Bill.COMPANY_ID = oOffer.COMPANY_ID
            m_Bill.CONTACT_ID = oOffer.CONTACT_ID
            ' Offer id and label are kept so the advance lookup and the bill point at this offer,
            ' while SO_ID is zeroed.
            m_Bill.OFFER_ID = oOffer.ID
            m_Bill.OFFER_LABEL = oOffer.OFFER_LABEL
            m_Bill.SO_ID = 0

            'NA PONUDU SE OBRACUNATA PP ZA UZIMA IZ OFFERA 09.05.2023
            m_Bill.PP_IZNOS = oOffer.PP_IZNOS
            m_Bill.PP_OSNOVICA = oOffer.PP_OSNOVICA
            m_Bill.PP_PERCENTAGE = oOffer.PP_PERCENTAGE

            'Postavljanje Company  RABAT-a
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
            ' Same due date rule as the seller-order loader: delivered date plus the company
            ' delay, or now plus FIN_BILL_VALUTA.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                Dim _dtDateDelivered As DateTime = CDate(dtDateDelivered.Value)
                _dtDateDelivered = _dtDateDelivered.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = _dtDateDelivered
            Else
                dtDateDocument.Value = Now
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = Now
            End If



            'NAPOMENA kopirati iz ponude
            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL = True Then
                txtDescription.Text = oOffer.DESCRIPTION
            End If

            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME
            ' No seller order is linked on this path, so its label is emptied.
            lblSellerOrder.Text = ""
            lblPonuda.Text = oOffer.OFFER_LABEL

            'KOPIRANJE STAVKI IZ PONUDE
            lblPDV.Text = "0"
            lblTotal.Text = "0"

            ' Rows are built exactly as in the seller-order loader, reading the OA_ columns of the
            ' offer items.
            For i As Int32 = 0 To oOffer.dtArticals.Rows.Count - 1
                Try
                    Dim nRow As DataRow = m_dtDataSource.NewRow()
                    nRow("ID") = 0
                    nRow("NAZIV") = oOffer.dtArticals.Rows(i)("ART_NAZIV")
                    ' Item text is copied as stored, with no date formatting.
                    nRow("OPIS") = oOffer.dtArticals.Rows(i)("OA_ART_OPIS")
                    nRow("ARTIKAL_ID") = oOffer.dtArticals.Rows(i)("OA_ART_ID")
                    nRow("CODE") = oOffer.dtArticals.Rows(i)("ART_SIFRA")
                    nRow("QUANTITY") = oOffer.dtArticals.Rows(i)("OA_COUNT")
                    nRow("RABAT") = oOffer.dtArticals.Rows(i)("OA_DISCOUNT")
                    nRow("JED_MJERE") = oOffer.dtArticals.Rows(i)("OA_MJERA")
                    nRow("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")

                    'OVDJE OVJERITI DA LI JE NA ARTIKLU AKTIVIRANA PP
                    Dim oArticle As New FIN_Artical(CInt(oOffer.dtArticals.Rows(i)("OA_ART_ID")))
                    ' HAVE_PP is set only for a positive article PP amount; margin-tax fields
                    ' follow the same rule as the other loaders.
                    If oArticle.PP_IZNOS > 0 Then
                        nRow("HAVE_PP") = True
                    End If
                    'OVDJE OVJERITI DA LI JE NA ARTIKLU AKTIVIRANA PP MARZA
                    If oArticle.TAX_IS_PP_MARZA = True Then
                        nRow("PP_MARZA_NABAVNA_CIJENA") = oArticle.PRICE_NABAVA
                        nRow("HAVE_PP_MARZA") = True
                    Else
                        nRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        nRow("HAVE_PP_MARZA") = False
                    End If
                    'END - OVJERITI DA LI JE NA ARTIKLU PP MARZA
                    'END - OVJERITI DA LI JE NA ARTIKLU AKTIVIRANA PP


                    nRow("ART_PN") = oArticle.POVRATNA_NAKNADA
                    nRow("PDV") = oArticle.TAX_value
                    nRow("PDV_ID") = oArticle.TAXES_ID
                    ' Same discounted price and rounded line total formula, applied to OA_PRICE,
                    ' OA_DISCOUNT and OA_COUNT.
                    nRow("PRICE_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") - ((GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * GetValue(oOffer.dtArticals.Rows(i), "OA_DISCOUNT")) / 100)
                    nRow("TOTAL") = RoundDecimal(CDbl(nRow("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(i), "OA_COUNT")), 2)
                    nRow("DESCRIPTION_ADDITIONAL") = GetValue(oOffer.dtArticals.Rows(i), "OA_ART_OPIS2")
                    nRow("DELETED") = False
                    nRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            '***********************************************
            'OVJERITI DA LI IMA AVANSNIH RACUNA ZA UKLJUCITI
            'PROSIRENJE FUNKCIONALNOSTI 11.07.2023. G.
            '***********************************************
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            '----------------------------------------------------------


            Recalculate_Bill()
            ' Pending grid edits are committed last, after the recalculation.
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a bill from a service order, which can carry both a seller order and an offer id, so
    ''' the advance lookup uses both.
    ''' </summary>
    Public Sub LoadServisniNalogArticles(ByVal oNalog As SER_Nalog)
        Try
            ClearControls()
            SetMode(e_ViewModes.eAdd, Nothing)
            m_dtDataSource.Rows.Clear()
            m_Bill.COMPANY_ID = oNalog.COMPANY_ID
            m_Bill.CONTACT_ID = oNalog.CONTACT_ID
            m_Bill.SO_ID = oNalog.SO_ID
            m_Bill.SERVICE_NALOG_ID = oNalog.ID
            m_Bill.SERVICE_NALOG_LABEL = oNalog.BROJNALOGA
            m_Bill.OFFER_ID = oNalog.OFFER_ID
            m_Bill.OFFER_LABEL = oNalog.OFFER_LABEL

            lblCompany.Text = oNalog.COMPANY_NAME
            lblContact.Text = oNalog.CONTACT_NAME
            ' The service order number is shown on the form and kept on the bill as
            ' SERVICE_NALOG_LABEL.
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            'Postavljanje Company  RABAT-a
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                Dim _dtDateDelivered As DateTime = CDate(dtDateDelivered.Value)
                _dtDateDelivered = _dtDateDelivered.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = _dtDateDelivered
            Else
                dtDateDocument.Value = Now
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = Now
            End If


            'KOPIRANJE STAVKI IZ PONUDE
            lblPDV.Text = "0"
            lblTotal.Text = "0"

            ' Description settings apply in order. Example with the first and third settings on:
            ' note "x", order no "N1", number "S-5" gives "Nalog: S-5", a blank line, "Broj
            ' narudžbe: N1", then "x".
            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER = True Then
                txtDescription.Text = oNalog.NAPOMENA
            End If
            If G_Postavke_LOCAL.SER_TRANSFER_DATA_TO_BILL_DESC = True Then
                ' Service subject data is appended on a new line; Trim drops the leading break
                ' when the text was empty.
                txtDescription.Text += vbNewLine & oNalog.GetPredmetServisaData()
                txtDescription.Text = txtDescription.Text.Trim
            End If
            If G_Postavke_LOCAL.SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC Then
                ' The partner order number is placed in front only when it is not empty.
                If oNalog.SN_PARTNER_NARUDZBA_BR <> "" Then
                    txtDescription.Text = vbNewLine & "Broj narudžbe: " & oNalog.SN_PARTNER_NARUDZBA_BR & vbNewLine & txtDescription.Text
                    txtDescription.Text = txtDescription.Text.Trim
                End If
                ' With no service order number the note is appended again at the end; otherwise
                ' the number goes on top, followed by a blank line.
                If oNalog.BROJNALOGA = "" Then
                    txtDescription.Text += vbNewLine & oNalog.NAPOMENA
                    txtDescription.Text = txtDescription.Text.Trim
                Else
                    txtDescription.Text = vbNewLine & "Nalog: " & oNalog.BROJNALOGA & vbNewLine & vbNewLine & txtDescription.Text
                    txtDescription.Text = txtDescription.Text.Trim
                End If
            End If
            ' Type 4 takes the SER_MT_ID_SN_PRO profit centre, and every other type takes
            ' SER_MT_ID_SN; the label shows the name looked up by that id.
            If oNalog.TIP_ID = 4 Then
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN_PRO
                lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN_PRO)
            Else
                'PROFITNI CENTAR NA POPRAVKU
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN
                lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN)
            End If
            'END - PROFITNI CENTAR NA POPRAVKU

            For i As Int32 = 0 To oNalog.dtArticals.Rows.Count - 1
                Try
                    ' Rows are built from the SNA_ columns, skipping any item that throws, in the
                    ' same way as the other loaders.
                    Dim nRow As DataRow = m_dtDataSource.NewRow()
                    nRow("ID") = 0
                    nRow("NAZIV") = oNalog.dtArticals.Rows(i)("ART_NAZIV")
                    ' Item text is copied unchanged here as well.
                    nRow("OPIS") = oNalog.dtArticals.Rows(i)("SNA_ART_OPIS")
                    nRow("ARTIKAL_ID") = oNalog.dtArticals.Rows(i)("SNA_ART_ID")
                    nRow("CODE") = oNalog.dtArticals.Rows(i)("ART_SIFRA")
                    nRow("QUANTITY") = oNalog.dtArticals.Rows(i)("SNA_COUNT")
                    nRow("RABAT") = oNalog.dtArticals.Rows(i)("SNA_DISCOUNT")
                    nRow("JED_MJERE") = oNalog.dtArticals.Rows(i)("SNA_MJERA")
                    nRow("PRICE") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE")

                    ' Article is loaded by SNA_ART_ID for its PP, margin-tax, return-fee and VAT
                    ' fields.
                    Dim oArticle As New FIN_Artical(CInt(oNalog.dtArticals.Rows(i)("SNA_ART_ID")))
                    If oArticle.PP_IZNOS > 0 Then
                        nRow("HAVE_PP") = True
                    End If
                    'OVDJE OVJERITI DA LI JE NA ARTIKLU AKTIVIRANA PP MARZA
                    If oArticle.TAX_IS_PP_MARZA = True Then
                        nRow("PP_MARZA_NABAVNA_CIJENA") = oArticle.PRICE_NABAVA
                        nRow("HAVE_PP_MARZA") = True
                    Else
                        nRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        nRow("HAVE_PP_MARZA") = False
                    End If
                    'END - OVJERITI DA LI JE NA ARTIKLU PP MARZA
                    nRow("ART_PN") = oArticle.POVRATNA_NAKNADA
                    nRow("PDV") = oArticle.TAX_value
                    nRow("PDV_ID") = oArticle.TAXES_ID
                    ' Discounted price = SNA_PRICE minus SNA_PRICE × SNA_DISCOUNT / 100; the total
                    ' is that price times SNA_COUNT, rounded to 2 decimals.
                    nRow("PRICE_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") - ((GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(oNalog.dtArticals.Rows(i), "SNA_DISCOUNT")) / 100)
                    nRow("TOTAL") = RoundDecimal(CDbl(nRow("PRICE_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT")), 2)
                    nRow("DESCRIPTION_ADDITIONAL") = GetValue(oNalog.dtArticals.Rows(i), "SNA_ART_OPIS2")
                    nRow("DELETED") = False
                    nRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            '***********************************************
            'OVJERITI DA LI IMA AVANSNIH RACUNA ZA UKLJUCITI
            'PROSIRENJE FUNKCIONALNOSTI 11.07.2023. G.
            '***********************************************
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            '----------------------------------------------------------
            Recalculate_Bill()
            ' Commits grid edits after Recalculate_Bill, as in the other two loaders.
            grdStavke.UpdateData()
        Catch ex As Exception
            ' Errors in the header or description steps end the load here, leaving the rows added
            ' so far in place.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
