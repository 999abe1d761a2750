' Fills the service-order form's item grid from another document (an existing service order, a
' seller order or an offer) and builds the article dropdown lists. Each load method calls
' ClearControls and SetMode(3), empties m_dtDataSource, copies the company, contact and
' offer/order links into m_Nalog and the labels, then adds one grid row per source article and
' finishes with grdStavke.UpdateData. For seller orders and offers, m_SKLADISTE_TIP = 2 selects
' per-article pricing: services keep the source price, other articles take their own stored price
' and MPC. Any other value derives net and gross totals from the source price, the discount and
' the article tax rate.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports DRATATO


Partial Public Class frm_SER_ServisniNalog_AUTO
    Inherits System.Windows.Forms.Form


#Region "LOAD"
    ''' <summary>
    ''' Prices, tax value and tax id are copied as stored on the source order's rows and are not
    ''' looked up from the article. No ART_SIFRA_KPD is filled here, unlike the other two loaders.
    ''' </summary>
    Public Sub DuplicateNalog(oNalog As SER_Nalog)
        Try
            ClearControls()
            SetMode(3)
            ' The rows are cleared after ClearControls and SetMode, so the grid holds only the
            ' copied items.
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oNalog.COMPANY_ID
            m_Nalog.CONTACT_ID = oNalog.CONTACT_ID
            m_Nalog.OFFER_ID = oNalog.OFFER_ID
            m_Nalog.OFFER_LABEL = oNalog.OFFER_LABEL
            lblCompany.Text = oNalog.COMPANY_NAME
            lblContact.Text = oNalog.CONTACT_NAME
            ' The creator is the logged-in user, not the creator of the source order.
            m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID

            Dim drNew As DataRow
            Dim i As Integer
            For i = 0 To oNalog.dtArticals.Rows.Count - 1
                ' Each row has its own Try, so one failing row shows a message and the loop goes
                ' on. The row added before the failure is taken out of the table again.
                Try
                    ' This reset matters if Rows.Add itself throws, because the Catch must then
                    ' not remove the previous iteration's row.
                    drNew = Nothing
                    drNew = m_dtDataSource.Rows.Add()

                    drNew("ID") = 0
                    drNew("NAZIV") = oNalog.dtArticals.Rows(i)("ART_NAZIV")
                    drNew("OPIS") = oNalog.dtArticals.Rows(i)("SNA_ART_OPIS")
                    drNew("ARTIKAL_ID") = oNalog.dtArticals.Rows(i)("SNA_ART_ID")
                    drNew("CODE") = oNalog.dtArticals.Rows(i)("ART_SIFRA")
                    drNew("QUANTITY") = oNalog.dtArticals.Rows(i)("SNA_COUNT")
                    drNew("RABAT") = oNalog.dtArticals.Rows(i)("SNA_DISCOUNT")
                    drNew("JED_MJERE") = oNalog.dtArticals.Rows(i)("SNA_MJERA")
                    drNew("PRICE") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE")
                    ' Net price after discount, for example price 100 and discount 10 give 100 -
                    ' 100*10/100 = 90.
                    drNew("PRICE_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") - (GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(oNalog.dtArticals.Rows(i), "SNA_DISCOUNT") / 100)
                    ' With 90 and a count of 3, the net total is 270, rounded to two decimals.
                    drNew("TOTAL_VPC") = RoundDecimal(drNew("PRICE_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT"), 2)
                    drNew("MPC") = GetValue(oNalog.dtArticals.Rows(i), "SNA_MPC")
                    drNew("MPC_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_MPC_WITH_DISCOUNT")
                    ' Unlike TOTAL_VPC, this total is not rounded and has 0.0001 added, for
                    ' example 112.5 * 3 gives 337.5001.
                    drNew("TOTAL_MPC") = drNew("MPC_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT") + 0.0001
                    drNew("PDV") = GetValue(oNalog.dtArticals.Rows(i), "TAX_VALUE")
                    drNew("PDV_ID") = GetValue(oNalog.dtArticals.Rows(i), "SNA_TAX_ID")

                    drNew("DESCRIPTION_ADDITIONAL") = GetValue(oNalog.dtArticals.Rows(i), "SNA_ART_OPIS2")
                    drNew("DELETED") = False
                    drNew("DELETE") = "BRIŠI"

                Catch ex As Exception
                    If drNew IsNot Nothing Then
                        m_dtDataSource.Rows.Remove(drNew)
                    End If
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            ' Pushes pending grid edits into the bound table once all rows are in.
            grdStavke.UpdateData()
        Catch ex As Exception
            ' A failure before or outside the loop ends the load here, and rows already cleared or
            ' added stay as they are.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like DuplicateNalog, but it also links the seller order itself (SO_ID, SO_LABEL), blanks
    ''' lblBill and shows the offer label. Tax and, for non-service items under m_SKLADISTE_TIP 2,
    ''' prices come from the current article record.
    ''' </summary>
    Public Sub LoadSO(oSO As FIN_SellerOrder)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oSO.COMPANY_ID
            m_Nalog.CONTACT_ID = oSO.CONTACT_ID
            m_Nalog.OFFER_ID = oSO.OFFER_ID
            m_Nalog.OFFER_LABEL = oSO.OFFER_LABEL
            m_Nalog.SO_ID = oSO.ID
            m_Nalog.SO_LABEL = oSO.SO_LABELA
            lblCompany.Text = oSO.COMPANY_NAME
            lblContact.Text = oSO.CONTACT_NAME
            lblBill.Text = ""

            lblPonuda.Text = oSO.OFFER_LABEL

            ' The order's description replaces the note only when this local setting is on.
            ' Otherwise whatever ClearControls left stays.
            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER = True Then
                txtNapomena.Text = oSO.DESCRIPTION
            End If

            Dim drNew As DataRow
            Dim i As Integer
            For i = 0 To oSO.dtArticals.Rows.Count - 1
                Try
                    drNew = Nothing
                    drNew = m_dtDataSource.Rows.Add()

                    drNew("ID") = 0
                    drNew("NAZIV") = oSO.dtArticals.Rows(i)("ART_NAZIV")
                    drNew("OPIS") = oSO.dtArticals.Rows(i)("SOA_ART_OPIS")
                    drNew("ARTIKAL_ID") = oSO.dtArticals.Rows(i)("SOA_ART_ID")
                    drNew("CODE") = oSO.dtArticals.Rows(i)("ART_SIFRA")
                    ' GetStringValue is used for the KPD code, while the other text columns are
                    ' read directly from the row.
                    drNew("ART_SIFRA_KPD") = GetStringValue(oSO.dtArticals.Rows(i), "ART_SIFRA_KPD")
                    drNew("QUANTITY") = oSO.dtArticals.Rows(i)("SOA_COUNT")
                    drNew("RABAT") = oSO.dtArticals.Rows(i)("SOA_DISCOUNT")
                    drNew("JED_MJERE") = oSO.dtArticals.Rows(i)("SOA_MJERA")

                    drNew("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_OPIS2")

                    drNew("DELETED") = False
                    drNew("DELETE") = "BRIŠI"

                    ' The implicit conversion to Integer throws on a DBNull article id, which
                    ' sends this row to the Catch, so it is removed.
                    Dim ART_ID As Integer = oSO.dtArticals.Rows(i)("SOA_ART_ID")
                    ' One FIN_Artical is built per item row. Its TAX_value and TAXES_ID override
                    ' whatever tax the order line carried.
                    Dim oArtical As FIN_Artical = New FIN_Artical(ART_ID)

                    drNew("PDV") = oArtical.TAX_value
                    drNew("PDV_ID") = oArtical.TAXES_ID
                    ' The two branches fill different column sets. This one sets MPC_RABAT but not
                    ' PRICE_RABAT or TOTAL_VPC, while the Else branch does the reverse.
                    If m_SKLADISTE_TIP = 2 Then
                        If oArtical.IS_USLUGA = True Then
                            drNew("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                            ' Gross price from net, for example price 100 at PDV 25 gives 100 *
                            ' 1.25 = 125.
                            drNew("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + drNew("PDV") / 100)
                            ' Gross after discount, for example 100 * 1.25 * 0.9 = 112.5 for a 10%
                            ' discount. For quantity 3 the next line gives 337.5001.
                            drNew("MPC_RABAT") = drNew("PRICE") * (1 + drNew("PDV") / 100) * (1 - drNew("RABAT") / 100)
                            drNew("TOTAL_MPC") = drNew("QUANTITY") * drNew("MPC_RABAT") + 0.0001
                        Else
                            ' For goods, the order's price is ignored. Only the order's discount
                            ' is applied, to the article's own MPC, for example MPC 50 with RABAT
                            ' 20 gives 40.
                            drNew("PRICE") = oArtical.PRICE
                            drNew("MPC") = oArtical.MPC
                            drNew("MPC_RABAT") = oArtical.MPC * (1 - drNew("RABAT") / 100)
                            drNew("TOTAL_MPC") = drNew("QUANTITY") * drNew("MPC_RABAT") + 0.0001
                        End If

                    Else
                        ' The net total is rounded first and the gross total is derived from it.
                        drNew("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                        drNew("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + drNew("PDV") / 100)
                        drNew("PRICE_RABAT") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") - (GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT") / 100)
                        drNew("TOTAL_VPC") = RoundDecimal(drNew("PRICE_RABAT") * GetValue(oSO.dtArticals.Rows(i), "SOA_COUNT"), 2)
                        drNew("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                        ' For example TOTAL_VPC 270 at PDV 25 gives 337.50, rounded to two
                        ' decimals with no 0.0001 added.
                        drNew("TOTAL_MPC") = RoundDecimal(drNew("TOTAL_VPC") * (1 + drNew("PDV") / 100), 2)
                    End If


                Catch ex As Exception
                    If drNew IsNot Nothing Then
                        m_dtDataSource.Rows.Remove(drNew)
                    End If
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as LoadSO. The offer's own ID becomes OFFER_ID, and any seller order linked to it
    ''' (SO_ID, SO_BROJ) is carried over too.
    ''' </summary>
    Public Sub LoadOfferArticles(oOffer As FIN_Offer)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oOffer.COMPANY_ID
            m_Nalog.CONTACT_ID = oOffer.CONTACT_ID
            m_Nalog.OFFER_ID = oOffer.ID
            m_Nalog.OFFER_LABEL = oOffer.OFFER_LABEL
            m_Nalog.SO_ID = oOffer.SO_ID
            m_Nalog.SO_LABEL = oOffer.SO_BROJ
            lblCompany.Text = oOffer.COMPANY_NAME
            lblContact.Text = oOffer.CONTACT_NAME
            lblBill.Text = ""
            lblPonuda.Text = oOffer.OFFER_LABEL


            ' The offer's description is copied into the note only when this local setting is on.
            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER = True Then
                txtNapomena.Text = oOffer.DESCRIPTION
            End If
            Dim drNew As DataRow
            Dim i As Integer
            For i = 0 To oOffer.dtArticals.Rows.Count - 1
                Try
                    drNew = Nothing
                    drNew = m_dtDataSource.Rows.Add()

                    drNew("ID") = 0
                    drNew("NAZIV") = oOffer.dtArticals.Rows(i)("ART_NAZIV")
                    drNew("OPIS") = oOffer.dtArticals.Rows(i)("OA_ART_OPIS")

                    drNew("ARTIKAL_ID") = oOffer.dtArticals.Rows(i)("OA_ART_ID")
                    drNew("CODE") = oOffer.dtArticals.Rows(i)("ART_SIFRA")
                    drNew("ART_SIFRA_KPD") = GetStringValue(oOffer.dtArticals.Rows(i), "ART_SIFRA_KPD")
                    drNew("QUANTITY") = oOffer.dtArticals.Rows(i)("OA_COUNT")
                    drNew("RABAT") = oOffer.dtArticals.Rows(i)("OA_DISCOUNT")
                    drNew("JED_MJERE") = oOffer.dtArticals.Rows(i)("OA_MJERA")

                    drNew("DESCRIPTION_ADDITIONAL") = GetValue(oOffer.dtArticals.Rows(i), "OA_ART_OPIS2")
                    drNew("DELETED") = False
                    drNew("DELETE") = "BRIŠI"

                    Dim ART_ID As Integer = oOffer.dtArticals.Rows(i)("OA_ART_ID")
                    Dim oArtical As FIN_Artical = New FIN_Artical(ART_ID)
                    ' As in LoadSO, the tax rate comes from the article record and not from the
                    ' offer row.
                    drNew("PDV") = oArtical.TAX_value
                    drNew("PDV_ID") = oArtical.TAXES_ID

                    If m_SKLADISTE_TIP = 2 Then
                        If oArtical.IS_USLUGA = True Then
                            drNew("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")
                            drNew("MPC") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * (1 + drNew("PDV") / 100)
                            drNew("MPC_RABAT") = drNew("PRICE") * (1 + drNew("PDV") / 100) * (1 - drNew("RABAT") / 100)
                            ' Service rows under m_SKLADISTE_TIP 2 use the offer price with the
                            ' article tax and offer discount, for example 100 * 1.25 * 0.9 * 3 +
                            ' 0.0001 = 337.5001.
                            drNew("TOTAL_MPC") = drNew("QUANTITY") * drNew("MPC_RABAT") + 0.0001
                        Else
                            drNew("PRICE") = oArtical.PRICE
                            drNew("MPC") = oArtical.MPC
                            ' Goods under m_SKLADISTE_TIP 2 take the article's own MPC minus the
                            ' offer discount.
                            drNew("MPC_RABAT") = oArtical.MPC * (1 - drNew("RABAT") / 100)
                            drNew("TOTAL_MPC") = drNew("QUANTITY") * drNew("MPC_RABAT") + 0.0001
                        End If
                    Else
                        drNew("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")
                        ' In this branch MPC and MPC_RABAT are taken from the offer row as stored,
                        ' but TOTAL_MPC below is recomputed from TOTAL_VPC and the article's tax
                        ' rate. The two can therefore differ if the offer used another rate.
                        drNew("MPC") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC")
                        drNew("MPC_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT")

                        ' Net price after discount, for example OA_PRICE 80 with OA_DISCOUNT 25
                        ' gives 80 - 80*25/100 = 60.
                        drNew("PRICE_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") - (GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * GetValue(oOffer.dtArticals.Rows(i), "OA_DISCOUNT") / 100)
                        drNew("TOTAL_VPC") = RoundDecimal(drNew("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(i), "OA_COUNT"), 2)
                        drNew("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")
                        ' Gross total from the rounded net total, for example TOTAL_VPC 120 at PDV
                        ' 25 gives 150.00.
                        drNew("TOTAL_MPC") = RoundDecimal(drNew("TOTAL_VPC") * (1 + drNew("PDV") / 100), 2)

                    End If
                Catch ex As Exception
                    If drNew IsNot Nothing Then
                        m_dtDataSource.Rows.Remove(drNew)
                    End If
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try

            Next
            grdStavke.UpdateData()
        Catch ex As Exception
            ' Errors outside the per-row Try, such as the header copy, end the whole load with one
            ' message.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ProductsO and CodesO on every call, but reads the article table from the database
    ''' only while G_Articles is Nothing. Later calls reuse the cached table.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            Dim i As Integer

            If G_Articles Is Nothing Then
                Dim oDB As DAL_DB_FINANCE = New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDB.FIN_ARTIKLI_GetAll()
            End If
            ProductsO = New ValueList
            CodesO = New ValueList
            For i = 0 To G_Articles.Rows.Count - 1
                ' Inactive articles are left out of both lists. A DBNull in ART_ACTIVE fails the
                ' Boolean conversion and ends the loop, so the remaining articles are missed.
                If G_Articles.Rows(i)("ART_ACTIVE") Then
                    ' Both lists are filled with the same ART_ID value per article, shown once by
                    ' name and once by code. An article can therefore be picked by either and map
                    ' to the same id.
                    ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_NAZIV"))
                    CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i)("ART_SIFRA"))

                End If

            Next
            ' Both lists sort ascending by their display text, so codes and names appear in
            ' alphabetical order rather than table order.
            CodesO.SortStyle = ValueListSortStyle.Ascending
            ProductsO.SortStyle = ValueListSortStyle.Ascending
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

    Public Sub LoadProductsValueList()
        Try


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


End Class
