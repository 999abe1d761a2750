' Fills the bill form's item grid from either an offer or a reservation. Each method clears the
' form, calls SetMode(3, Nothing), empties m_dtDataSource and copies header data from the source
' into m_Bill and the labels. It then builds one DataRow per source article, combining the source
' row's quantity, discount and price with a freshly loaded FIN_Artical for tax, stock, packaging
' and current prices. After the loop, it stores GetUnfacturedAvansi for the bill's linked
' documents in m_Bill.dtAVANSI, calls Recalculate_Bill and commits grid edits with
' grdStavke.UpdateData. A failing article shows a message and is skipped; a failure outside the
' loop shows a message and stops the load.
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO

Partial Public Class frm_FIN_Bill_MP
    Inherits Form

    ''' <summary>
    ''' Loads an offer into the bill: header, payment-due date and one grid row per row of
    ''' oOffer.dtArticals. Rows from earlier loads are discarded first, so calling it twice does not
    ''' duplicate items.
    ''' </summary>
    Public Sub LoadOfferArticles(oOffer As FIN_Offer)
        'Spisak artikala iz ponude
        Dim iRow As Integer
        Dim oArtical As FIN_Artical
        Dim nRow As DataRow
        ' Stays 0 when the bill has no company, which sends the date logic below to the default
        ' branch.
        Dim iODGODA_PLACANJA As Integer
        Dim dtDate As Date

        '#1 Spisak stavki
        Try
            Call ClearControls()
            Call SetMode(3, Nothing) 'Popunjava sve contole
            Call m_dtDataSource.Rows.Clear()

            m_Bill.COMPANY_ID = oOffer.COMPANY_ID
            m_Bill.CONTACT_ID = oOffer.CONTACT_ID

            m_Bill.OFFER_ID = oOffer.ID
            m_Bill.OFFER_LABEL = oOffer.OFFER_LABEL

            ' The bill is tied to the offer alone, so zero is passed as SO_ID to
            ' GetUnfacturedAvansi at the end.
            m_Bill.SO_ID = 0
            m_Bill.PP_IZNOS = oOffer.PP_IZNOS
            m_Bill.PP_OSNOVICA = oOffer.PP_OSNOVICA
            m_Bill.PP_PERCENTAGE = oOffer.PP_PERCENTAGE

            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL Then
                txtDescription.Text = oOffer.DESCRIPTION
            End If

            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME

            ' This label comes from m_Bill, not from the offer.
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            lblPonuda.Text = m_Bill.OFFER_LABEL

            'odgoda placanja
            If m_Bill.COMPANY_ID > 0 Then
                Dim oCompany As New BASE_Company(m_Bill.COMPANY_ID, "")
                ' When the company has a head company, the head company's payment deferral is used
                ' instead of its own.
                If oCompany.HEAD_COMPANY_ID > 0 Then
                    iODGODA_PLACANJA = oCompany.HeadCompany_ODGODA_PLACANJA
                Else
                    iODGODA_PLACANJA = oCompany.ODGODA_PLACANJA
                End If
            End If

            '#2 Calculations
            If m_Bill.COMPANY_ID > 0 And iODGODA_PLACANJA > 0 Then
                ' Due date is the delivered date plus the deferral, e.g. delivered on the 1st with
                ' 30 days gives the 31st. In this branch the document and delivered dates are not
                ' reset and keep the values they already hold.
                dtDate = dtDateDelivered.Value
                dtDate = dtDate.AddDays(iODGODA_PLACANJA)
                dtDateValuta.Value = dtDate
            Else
                dtDateDocument.Value = Now
                ' Without a deferral, all three dates are reset and the due date is today plus
                ' FIN_BILL_VALUTA days.
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = Now
            End If

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            '#3 Artikli
            For iRow = 0 To oOffer.dtArticals.Rows.Count - 1
                Try
                    ' A value that cannot be converted to Integer throws here, and the inner catch
                    ' skips this article.
                    Dim iId As Integer = oOffer.dtArticals.Rows(iRow)("OA_ART_ID")

                    'Citanje artikla
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                        ' With the stock setting on, the article is loaded with the ID of
                        ' G_MP_SKLADISTE; otherwise by ID alone.
                        oArtical = New FIN_Artical(iId, G_MP_SKLADISTE.ID)
                    Else
                        oArtical = New FIN_Artical(iId)
                    End If

                    ' The row joins the table only after all its fields are set. An exception in
                    ' this iteration leaves no row, and the catch below shows the message and
                    ' goes on to the next article.
                    nRow = m_dtDataSource.NewRow()

                    With oOffer.dtArticals

                        nRow("ID") = 0
                        nRow("NAZIV") = oOffer.dtArticals.Rows(iRow)("ART_NAZIV")
                        nRow("OPIS") = oOffer.dtArticals.Rows(iRow)("OA_ART_OPIS")
                        nRow("ARTIKAL_ID") = oOffer.dtArticals.Rows(iRow)("OA_ART_ID")
                        nRow("CODE") = oOffer.dtArticals.Rows(iRow)("ART_SIFRA")
                        nRow("ART_BAR_KOD") = oOffer.dtArticals.Rows(iRow)("ART_BAR_KOD")
                        nRow("QUANTITY") = oOffer.dtArticals.Rows(iRow)("OA_COUNT")
                        nRow("RABAT") = oOffer.dtArticals.Rows(iRow)("OA_DISCOUNT")
                        nRow("JED_MJERE") = oOffer.dtArticals.Rows(iRow)("OA_MJERA")
                        '--> STANJE NA SKLADISTU
                        nRow("QUANTITY_SKL") = oArtical.ART_COUNT_ON_SKLADISTE

                        ' HAVE_PP is set only when PP_IZNOS is positive; otherwise the column
                        ' keeps its default.
                        If oArtical.PP_IZNOS > 0 Then
                            nRow("HAVE_PP") = True
                        End If

                        If oArtical.TAX_IS_PP_MARZA = True Then
                            nRow("PP_MARZA_NABAVNA_CIJENA") = oArtical.PRICE_NABAVA
                            nRow("HAVE_PP_MARZA") = True
                        Else
                            nRow("PP_MARZA_NABAVNA_CIJENA") = 0
                            nRow("HAVE_PP_MARZA") = False
                        End If


                        nRow("PDV") = oArtical.TAX_value
                        nRow("PNP") = oArtical.TAX_PNP_VALUE
                        nRow("PDV_ID") = oArtical.TAXES_ID
                        nRow("PAKIRANJE") = oArtical.ART_PAKIRANJE
                        ' Number of packages, e.g. quantity 12 with packaging 6 gives 2.
                        nRow("PAK_NUM") = nRow("QUANTITY") / nRow("PAKIRANJE")


                        Dim dMPC As Double = oOffer.dtArticals.Rows(iRow)("OA_MPC")

                        ' MP_ACCEPT_PRICES_FROM_OFFER - ovo znaci da se prodaju cjene koje su date u Ponudi a ne takurasnje cjene artikla

                        If (oArtical.IS_USLUGA = True Or G_Postavke_DB.MP_ACCEPT_PRICES_FROM_OFFER = True) Then
                            nRow("MPC") = dMPC
                            nRow("MPC_RABAT") = Math.Round(oOffer.dtArticals.Rows(iRow)("OA_MPC_WITH_DISCOUNT"), 2)

                            nRow("PRICE") = Math.Round(dMPC / (1 + oArtical.TAX_value / 100 + oArtical.TAX_PNP_VALUE / 100), 2)
                            nRow("IS_USLUGA") = True
                        Else
                            ' Otherwise the article's current net and retail prices are used,
                            ' whatever the offer quoted.
                            nRow("PRICE") = oArtical.PRICE
                            nRow("MPC") = oArtical.MPC

                            ' When the offer's retail price still matches the article, the offer's
                            ' discounted price is copied. Otherwise the discount applies to the
                            ' price without the return fee, which is added back. Example: MPC
                            ' 10.50, fee 0.50, 10% gives 10.00 × 0.9 + 0.50 = 9.50.
                            If dMPC = oArtical.MPC Then
                                nRow("MPC_RABAT") = oOffer.dtArticals.Rows(iRow)("OA_MPC_WITH_DISCOUNT")
                            Else
                                nRow("MPC_RABAT") = RoundDecimal(((1 - (GetValue(oOffer.dtArticals.Rows(iRow), "OA_DISCOUNT") / 100)) * (nRow("MPC") - oArtical.POVRATNA_NAKNADA)) + oArtical.POVRATNA_NAKNADA, 2)
                            End If

                            nRow("IS_USLUGA") = False
                        End If

                        nRow("ART_PN") = oArtical.POVRATNA_NAKNADA

                        ' Net price less the row discount, then times the offer count: 100 with
                        ' 10% gives 90, and 3 pieces give TOTAL 270.00.
                        nRow("PRICE_RABAT") = nRow("PRICE") - ((nRow("PRICE") * GetValue(oOffer.dtArticals.Rows(iRow), "OA_DISCOUNT")) / 100)
                        nRow("TOTAL") = RoundDecimal(nRow("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(iRow), "OA_COUNT"), 2)

                        nRow("DESCRIPTION_ADDITIONAL") = GetValue(oOffer.dtArticals.Rows(iRow), "OA_ART_OPIS2")

                        ' This replaces whatever MPC_RABAT the branch above stored, so every row
                        ' ends with the same formula: discount on MPC minus ART_PN, then ART_PN
                        ' added back.
                        nRow("MPC_RABAT") = RoundDecimal(((nRow("MPC") - nRow("ART_PN")) * (1 - (GetValue(oOffer.dtArticals.Rows(iRow), "OA_DISCOUNT") / 100))) + nRow("ART_PN"), 2)
                        ' Retail total, e.g. 9.50 × 3 = 28.50.
                        nRow("TOTAL_MPC") = RoundDecimal(nRow("MPC_RABAT") * nRow("QUANTITY"), 2)


                        nRow("DELETED") = False
                        nRow("DELETE") = "BRIŠI"
                    End With
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Runs after the header IDs are set on m_Bill, and Recalculate_Bill runs after all
            ' rows are added, so the totals reset to "0" above now cover the loaded items.
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            Call Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a reservation the same way as an offer, with these differences. Dates are always reset
    ''' to today. The unit of measure comes from the article. The service-price branch also needs a
    ''' positive reservation price. IS_USLUGA is finally taken from the reservation row.
    ''' </summary>
    Public Sub LoadRezervacijaArticles(oRezervacija As REZ_ResoutceRezervacija)
        'Spisak artikala iz rezervacije
        Dim iRow As Integer, iId As Integer
        Dim oArtical As FIN_Artical
        Dim nRow As DataRow

        '#1 Spisak stavki
        Try
            Call ClearControls()
            Call SetMode(3, Nothing) 'Popunjava sve contole
            Call m_dtDataSource.Rows.Clear()

            dtDateDocument.Value = Now
            dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
            dtDateDelivered.Value = Now

            'Kopiram podatke sa rezervacije
            m_Bill.COMPANY_ID = oRezervacija.COMPANY_ID
            m_Bill.CONTACT_ID = oRezervacija.CONTACT_ID
            m_Bill.REZERVACIJA_ID = oRezervacija.ID
            ' REZERVACIJA holds the same ID as text.
            m_Bill.REZERVACIJA = oRezervacija.ID.ToString
            m_Bill.MEM_ID = oRezervacija.MEM_ID
            lblMembershipCard.Text = oRezervacija.MEM_IDENTIFICATION

            ' With REZ_COPY_DATE_TO_DESC on, the description is replaced by the text from
            ' GetReservationData.
            If G_Postavke_LOCAL.REZ_COPY_DATE_TO_DESC Then
                txtDescription.Text = oRezervacija.GetReservationData
            End If

            lblCompany.Text = oRezervacija.COMPANY
            lblContact.Text = oRezervacija.CONTACT

            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            '#3 Artikli
            For iRow = 0 To oRezervacija.DT_ARTIKLI.Rows.Count - 1
                Try
                    iId = oRezervacija.DT_ARTIKLI.Rows(iRow)("RA_ART_ID")

                    'Citanje artikla
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                        oArtical = New FIN_Artical(iId, G_MP_SKLADISTE.ID)
                    Else
                        oArtical = New FIN_Artical(iId)
                    End If

                    nRow = m_dtDataSource.NewRow()

                    nRow("ID") = 0
                    nRow("NAZIV") = oRezervacija.DT_ARTIKLI.Rows(iRow)("ART_NAZIV")
                    nRow("OPIS") = oRezervacija.DT_ARTIKLI.Rows(iRow)("RA_ART_OPIS")
                    nRow("ARTIKAL_ID") = oRezervacija.DT_ARTIKLI.Rows(iRow)("RA_ART_ID")
                    nRow("CODE") = oRezervacija.DT_ARTIKLI.Rows(iRow)("ART_SIFRA")
                    nRow("ART_BAR_KOD") = oRezervacija.DT_ARTIKLI.Rows(iRow)("ART_BAR_KOD")
                    nRow("QUANTITY") = oRezervacija.DT_ARTIKLI.Rows(iRow)("RA_COUNT")
                    nRow("RABAT") = oRezervacija.DT_ARTIKLI.Rows(iRow)("RA_DISCOUNT")
                    nRow("QUANTITY_SKL") = oArtical.ART_COUNT_ON_SKLADISTE
                    ' Unlike the offer load, the unit comes from the article, not the source row.
                    nRow("JED_MJERE") = oArtical.MJERA

                    Dim dMPC As Double = GetValue(oRezervacija.DT_ARTIKLI.Rows(iRow), "RA_MPC")

                    ' Both conditions are needed: a service with a reservation price of 0 falls to
                    ' the else branch and is billed at the article's current prices.
                    If (oArtical.IS_USLUGA = True And dMPC > 0) Then
                        nRow("MPC") = dMPC
                        nRow("MPC_RABAT") = oRezervacija.DT_ARTIKLI.Rows(iRow)("RA_MPC_WITH_DISCOUNT")

                        nRow("PRICE") = Math.Round(dMPC / (1 + oArtical.TAX_value / 100 + oArtical.TAX_PNP_VALUE / 100), 2)
                        nRow("IS_USLUGA") = True
                    Else
                        nRow("PRICE") = oArtical.PRICE
                        nRow("MPC") = oArtical.MPC

                        If dMPC = oArtical.MPC Then
                            nRow("MPC_RABAT") = oRezervacija.DT_ARTIKLI.Rows(iRow)("RA_MPC_WITH_DISCOUNT")
                        Else
                            ' Plain discount on the full retail price, e.g. MPC 20 with 10% gives
                            ' 18.00. The MPC_RABAT formula near the end of the loop replaces this
                            ' value.
                            nRow("MPC_RABAT") = Math.Round(nRow("MPC") * (1 - (GetValue(oRezervacija.DT_ARTIKLI.Rows(iRow), "RA_DISCOUNT") / 100)), 2)
                        End If

                        nRow("IS_USLUGA") = False
                    End If

                    nRow("ART_PN") = oArtical.POVRATNA_NAKNADA

                    If oArtical.PP_IZNOS > 0 Then
                        nRow("HAVE_PP") = True
                    End If
                    If oArtical.TAX_IS_PP_MARZA = True Then
                        nRow("PP_MARZA_NABAVNA_CIJENA") = oArtical.PRICE_NABAVA
                        nRow("HAVE_PP_MARZA") = True
                    Else
                        nRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        nRow("HAVE_PP_MARZA") = False
                    End If

                    nRow("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    ' Same package count as in the offer load, e.g. 12 / 6 = 2.
                    nRow("PAK_NUM") = nRow("QUANTITY") / nRow("PAKIRANJE")

                    ' Discounted net price times RA_COUNT gives TOTAL, e.g. 50 with 20% is 40, and
                    ' 2 pieces give 80.00.
                    nRow("PRICE_RABAT") = nRow("PRICE") - ((nRow("PRICE") * GetValue(oRezervacija.DT_ARTIKLI.Rows(iRow), "RA_DISCOUNT")) / 100)
                    nRow("TOTAL") = RoundDecimal(nRow("PRICE_RABAT") * GetValue(oRezervacija.DT_ARTIKLI.Rows(iRow), "RA_COUNT"), 2)


                    nRow("PDV") = oArtical.TAX_value
                    nRow("PNP") = oArtical.TAX_PNP_VALUE

                    nRow("PDV_ID") = oArtical.TAXES_ID

                    nRow("DESCRIPTION_ADDITIONAL") = GetValue(oRezervacija.DT_ARTIKLI.Rows(iRow), "RA_ART_OPIS2")

                    ' Overwrites MPC_RABAT from either branch, using the discount already stored
                    ' in RABAT and keeping the return fee undiscounted.
                    nRow("MPC_RABAT") = RoundDecimal(((nRow("MPC") - nRow("ART_PN")) * (1 - (nRow("RABAT") / 100))) + nRow("ART_PN"), 2)
                    nRow("TOTAL_MPC") = RoundDecimal(nRow("MPC_RABAT") * nRow("QUANTITY"), 2)

                    ' Replaces the IS_USLUGA value set in the price branch with the reservation
                    ' row's ART_IS_USLUGA.
                    nRow("IS_USLUGA") = GetValue(oRezervacija.DT_ARTIKLI.Rows(iRow), "ART_IS_USLUGA")
                    nRow("DELETED") = False
                    nRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Unlike the offer load, SO_ID and OFFER_ID are not set here, so the query gets
            ' whatever m_Bill already holds for them, with the reservation ID set above.
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            Call Recalculate_Bill()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


End Class
