' Builds the lines of a delivery bill from one of three sources: a seller order, an offer or a
' resource reservation. Each loader follows the same order. It resets the form in ADD mode and
' empties m_dtDataSource. It copies the source's header IDs into m_Bill and looks up the company's
' discount, special price list and payment delay. It then sets the dates and turns every source
' line into a grid row, adding tax and packaging data read from FIN_Artical. Last, it loads unused
' advances for the linked document, recalculates the totals and pushes the rows to grdStavke.
Imports System.Windows.Forms
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global


Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bill being prepared. Each loader overwrites the link fields it owns (order, offer or
    ''' reservation) before its line rows are built.
    ''' </summary>
    Public m_Bill As FIN_Bill
    ''' <summary>
    ''' Table of bill lines filled by the loaders. It is cleared at the start of every load, so
    ''' lines from two sources never mix.
    ''' </summary>
    Private m_dtDataSource As DataTable
    ''' <summary>
    ''' Passed with the price list and delay to SetCompany_AutoRabat_PosebniCjenik together with
    ''' m_Bill.COMPANY_ID, so it must follow the company ID assignment in every loader.
    ''' </summary>
    Private m_COMPANY_RABAT As Double
    Private m_dt_CompanyCjenik As DataTable
    ''' <summary>
    ''' Read after SetCompany_AutoRabat_PosebniCjenik as a number of days. A value above zero
    ''' switches the due date to delivery date plus these days.
    ''' </summary>
    Private m_COMPANY_ODGODA As Integer


    ''' <summary>
    ''' Fills the bill from a seller order. It links the bill to the order, unlinks any offer,
    ''' copies the profit centre and partner order number, and builds one row per order line.
    ''' </summary>
    Public Sub LoadSellerOrderArticles(ByVal oSellerOrder As FIN_SellerOrder)
        Try
            ClearControls()
            SetMode(enumStatus.ADD, Nothing)
            m_dtDataSource.Rows.Clear()

            'Bill 
            m_Bill.COMPANY_ID = oSellerOrder.COMPANY_ID
            m_Bill.CONTACT_ID = oSellerOrder.CONTACT_ID
            ' With OFFER_ID 0 and SO_ID set, the later GetUnfacturedAvansi call looks up advances
            ' by the order rather than by a previous offer.
            m_Bill.OFFER_ID = 0
            m_Bill.OFFER_LABEL = ""
            m_Bill.SO_ID = oSellerOrder.ID
            m_Bill.PROFITNI_CENTAR_ID = oSellerOrder.PROFITNI_CENTAR_ID

            'lables
            lblProfitniCentar.Text = oSellerOrder.PROFITNI_CENTAR_NAZIV
            lblCompany.Text = oSellerOrder.COMPANY_NAME
            lblContact.Text = oSellerOrder.CONTACT_NAME
            lblSellerOrder.Text = oSellerOrder.SO_LABELA

            'SET COMPANY AUTO RABAT
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)

            ' Both conditions are evaluated (And, not AndAlso). Example: delivery date D and a
            ' delay of 30 give a due date of D + 30 days. In this branch the document and delivery
            ' dates are not touched. Otherwise all three dates start at now, and the due date is
            ' pushed by the FIN_BILL_VALUTA days from the database settings.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                'Utisni rok placanja
                Dim dt As Date = CDate(dtDateDelivered.Value)
                dt = dt.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = dt
            Else
                dtDateDocument.Value = DateTime.Now
                dtDateValuta.Value = DateTime.Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = DateTime.Now
            End If

            ' The order description overwrites the bill text only when this local setting is on.
            ' Otherwise the text keeps whatever ClearControls left.
            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL Then txtDescription.Text = oSellerOrder.DESCRIPTION
            cmbPoslProc.Value = oSellerOrder.SO_FISK2_PROCES
            txtPartnerNarudzbaBroj.Text = oSellerOrder.SO_PARTNER_NARUDZBA_BR
            ' Placeholder totals until Recalculate_Bill runs after the line loop.
            lblPDV.Text = "0"
            lblTotal.Text = "0"


            ' One grid row per order line; a source with no rows leaves the grid empty and still
            ' recalculates.
            For i = 0 To oSellerOrder.dtArticals.Rows.Count - 1
                Try
                    Dim row As DataRow
                    ' The row is added only after its fields are filled, so a failure in this
                    ' block adds no row to the grid. The message is shown and the loop moves on
                    ' to the next line.
                    row = m_dtDataSource.NewRow()
                    ' ID 0 on every loaded row: each is a new bill line, not one read back from a
                    ' saved bill.
                    row.Item("ID") = 0
                    row.Item("NAZIV") = oSellerOrder.dtArticals.Rows(i).Item("ART_NAZIV")
                    ' Only this loader passes the description through SetDateFormatIfExists with
                    ' the current time. The offer and reservation loaders copy it unchanged.
                    row.Item("OPIS") = SetDateFormatIfExists(Convert.ToString(oSellerOrder.dtArticals.Rows(i).Item("SOA_ART_OPIS")), Now)
                    row.Item("ARTIKAL_ID") = oSellerOrder.dtArticals.Rows(i).Item("SOA_ART_ID")
                    row.Item("CODE") = oSellerOrder.dtArticals.Rows(i).Item("ART_SIFRA")
                    row.Item("QUANTITY") = oSellerOrder.dtArticals.Rows(i).Item("SOA_COUNT")
                    row.Item("RABAT") = oSellerOrder.dtArticals.Rows(i).Item("SOA_DISCOUNT")
                    row.Item("JED_MJERE") = oSellerOrder.dtArticals.Rows(i).Item("SOA_MJERA")
                    ' Price goes through GetValue, while name, code, quantity and discount are
                    ' read straight from the row item.
                    row.Item("PRICE") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_PRICE")

                    'ATTENTION 
                    '===============================================================================================
                    Dim id As Integer = CInt(oSellerOrder.dtArticals.Rows(i).Item("SOA_ART_ID"))
                    ' One FIN_Artical is constructed per line from the article ID, so a line whose
                    ' ID cannot be converted to Integer fails here and is skipped.
                    Dim oArtical As New FIN_Artical(id)
                    ' HAVE_PP is only ever set to True. Articles with no PP amount keep the
                    ' column's default.
                    If oArtical.PP_IZNOS > 0 Then row.Item("HAVE_PP") = True
                    ' For margin-taxed articles, the article's purchase price is carried on the
                    ' row next to the flag. All other articles get 0 and False.
                    If oArtical.TAX_IS_PP_MARZA = True Then
                        row.Item("PP_MARZA_NABAVNA_CIJENA") = oArtical.PRICE_NABAVA
                        row.Item("HAVE_PP_MARZA") = True
                    Else
                        row.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                        row.Item("HAVE_PP_MARZA") = False
                    End If
                    row.Item("ART_PN") = oArtical.POVRATNA_NAKNADA

                    'OSTALO
                    '===============================================================================================
                    row.Item("PDV") = oArtical.TAX_value
                    row.Item("PDV_ID") = oArtical.TAXES_ID
                    '=============================================================================================== 
                    row.Item("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    ' Late-bound division of the two cells. Example: quantity 12 with packaging 6
                    ' gives 2 packages.
                    row.Item("PAK_NUM") = row.Item("QUANTITY") / row.Item("PAKIRANJE")

                    'Define PRICE WITH RABAT 
                    row.Item("PRICE_RABAT") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_PRICE") - (GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100
                    ' Line total is the discounted price times quantity, rounded to 2 decimals.
                    ' Example: 33.333 × 3 = 99.999 becomes 100.00.
                    row.Item("TOTAL") = RoundDecimal(CDbl(row.Item("PRICE_RABAT") * GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_COUNT")), 2)
                    row.Item("DESCRIPTION_ADDITIONAL") = GetValue(oSellerOrder.dtArticals.Rows(i), "SOA_ART_OPIS2")

                    ' New rows start as not deleted, with the label shown in the grid's delete
                    ' column.
                    row.Item("DELETED") = False
                    row.Item("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(row)
                Catch ex As Exception
                    ' A failing line is reported and skipped; lines already added stay in the
                    ' table.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            'Fill Avansi list with UNUSSED data
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)

            'Recalculate sum
            Recalculate_Bill()

            ' Runs only after the advances list has been refreshed and Recalculate_Bill has used
            ' the finished table, so the grid shows rows and totals together.
            grdStavke.UpdateData()
        Catch ex As Exception
            ' A failure outside the line loop stops the rest of the load. Fields and rows already
            ' set before the failure stay as they are.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the bill from an offer. It links the bill to the offer, clears the seller order link
    ''' and copies the offer's PP amount, base and percentage onto the bill header.
    ''' </summary>
    Public Sub LoadOfferArticles(ByVal oOffer As FIN_Offer)
        Try
            ClearControls()
            SetMode(enumStatus.ADD, Nothing)
            m_dtDataSource.Rows.Clear() 
            'Bill  
            m_Bill.COMPANY_ID = oOffer.COMPANY_ID
            m_Bill.CONTACT_ID = oOffer.CONTACT_ID
            m_Bill.OFFER_ID = oOffer.ID
            m_Bill.OFFER_LABEL = oOffer.OFFER_LABEL
            m_Bill.SO_ID = 0
            ' The PP figures are taken from the offer header here, while each row's HAVE_PP flag
            ' still comes from its own article.
            m_Bill.PP_IZNOS = oOffer.PP_IZNOS
            m_Bill.PP_OSNOVICA = oOffer.PP_OSNOVICA
            m_Bill.PP_PERCENTAGE = oOffer.PP_PERCENTAGE

            ' Unlike the order loader, the description is copied before the labels and no profit
            ' centre or partner order number is set.
            If G_Postavke_LOCAL.FIN_COPPY_OFFER_DESC_TO_BILL Then txtDescription.Text = oOffer.DESCRIPTION
            'lables
            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME
            ' The seller order label is blanked, and the offer label shown, so only the offer
            ' appears as the source.
            lblSellerOrder.Text = ""
            lblPonuda.Text = oOffer.OFFER_LABEL

            'SET COMPANY AUTO RABAT
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)

            ' Same due-date rule as for seller orders: delivery date plus the company delay when
            ' both are positive, otherwise the current date plus the default days.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                'Utisni rok placanja
                Dim dt As Date = CDate(dtDateDelivered.Value)
                dt = dt.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = dt
            Else
                dtDateDocument.Value = DateTime.Now
                dtDateValuta.Value = DateTime.Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = DateTime.Now
            End If

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            For i = 0 To oOffer.dtArticals.Rows.Count - 1
                Try
                    Dim row As DataRow
                    row = m_dtDataSource.NewRow()
                    row.Item("ID") = 0
                    row.Item("NAZIV") = oOffer.dtArticals.Rows(i).Item("ART_NAZIV")
                    ' Offer descriptions are copied as they are, without date formatting.
                    row.Item("OPIS") = oOffer.dtArticals.Rows(i).Item("OA_ART_OPIS")
                    row.Item("ARTIKAL_ID") = oOffer.dtArticals.Rows(i).Item("OA_ART_ID")
                    row.Item("CODE") = oOffer.dtArticals.Rows(i).Item("ART_SIFRA")
                    row.Item("QUANTITY") = oOffer.dtArticals.Rows(i).Item("OA_COUNT")
                    row.Item("RABAT") = oOffer.dtArticals.Rows(i).Item("OA_DISCOUNT")
                    row.Item("JED_MJERE") = oOffer.dtArticals.Rows(i).Item("OA_MJERA")
                    row.Item("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")

                    'ATTENTION
                    '===============================================================================================
                    Dim id As Integer = CInt(oOffer.dtArticals.Rows(i).Item("OA_ART_ID"))
                    Dim oArtical As New FIN_Artical(id)
                    If oArtical.PP_IZNOS > 0 Then row.Item("HAVE_PP") = True
                    If oArtical.TAX_IS_PP_MARZA = True Then
                        row.Item("PP_MARZA_NABAVNA_CIJENA") = oArtical.PRICE_NABAVA
                        row.Item("HAVE_PP_MARZA") = True
                    Else
                        row.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                        row.Item("HAVE_PP_MARZA") = False
                    End If
                    row.Item("ART_PN") = oArtical.POVRATNA_NAKNADA

                    'Od ranije
                    '===============================================================================================
                    row.Item("PDV") = oArtical.TAX_value
                    row.Item("PDV_ID") = oArtical.TAXES_ID
                    '===============================================================================================
                    row.Item("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    ' Packages per line. Example: quantity 10 with packaging 5 gives 2.
                    row.Item("PAK_NUM") = row.Item("QUANTITY") / row.Item("PAKIRANJE")

                    'Define PRICE WITH RABAT 
                    row.Item("PRICE_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") - (GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * GetValue(oOffer.dtArticals.Rows(i), "OA_DISCOUNT")) / 100
                    ' Example: discounted price 60 times quantity 4 gives a total of 240.00 after
                    ' rounding to 2 decimals.
                    row.Item("TOTAL") = RoundDecimal(CDbl(row.Item("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(i), "OA_COUNT")), 2)
                    row.Item("DESCRIPTION_ADDITIONAL") = GetValue(oOffer.dtArticals.Rows(i), "OA_ART_OPIS2")

                    row.Item("DELETED") = False
                    row.Item("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(row)
                Catch ex As Exception
                    ' Bad offer lines are reported one by one and the loop continues with the next
                    ' line.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            'Fill Avansi list with UNUSSED data
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)

            'Recalculate sum
            Recalculate_Bill()

            ' Advances for the offer ID, and totals, are already in place when the grid is
            ' refreshed.
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the bill from a resource reservation. It stores the reservation ID both as a number
    ''' and as text and copies the reservation's MEM_ID. The order and offer links are left at
    ''' whatever m_Bill already holds.
    ''' </summary>
    Public Sub LoadRezervacijaArticles(ByVal oRezervacija As REZ_ResoutceRezervacija)
        Try
            ClearControls()
            SetMode(enumStatus.ADD, Nothing)
            m_dtDataSource.Rows.Clear()

            'Bill 
            m_Bill.COMPANY_ID = oRezervacija.COMPANY_ID
            m_Bill.CONTACT_ID = oRezervacija.CONTACT_ID
            m_Bill.REZERVACIJA_ID = oRezervacija.ID
            ' The same ID is kept in text form in REZERVACIJA next to the numeric REZERVACIJA_ID.
            m_Bill.REZERVACIJA = oRezervacija.ID.ToString
            m_Bill.MEM_ID = oRezervacija.MEM_ID 

            'SET COMPANY AUTO RABAT
            SetCompany_AutoRabat_PosebniCjenik(m_dt_CompanyCjenik, m_COMPANY_RABAT, m_Bill.COMPANY_ID, m_COMPANY_ODGODA)

            ' Same due-date rule as the other loaders. Example: delivery date D and delay 14 give
            ' D + 14 days.
            If m_Bill.COMPANY_ID > 0 And m_COMPANY_ODGODA > 0 Then
                'Utisni rok placanja
                Dim dt As Date = CDate(dtDateDelivered.Value)
                dt = dt.AddDays(m_COMPANY_ODGODA)
                dtDateValuta.Value = dt
            Else
                dtDateDocument.Value = DateTime.Now
                dtDateValuta.Value = DateTime.Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)
                dtDateDelivered.Value = DateTime.Now
            End If

            ' When REZ_COPY_DATE_TO_DESC is on, the description is replaced by the text returned
            ' from GetReservationData.
            If G_Postavke_LOCAL.REZ_COPY_DATE_TO_DESC Then txtDescription.Text = oRezervacija.GetReservationData
            'lables
            lblCompany.Text = oRezervacija.COMPANY
            lblContact.Text = oRezervacija.CONTACT
            ' Shows the service order label already held by m_Bill; this loader does not set it.
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL

            lblPDV.Text = "0"
            lblTotal.Text = "0"

            For i = 0 To oRezervacija.DT_ARTIKLI.Rows.Count - 1
                Try
                    Dim row As DataRow
                    row = m_dtDataSource.NewRow()
                    row.Item("ID") = 0
                    row.Item("NAZIV") = oRezervacija.DT_ARTIKLI.Rows(i).Item("ART_NAZIV")
                    ' Reservation line descriptions are copied unchanged, like offer lines.
                    row.Item("OPIS") = oRezervacija.DT_ARTIKLI.Rows(i).Item("RA_ART_OPIS")
                    row.Item("ARTIKAL_ID") = oRezervacija.DT_ARTIKLI.Rows(i).Item("RA_ART_ID")
                    row.Item("CODE") = oRezervacija.DT_ARTIKLI.Rows(i).Item("ART_SIFRA")
                    row.Item("QUANTITY") = oRezervacija.DT_ARTIKLI.Rows(i).Item("RA_COUNT")
                    row.Item("RABAT") = oRezervacija.DT_ARTIKLI.Rows(i).Item("RA_DISCOUNT")
                    row.Item("JED_MJERE") = oRezervacija.DT_ARTIKLI.Rows(i).Item("RA_MJERA")
                    row.Item("PRICE") = GetValue(oRezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE")

                    'ATTENTION
                    '===============================================================================================
                    Dim id As Integer = CInt(oRezervacija.DT_ARTIKLI.Rows(i).Item("RA_ART_ID"))
                    Dim oArtical As New FIN_Artical(id)
                    If oArtical.PP_IZNOS > 0 Then row.Item("HAVE_PP") = True
                    If oArtical.TAX_IS_PP_MARZA = True Then
                        row.Item("PP_MARZA_NABAVNA_CIJENA") = oArtical.PRICE_NABAVA
                        row.Item("HAVE_PP_MARZA") = True
                    Else
                        row.Item("PP_MARZA_NABAVNA_CIJENA") = 0
                        row.Item("HAVE_PP_MARZA") = False
                    End If
                    row.Item("ART_PN") = oArtical.POVRATNA_NAKNADA

                    'OSTALO
                    '===============================================================================================
                    row.Item("PDV") = oArtical.TAX_value
                    row.Item("PDV_ID") = oArtical.TAXES_ID
                    '===============================================================================================
                    row.Item("PAKIRANJE") = oArtical.ART_PAKIRANJE
                    ' Packages per line. Example: quantity 9 with packaging 3 gives 3.
                    row.Item("PAK_NUM") = row.Item("QUANTITY") / row.Item("PAKIRANJE")

                    'Define PRICE WITH RABAT 
                    row.Item("PRICE_RABAT") = GetValue(oRezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") - (GetValue(oRezervacija.DT_ARTIKLI.Rows(i), "RA_PRICE") * GetValue(oRezervacija.DT_ARTIKLI.Rows(i), "RA_DISCOUNT")) / 100
                    ' Example: 45 times quantity 2 gives 90.00 after rounding.
                    row.Item("TOTAL") = RoundDecimal(CDbl(row.Item("PRICE_RABAT") * GetValue(oRezervacija.DT_ARTIKLI.Rows(i), "RA_COUNT")), 2)
                    row.Item("DESCRIPTION_ADDITIONAL") = GetValue(oRezervacija.DT_ARTIKLI.Rows(i), "RA_ART_OPIS2")

                    row.Item("DELETED") = False
                    row.Item("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(row)
                Catch ex As Exception
                    ' A failing reservation line is reported and skipped without stopping the
                    ' load.
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            'Fill Avansi list with UNUSSED data
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)

            'Recalculate sum
            Recalculate_Bill()

            ' Grid refresh follows the advances lookup by reservation ID and the recalculated
            ' totals.
            grdStavke.UpdateData()
        Catch ex As Exception
            ' Errors before or after the line loop end the load and show the message.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
