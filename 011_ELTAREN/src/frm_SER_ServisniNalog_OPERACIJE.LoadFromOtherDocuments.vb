' Fills this service order form from another document (a service order being duplicated, a parent
' order, a seller order or an offer) and builds the article lookup lists. Each loader resets the
' controls, calls SetMode(3), empties the grid's backing table m_dtDataSource, stamps the intake
' date with the current time and copies company, contact and document links into m_Nalog. The
' loaders that copy items add one grid row per source article, working out discounted, net and
' gross amounts, and then call grdStavke.UpdateData. An error on one row is shown and that row is
' skipped; any other error shows a message and stops the rest of the load.
Imports Infragistics.Win
Imports DRATATO

Partial Public Class frm_SER_ServisniNalog_OPERACIJE
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region


    ''' <summary>
    ''' Copies only company and contact from oNalog plus all of its article rows, so offer, seller
    ''' order and parent links stay as ClearControls and SetMode left them.
    ''' </summary>
    Public Sub DuplicateNalog(ByVal oNalog As SER_Nalog)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()
            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oNalog.COMPANY_ID
            m_Nalog.CONTACT_ID = oNalog.CONTACT_ID
            Me.lblCompany.Text = oNalog.COMPANY_NAME
            lblContact.Text = oNalog.CONTACT_NAME
            ' The copy is attributed to the logged-in user, not to whoever created oNalog.
            m_Nalog.USR_ID_CREATED = G_Korisnik_Logged.ID

            'PRODUCTS GRID
            For i As Integer = 0 To oNalog.dtArticals.Rows.Count - 1
                Try
                    ' Each row is filled before it is added to the table, so a failing column
                    ' leaves no row in the grid; the error is shown and the loop goes on with
                    ' the next source row.
                    Dim nRow As DataRow = m_dtDataSource.NewRow()
                    ' ID is set to 0 rather than taken from the source row, so the copied rows
                    ' carry no identity of the source order's items.
                    nRow("ID") = 0
                    nRow("NAZIV") = oNalog.dtArticals.Rows(i)("ART_NAZIV")
                    nRow("OPIS") = oNalog.dtArticals.Rows(i)("SNA_ART_OPIS")
                    nRow("ARTIKAL_ID") = oNalog.dtArticals.Rows(i)("SNA_ART_ID")
                    nRow("CODE") = oNalog.dtArticals.Rows(i)("ART_SIFRA")
                    nRow("QUANTITY") = oNalog.dtArticals.Rows(i)("SNA_COUNT")
                    nRow("RABAT") = oNalog.dtArticals.Rows(i)("SNA_DISCOUNT")
                    nRow("JED_MJERE") = oNalog.dtArticals.Rows(i)("SNA_MJERA")
                    nRow("PRICE") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE")
                    ' The discounted unit price is derived rather than copied: SNA_PRICE 200 with
                    ' SNA_DISCOUNT 10 gives 200 - 200*10/100 = 180.
                    nRow("PRICE_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") - ((GetValue(oNalog.dtArticals.Rows(i), "SNA_PRICE") * GetValue(oNalog.dtArticals.Rows(i), "SNA_DISCOUNT")) / 100)
                    ' The net total reads PRICE_RABAT back from the new row: 180 * SNA_COUNT 3 =
                    ' 540, rounded to 2 decimals.
                    nRow("TOTAL_VPC") = RoundDecimal(nRow("PRICE_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT"), 2)
                    nRow("MPC") = GetValue(oNalog.dtArticals.Rows(i), "SNA_MPC")
                    ' The gross values are copied as stored in the source order, and TOTAL_MPC is
                    ' then MPC_RABAT times the count, rounded to 2 decimals.
                    nRow("MPC_RABAT") = GetValue(oNalog.dtArticals.Rows(i), "SNA_MPC_WITH_DISCOUNT")
                    nRow("TOTAL_MPC") = RoundDecimal(nRow("MPC_RABAT") * GetValue(oNalog.dtArticals.Rows(i), "SNA_COUNT"), 2)
                    nRow("PDV") = GetValue(oNalog.dtArticals.Rows(i), "TAX_VALUE")
                    nRow("PDV_ID") = GetValue(oNalog.dtArticals.Rows(i), "SNA_TAX_ID")
                    nRow("DESCRIPTION_ADDITIONAL") = GetValue(oNalog.dtArticals.Rows(i), "SNA_ART_OPIS2")
                    nRow("DELETED") = False
                    nRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            ' Commits the grid's pending state after the bulk fill of m_dtDataSource.
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a child order of oRN. It copies the header links (company, contact, offer, seller
    ''' order) and records oRN as parent, but adds no item rows, so the grid stays empty after the
    ''' clear.
    ''' </summary>
    Public Sub LoadRN_PARENT(ByVal oRN As SER_Nalog)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now
            m_Nalog.COMPANY_ID = oRN.COMPANY_ID
            m_Nalog.CONTACT_ID = oRN.CONTACT_ID
            m_Nalog.OFFER_ID = oRN.OFFER_ID
            m_Nalog.OFFER_LABEL = oRN.OFFER_LABEL
            m_Nalog.SO_ID = oRN.SO_ID
            m_Nalog.SO_LABEL = oRN.SO_LABEL
            Me.lblSO.Text = oRN.SO_LABEL
            Me.lblCompany.Text = oRN.COMPANY_NAME
            Me.lblContact.Text = oRN.CONTACT_NAME
            Me.lblBill.Text = ""
            Me.lblPonuda.Text = oRN.OFFER_LABEL
            ' The parent is stored by both ID and its order number, the label kept alongside the
            ' ID.
            m_Nalog.RN_PARENT_ID = oRN.ID
            m_Nalog.RN_PARENT_LABEL = oRN.BROJNALOGA

            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the order from a seller order. When oSOA is given, its item table replaces the
    ''' order's articles, and its first row then also picks the service subject and the count.
    ''' </summary>
    Public Sub LoadSO(ByVal oSO As FIN_SellerOrder, Optional ByVal oSOA As FIN_SellerOrderArticalItem = Nothing)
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

            Me.lblSO.Text = oSO.SO_LABELA
            Me.lblCompany.Text = oSO.COMPANY_NAME
            Me.lblContact.Text = oSO.CONTACT_NAME
            Me.lblBill.Text = ""
            Me.lblPonuda.Text = oSO.OFFER_LABEL
            Me.txtPartnerNarudzbaBroj.Text = oSO.SO_PARTNER_NARUDZBA_BR

            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER = True Then
                txtNapomena.Text = oSO.DESCRIPTION
            End If

            ' Swapping oSO.dtArticals here means the loop below copies only oSOA's rows, not the
            ' whole seller order.
            If Not oSOA Is Nothing Then
                oSO.dtArticals = oSOA.m_dtStavka
                Me.M_OPTION_LOAD_ONLY_NORMATIV_MATERIJAL = oSOA.LOAD_ONLY_NORMATIV_MATERIJAL
            End If
            'PRODUCTS GRID
            Dim pdv_id As Integer
            Dim Value As FIN_Artical
            Dim nRow As DataRow
            For i As Integer = 0 To oSO.dtArticals.Rows.Count - 1
                Try
                    nRow = m_dtDataSource.NewRow()
                    nRow("ID") = 0
                    nRow("NAZIV") = oSO.dtArticals.Rows(i)("ART_NAZIV")
                    nRow("OPIS") = oSO.dtArticals.Rows(i)("SOA_ART_OPIS")
                    nRow("ARTIKAL_ID") = oSO.dtArticals.Rows(i)("SOA_ART_ID")
                    nRow("CODE") = oSO.dtArticals.Rows(i)("ART_SIFRA")
                    nRow("QUANTITY") = oSO.dtArticals.Rows(i)("SOA_COUNT")
                    nRow("RABAT") = oSO.dtArticals.Rows(i)("SOA_DISCOUNT")
                    nRow("JED_MJERE") = oSO.dtArticals.Rows(i)("SOA_MJERA")
                    nRow("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_OPIS2")
                    nRow("DELETED") = False
                    nRow("DELETE") = "BRIŠI"
                    ' Despite its name, pdv_id holds the article ID, which loads the FIN_Artical
                    ' used for tax and, in one branch, prices.
                    pdv_id = CInt(oSO.dtArticals.Rows(i)("SOA_ART_ID"))
                    Value = New FIN_Artical(pdv_id)
                    ' Tax rate and tax ID come from the article master, not from the seller order
                    ' row.
                    nRow("PDV") = Value.TAX_value
                    nRow("PDV_ID") = Value.TAXES_ID

                    ' Only the wholesale branch sets PRICE_RABAT and TOTAL_VPC: SOA_PRICE 200,
                    ' discount 10 and count 3 give 180, then 540, then TOTAL_MPC 540*(1+25/100) =
                    ' 675 at a 25 rate, each total rounded to 2 decimals.
                    If Me.m_SKLADISTE_TIP = 2 Then 'MALOPRODAJA
                        If Value.IS_USLUGA = True Then

                            'PRICE
                            nRow("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")

                            'MPC
                            nRow("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + (nRow("PDV") / 100))
                            ' For a service, the gross price is built from the order price: PRICE
                            ' 100 with PDV 25 and RABAT 10 gives 100*1.25*0.9 = 112.5.
                            nRow("MPC_RABAT") = nRow("PRICE") * (1 + (nRow("PDV") / 100)) * (1 - nRow("RABAT") / 100)
                            nRow("TOTAL_MPC") = nRow("QUANTITY") * nRow("MPC_RABAT") + 0.0001

                        Else
                            'PRICE
                            nRow("PRICE") = Value.PRICE

                            'MPC
                            nRow("MPC") = Value.MPC
                            ' For goods in retail, PRICE and MPC come from the article master, so
                            ' the seller order's price is ignored and only its discount is
                            ' applied.
                            nRow("MPC_RABAT") = Value.MPC * (1 - nRow("RABAT") / 100)
                            nRow("TOTAL_MPC") = nRow("QUANTITY") * nRow("MPC_RABAT") + 0.0001
                        End If

                    Else
                        'PRICE
                        nRow("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                        'MPC
                        nRow("MPC") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * (1 + (nRow("PDV") / 100))
                        'PRICE_RABAT
                        nRow("PRICE_RABAT") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") - ((GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100)
                        'TOTA_VPC
                        nRow("TOTAL_VPC") = RoundDecimal(nRow("PRICE_RABAT") * GetValue(oSO.dtArticals.Rows(i), "SOA_COUNT"), 2)
                        'TOTAL_MPC
                        nRow("TOTAL_MPC") = RoundDecimal(nRow("TOTAL_VPC") * (1 + (nRow("PDV") / 100)), 2)

                    End If
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            grdStavke.UpdateData()

            ' Runs after the grid is filled. If oSOA has no rows, Rows(0) throws and the outer
            ' handler shows the error, leaving the grid rows already added.
            If Not oSOA Is Nothing Then
                Dim iID As Integer = oSOA.m_dtStavka.Rows(0).Item("SOA_ART_ID")
                Dim dCount As Double = oSOA.m_dtStavka.Rows(0).Item("SOA_COUNT")
                ' The count of oSOA's first item goes into neCount.
                neCount.Value = dCount
                Dim oART As New FIN_Artical(iID)
                ' A NORMATIV_ID of 0 means none was chosen on the item, so the user picks one for
                ' this article from a dialog; cancelling leaves the service subject unset.
                If oSOA.NORMATIV_ID = 0 Then
                    Dim ofrm As New frm_NormativList(True, oART, True)
                    If ofrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' Choosing a normative clears any vehicle or machine link, so the order's
                        ' subject is the normative alone.
                        m_Nalog.VOZILO_ID = 0
                        m_Nalog.STROJ_ID = 0
                        m_Nalog.ART_NORMATIV_ID = ofrm.CHOSED_ID
                        Me.lblPredmetServisa.Text = oART.NAZIV & "-" & ofrm.CHOSED_ID.ToString

                        SetPredmetServisaEditGUI()
                    End If
                    ' Dispose runs whether or not the dialog returned OK.
                    ofrm.Dispose()
                Else
                    ' With a normative already on the item, it is used directly without asking.
                    m_Nalog.ART_NORMATIV_ID = oSOA.NORMATIV_ID
                    Me.lblPredmetServisa.Text = oART.NAZIV & "-" & oSOA.NORMATIV_ID.ToString
                    SetPredmetServisaEditGUI()
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as LoadSO for an offer, but the retail service branch and the wholesale branch
    ''' take MPC and MPC_RABAT as stored on the offer row instead of working them out from PDV.
    ''' </summary>
    Public Sub LoadOfferArticles(ByVal oOffer As FIN_Offer)
        Try
            ClearControls()
            SetMode(3)
            m_dtDataSource.Rows.Clear()

            dtDatePrijem.Value = Now

            m_Nalog.COMPANY_ID = oOffer.COMPANY_ID
            m_Nalog.CONTACT_ID = oOffer.CONTACT_ID
            m_Nalog.OFFER_ID = oOffer.ID
            m_Nalog.OFFER_LABEL = oOffer.OFFER_LABEL
            Me.lblCompany.Text = oOffer.COMPANY_NAME
            Me.lblContact.Text = oOffer.CONTACT_NAME
            Me.lblBill.Text = ""
            Me.lblPonuda.Text = oOffer.OFFER_LABEL

            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER = True Then
                txtNapomena.Text = oOffer.DESCRIPTION
            End If
            'PRODUCTS GRID
            Dim pdv_id As Integer
            Dim Value As FIN_Artical
            Dim nRow As DataRow
            For i As Integer = 0 To oOffer.dtArticals.Rows.Count - 1
                Try
                    nRow = m_dtDataSource.NewRow()
                    nRow("ID") = 0
                    nRow("NAZIV") = oOffer.dtArticals.Rows(i)("ART_NAZIV")
                    nRow("OPIS") = oOffer.dtArticals.Rows(i)("OA_ART_OPIS")
                    nRow("ARTIKAL_ID") = oOffer.dtArticals.Rows(i)("OA_ART_ID")
                    nRow("CODE") = oOffer.dtArticals.Rows(i)("ART_SIFRA")
                    nRow("QUANTITY") = oOffer.dtArticals.Rows(i)("OA_COUNT")
                    nRow("RABAT") = oOffer.dtArticals.Rows(i)("OA_DISCOUNT")
                    nRow("JED_MJERE") = oOffer.dtArticals.Rows(i)("OA_MJERA")
                    nRow("DESCRIPTION_ADDITIONAL") = GetValue(oOffer.dtArticals.Rows(i), "OA_ART_OPIS2")
                    nRow("DELETED") = False
                    nRow("DELETE") = "BRIŠI"

                    pdv_id = CInt(oOffer.dtArticals.Rows(i)("OA_ART_ID"))
                    Value = New FIN_Artical(pdv_id)

                    nRow("PDV") = Value.TAX_value
                    nRow("PDV_ID") = Value.TAXES_ID

                    ' Retail stock type. Here PRICE_RABAT and TOTAL_VPC are left unset, and
                    ' TOTAL_MPC is the count times MPC_RABAT.
                    If Me.m_SKLADISTE_TIP = 2 Then 'MALOPRODAJA
                        If Value.IS_USLUGA = True Then

                            'PRICE
                            nRow("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")

                            'MPC
                            nRow("MPC") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC")
                            ' For a service, the gross values are taken straight from the offer
                            ' row.
                            nRow("MPC_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT")
                            nRow("TOTAL_MPC") = nRow("QUANTITY") * nRow("MPC_RABAT") + 0.0001

                        Else

                            'PRICE
                            nRow("PRICE") = Value.PRICE

                            'MPC
                            nRow("MPC") = Value.MPC
                            ' For goods, price and MPC come from the article master and only the
                            ' offer's discount is applied: MPC 50 with RABAT 20 gives 40.
                            nRow("MPC_RABAT") = Value.MPC * (1 - nRow("RABAT") / 100)
                            nRow("TOTAL_MPC") = nRow("QUANTITY") * nRow("MPC_RABAT") + 0.0001
                        End If

                    Else
                        'PRICE
                        nRow("PRICE") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE")
                        'PRICE_RABAT
                        nRow("PRICE_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") - ((GetValue(oOffer.dtArticals.Rows(i), "OA_PRICE") * GetValue(oOffer.dtArticals.Rows(i), "OA_DISCOUNT")) / 100)

                        'MPC
                        nRow("MPC") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC")
                        ' MPC_RABAT is copied, but TOTAL_MPC below is worked out from the net
                        ' total and PDV rather than from MPC_RABAT.
                        nRow("MPC_RABAT") = GetValue(oOffer.dtArticals.Rows(i), "OA_MPC_WITH_DISCOUNT")
                        'TOTAL_VPC
                        nRow("TOTAL_VPC") = RoundDecimal(nRow("PRICE_RABAT") * GetValue(oOffer.dtArticals.Rows(i), "OA_COUNT"), 2)
                        'TOTAL_MPC
                        nRow("TOTAL_MPC") = RoundDecimal(nRow("TOTAL_VPC") * (1 + (nRow("PDV") / 100)), 2)
                    End If
                    m_dtDataSource.Rows.Add(nRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the two grid lookup lists of articles, one showing names and one showing codes,
    ''' both keyed by a BASE_IMPUT built from ART_ID.
    ''' </summary>
    Public Sub CreateValueList()
        Try

            ' G_Articles is loaded from the database only when still Nothing, so later calls reuse
            ' the shared table and do not see articles added since.
            If G_Articles Is Nothing Then
                Dim oDB_FINANCE As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDB_FINANCE.FIN_ARTIKLI_GetAll
            End If

            'PRODUCTS LIST
            ProductsO = New ValueList()
            'CODE LIST
            CodesO = New ValueList()

            For i As Integer = 0 To G_Articles.Rows.Count - 1

                ' Inactive articles are left out of both lists, so the two lists hold the same
                ' articles.
                If CBool(G_Articles.Rows(i)("ART_ACTIVE")) = True Then
                    ProductsO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i)("ART_NAZIV")))
                    CodesO.ValueListItems.Add(New BASE_IMPUT(CInt(GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i)("ART_SIFRA")))
                End If
            Next

            ' Both lists are set to ascending order after filling; the table's order is not kept.
            CodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            ProductsO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub LoadProductsValueList()
        Try

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return
        End Try
    End Sub
End Class
