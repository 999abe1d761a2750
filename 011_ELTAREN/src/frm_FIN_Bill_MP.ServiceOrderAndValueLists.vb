' Turns a service order into retail bill lines and prepares the item grid's dropdown lists.
' LoadServisniNalogArticles copies the order's header data into m_Bill and the labels, sets the
' payment due date, builds the description, converts each order article into a priced row of
' m_dtDataSource, then loads unbilled advances and recalculates the bill. CreateValueList fills
' the global article and tax tables on first use and builds the name, code, barcode and tax
' dropdown lists from them. LoadProductsValueList calls it, creates m_dtDataSource and binds the
' grid to it when the grid has no columns yet, and attaches the lists to the grid's columns. The
' loader clears and fills m_dtDataSource, so that table must already exist when it runs.
Imports DRATATO
Imports DRATATO.mod_Functions
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form

    Public Sub LoadServisniNalogArticles(ByVal oNalog As SER_Nalog)
        Dim c As Integer
        Try
            ClearControls()
            SetMode(3, Nothing)
            ' Rows are cleared so that lines from an earlier bill do not stay in the grid.
            m_dtDataSource.Rows.Clear()

            m_Bill.COMPANY_ID = oNalog.COMPANY_ID
            m_Bill.CONTACT_ID = oNalog.CONTACT_ID
            m_Bill.SO_ID = oNalog.SO_ID
            m_Bill.SERVICE_NALOG_ID = oNalog.ID
            m_Bill.SERVICE_NALOG_LABEL = oNalog.BROJNALOGA
            ' The configured service warehouse is used only if it is set and is a retail
            ' warehouse; otherwise SKLADISTE_ID is left unchanged. With And, the lookup runs even
            ' when the ID is 0.
            If G_Postavke_DB.SER_SKLADISTE_ID > 0 And IsSkladisteMaloprodaja_BySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID) Then
                m_Bill.SKLADISTE_ID = G_Postavke_DB.SER_SKLADISTE_ID
                m_Bill.SKLADISTE = GetSkladisteName_BySklad_ID(G_Postavke_DB.SER_SKLADISTE_ID)
            End If


            m_Bill.OFFER_ID = oNalog.OFFER_ID
            m_Bill.OFFER_LABEL = oNalog.OFFER_LABEL
            ' Service orders of type 4 are booked to the SER_MT_ID_SN_PRO profit centre; every
            ' other type goes to SER_MT_ID_SN.
            If oNalog.TIP_ID = 4 Then
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN_PRO
                lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN_PRO)
            Else
                m_Bill.PROFITNI_CENTAR_ID = G_Postavke_DB.SER_MT_ID_SN
                lblProfitniCentar.Text = GetMjestaTroska_By_ID(G_Postavke_DB.SER_MT_ID_SN)
            End If

            lblCompany.Text = oNalog.COMPANY_NAME
            lblContact.Text = oNalog.CONTACT_NAME
            lblServisniNalog.Text = m_Bill.SERVICE_NALOG_LABEL
            lblPonuda.Text = m_Bill.OFFER_LABEL
            ' v_days stays 0 when there is no company, and a head company's payment delay takes
            ' precedence over the company's own.
            Dim v_days As Int32
            Dim oCompany As BASE_Company
            If m_Bill.COMPANY_ID > 0 Then
                oCompany = New BASE_Company(m_Bill.COMPANY_ID, "")
                If oCompany.HEAD_COMPANY_ID > 0 Then
                    v_days = oCompany.HeadCompany_ODGODA_PLACANJA
                Else
                    v_days = oCompany.ODGODA_PLACANJA
                End If
            End If

            ' A company with a positive delay gets due date = delivery date + delay, for example
            ' delivered on the 1st with 15 days gives the 16th, and the document and delivery
            ' dates are not changed. Otherwise all three dates are reset from Now, with the global
            ' FIN_BILL_VALUTA offset.
            If m_Bill.COMPANY_ID > 0 And v_days > 0 Then
                Dim NewDate As Date = CDate(dtDateDelivered.Value)
                NewDate = NewDate.AddDays(v_days)
                dtDateValuta.Value = NewDate

            Else
                dtDateDocument.Value = Now
                dtDateValuta.Value = Now.AddDays(G_Postavke_DB.FIN_BILL_VALUTA)

                dtDateDelivered.Value = Now
            End If

            ' The three flags are applied in order: replace with the note, append the subject
            ' data, then prepend the numbers. With order number N1, order SN-5 and text abc, the
            ' result is "Nalog: SN-5", a blank line, "Broj narudžbe: N1", then abc.
            If G_Postavke_LOCAL.SER_TRANSFER_DESC_TO_FROM_OFFER Then
                txtDescription.Text = oNalog.NAPOMENA
            End If
            If G_Postavke_LOCAL.SER_TRANSFER_DATA_TO_BILL_DESC Then
                txtDescription.Text = txtDescription.Text & "" & vbNewLine & oNalog.GetPredmetServisaData()
                txtDescription.Text = txtDescription.Text.Trim
            End If

            If G_Postavke_LOCAL.SER_TRANSFER_NALOG_NUM_AND_ORDER_NUM_TO_DESC Then
                If oNalog.SN_PARTNER_NARUDZBA_BR <> "" Then
                    txtDescription.Text = vbNewLine & "Broj narudžbe: " & oNalog.SN_PARTNER_NARUDZBA_BR & vbNewLine & txtDescription.Text
                    txtDescription.Text = txtDescription.Text.Trim

                End If
                ' Without an order number the note is appended to the end instead, so it can
                ' appear twice if the first flag also copied it.
                If oNalog.BROJNALOGA = "" Then
                    txtDescription.Text = txtDescription.Text & vbNewLine & oNalog.NAPOMENA
                    txtDescription.Text = txtDescription.Text.Trim
                Else
                    txtDescription.Text = vbNewLine & "Nalog: " & oNalog.BROJNALOGA & vbNewLine & vbNewLine & txtDescription.Text
                    txtDescription.Text = txtDescription.Text.Trim
                End If

            End If

            ' Totals are zeroed here and filled in again by Recalculate_Bill after the lines are
            ' loaded.
            lblPDV.Text = "0"
            lblTotal.Text = "0"
            Dim ArticleID As Integer
            Dim oArticle As FIN_Artical
            Dim oRow As DataRow
            Dim v_MPC As Double
            For c = 0 To oNalog.dtArticals.Rows.Count - 1
                Try
                    ArticleID = oNalog.dtArticals.Rows(c)("SNA_ART_ID")
                    ' Passing G_MP_SKLADISTE.ID makes the article carry the stock count for that
                    ' warehouse, which goes into QUANTITY_SKL.
                    If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                        oArticle = New FIN_Artical(ArticleID, G_MP_SKLADISTE.ID)
                    Else
                        oArticle = New FIN_Artical(ArticleID)
                    End If
                    ' The row is added only after its fields are filled. A failure in this
                    ' iteration adds no line, and the loop moves on to the next article.
                    oRow = m_dtDataSource.NewRow
                    oRow("ID") = 0
                    oRow("NAZIV") = oNalog.dtArticals.Rows(c)("ART_NAZIV")
                    oRow("OPIS") = oNalog.dtArticals.Rows(c)("SNA_ART_OPIS")
                    oRow("ARTIKAL_ID") = oNalog.dtArticals.Rows(c)("SNA_ART_ID")
                    oRow("CODE") = oNalog.dtArticals.Rows(c)("ART_SIFRA")
                    oRow("ART_BAR_KOD") = GetValue(oNalog.dtArticals.Rows(c), "ART_BAR_KOD")
                    oRow("QUANTITY") = oNalog.dtArticals.Rows(c)("SNA_COUNT")
                    oRow("RABAT") = oNalog.dtArticals.Rows(c)("SNA_DISCOUNT")
                    oRow("QUANTITY_SKL") = oArticle.ART_COUNT_ON_SKLADISTE

                    oRow("JED_MJERE") = oArticle.MJERA
                    v_MPC = CDbl(GetValue(oNalog.dtArticals.Rows(c), "SNA_MPC"))
                    ' A service with a stored retail price keeps that price, and its net price is
                    ' derived from it by removing VAT and PNP. For example, 125 with 25% VAT and
                    ' 0% PNP gives 125 / 1.25 = 100.00.
                    If oArticle.IS_USLUGA And v_MPC > 0 Then
                        oRow("MPC") = v_MPC
                        oRow("MPC_RABAT") = oNalog.dtArticals.Rows(c)("SNA_MPC_WITH_DISCOUNT")
                        oRow("PRICE") = Math.Round(v_MPC / (1 + oArticle.TAX_value / 100 + oArticle.TAX_PNP_VALUE / 100), 2)
                        oRow("IS_USLUGA") = True
                    Else
                        oRow("PRICE") = oArticle.PRICE
                        oRow("MPC") = oArticle.MPC
                        ' For goods the current article prices are used. The order's discounted
                        ' retail price is kept only if the order's price still equals the current
                        ' one; otherwise it is recomputed, for example 100 with a 10% discount
                        ' gives 90.
                        If v_MPC = oArticle.MPC Then
                            oRow("MPC_RABAT") = oNalog.dtArticals.Rows(c)("SNA_MPC_WITH_DISCOUNT")
                        Else
                            oRow("MPC_RABAT") = oRow("MPC") * (1 - GetValue(oNalog.dtArticals.Rows(c), "SNA_DISCOUNT") / 100)
                        End If

                        oRow("IS_USLUGA") = False
                    End If

                    oRow("ART_PN") = oArticle.POVRATNA_NAKNADA
                    If oArticle.PP_IZNOS > 0 Then
                        oRow("HAVE_PP") = True
                    End If
                    If oArticle.TAX_IS_PP_MARZA Then
                        oRow("PP_MARZA_NABAVNA_CIJENA") = oArticle.PRICE_NABAVA
                        oRow("HAVE_PP_MARZA") = True
                    Else
                        oRow("PP_MARZA_NABAVNA_CIJENA") = 0
                        oRow("HAVE_PP_MARZA") = False
                    End If
                    oRow("PAKIRANJE") = oArticle.ART_PAKIRANJE
                    ' PAK_NUM is the number of packages, for example 12 pieces in packs of 6 gives
                    ' 2.
                    oRow("PAK_NUM") = oRow("QUANTITY") / oRow("PAKIRANJE")
                    ' The discount applies to the net price, for example 100 less 10% gives 90,
                    ' and TOTAL for a quantity of 3 is 270.00.
                    oRow("PRICE_RABAT") = oRow("PRICE") - oRow("PRICE") * GetValue(oNalog.dtArticals.Rows(c), "SNA_DISCOUNT") / 100


                    oRow("TOTAL") = RoundDecimal(oRow("PRICE_RABAT") * GetValue(oNalog.dtArticals.Rows(c), "SNA_COUNT"), 2)

                    oRow("PDV") = oArticle.TAX_value
                    oRow("PNP") = oArticle.TAX_PNP_VALUE
                    oRow("PDV_ID") = oArticle.TAXES_ID
                    oRow("DESCRIPTION_ADDITIONAL") = GetValue(oNalog.dtArticals.Rows(c), "SNA_ART_OPIS2")
                    ' Fallback when no discounted retail price was set: the discount applies only
                    ' to the part above the return fee, and the fee is then added back. For
                    ' example, MPC 101, fee 1 and a 10% discount give 100 × 0.9 + 1 = 91.00.
                    If oRow("MPC_RABAT") = 0 Then
                        oRow("MPC_RABAT") = RoundDecimal(((oRow("MPC") - oRow("ART_PN")) * (1 - oRow("RABAT") / 100) + oRow("ART_PN")), 2)
                    End If

                    oRow("TOTAL_MPC") = RoundDecimal(oRow("MPC_RABAT") * oRow("QUANTITY"), 2)
                    ' The final IS_USLUGA comes from the order row and overwrites the value set in
                    ' the pricing branch above.
                    oRow("IS_USLUGA") = GetValue(oNalog.dtArticals.Rows(c), "ART_IS_USLUGA")
                    oRow("DELETED") = False
                    oRow("DELETE") = "BRIŠI"
                    m_dtDataSource.Rows.Add(oRow)
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Advances are looked up by sales order, offer, reservation and service order;
            ' REZERVACIJA_ID is whatever m_Bill already holds, because this method does not set
            ' it.
            m_Bill.dtAVANSI = GetUnfacturedAvansi(m_Bill.SO_ID, m_Bill.OFFER_ID, m_Bill.REZERVACIJA_ID, m_Bill.SERVICE_NALOG_ID)
            Recalculate_Bill()
            ' UpdateData commits pending grid edits so the grid and m_dtDataSource agree after
            ' loading.
            grdStavke.UpdateData()


        Catch ex As Exception
            ' A failure outside the article loop stops the rest of the load, and any fields
            ' already set stay as they are.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The global article and tax tables are loaded only when they are Nothing, so later calls
    ''' reuse the cached data and do not see new articles.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim oDAL_Finance As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDAL_Finance.FIN_ARTIKLI_GetAll()
            End If

            If G_TaxGroups Is Nothing Then
                GetAllTaxes()
            End If

            Dim c As Integer

            ' In this mode only the tax list is rebuilt; the product, code and barcode lists keep
            ' whatever they held before.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New Infragistics.Win.ValueList
                For c = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(c)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(c), "TAX_ID")), G_TaxGroups.Rows(c)("TAX_NAME"))
                    End If

                Next
            Else


                ProductsO = New Infragistics.Win.ValueList
                CodesO = New Infragistics.Win.ValueList
                BarcodesO = New Infragistics.Win.ValueList
                TaxesO = New Infragistics.Win.ValueList

                For c = 0 To G_Articles.Rows.Count - 1
                    ' Only active articles that are goods or services are listed. The article ID
                    ' is the value, shown by name, code or barcode.
                    If G_Articles.Rows(c)("ART_ACTIVE") And (GetValue(G_Articles.Rows(c), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(c), "ART_IS_USLUGA")) Then
                        ProductsO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(c), "ART_ID")), G_Articles.Rows(c)("ART_NAZIV"))
                        CodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(c), "ART_ID")), G_Articles.Rows(c)("ART_SIFRA"))
                        ' Articles without a barcode are left out of the barcode list, so that
                        ' list can be shorter than the others.
                        If GetStringValue(G_Articles.Rows(c), "ART_BAR_KOD") <> "" Then
                            BarcodesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(c), "ART_ID")), GetStringValue(G_Articles.Rows(c), "ART_BAR_KOD"))
                        End If
                    End If
                Next
                For c = 0 To G_TaxGroups.Rows.Count - 1
                    If G_TaxGroups.Rows(c)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(c), "TAX_ID")), G_TaxGroups.Rows(c)("TAX_NAME"))
                    End If
                Next

                ' The lists are sorted so that the dropdowns show their entries in ascending
                ' order.
                CodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                ProductsO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                BarcodesO.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the lists first, because the column bindings below assign TaxesO, ProductsO, CodesO
    ''' and BarcodesO directly.
    ''' </summary>
    Public Sub LoadProductsValueList()

        Try

            CreateValueList()
            ' The data source is created only when the grid has no columns yet, so later calls
            ' keep the existing rows and table.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_dtDataSource = CreateAccount_DataSource()
                Dim oView As New DataView(m_dtDataSource)
                ' Rows flagged DELETED stay in the table but are hidden from the grid by this
                ' filter.
                oView.RowFilter = "DELETED=FALSE"

                grdStavke.DataSource = oView
            End If
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' Any named list already registered under these keys is removed from the layout
                ' before the new list objects are set on the columns.
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If

                ' DropDownValidate limits cell values to entries in the bound list, so PDV takes a
                ' valid tax ID.
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO
            Else
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("PDV") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("PDV")
                End If
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If

                'Namještanje combo itema za artikle i dodavanje šifre
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate

                ' The name, code and barcode columns share article IDs as their values, so
                ' choosing any one of them identifies the same article.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = ProductsO

                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = CodesO

                grdStavke.DisplayLayout.Bands(0).Columns("PDV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("PDV").ValueList = TaxesO

                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = BarcodesO
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
