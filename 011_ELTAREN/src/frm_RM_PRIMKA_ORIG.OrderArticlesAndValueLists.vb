' Turns a seller order into goods-receipt lines, builds the article, code, barcode or tax dropdown
' lists for the item grid, and spreads dependent costs over the lines. LoadProductsValueList
' creates m_ds_Stavke and the dependent-cost table, binds them to grdStavke and grdZavisni through
' views that hide DELETED rows, and attaches the lists from CreateValueList. LoadSO_Articles
' appends rows to m_ds_Stavke, so that table has to exist first. RedistributeZvisniTrosak writes
' PRICE_ZAV and TOTAL_ZAV into the grid cells. IS_ZvisniTrosak_Redistributed then checks that
' those shares add up to the dependent-cost total and stores the lines' value in m_DODUMENT.PRICE.
Imports DRATATO

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form


    Public Sub LoadSO_Articles(ByVal oSO As FIN_SellerOrder)
        Try
            Call ClearControls()

            Call ClearControls()
            ' Clears the form and switches its mode before any field is filled from the order, so
            ' nothing is left over from a previous document.
            Call SetMode(3)

            dtDateDocument.Value = Now

            lblSKLADISTA.Text = ""
            m_DODUMENT.SO_ID = oSO.ID


            ' When the configured company's OIB equals this fixed value, the receipt's supplier is
            ' the own company and the order's label goes into the supplier label box. Otherwise
            ' the supplier company and contact are taken from the order.
            If G_Postavke_DB.COMPANY.OIB = "95549017341" Then
                lblCompany.Text = G_Postavke_DB.COMPANY.CompanyName
                lblContact.Text = ""
                m_DODUMENT.COMPANY_ID = G_Postavke_DB.COMPANY.Company_ID
                m_DODUMENT.CONTACT_ID = Nothing
                m_DODUMENT.COMPANY_NAME = G_Postavke_DB.COMPANY.CompanyName
                txtDobavljacLabel.Text = oSO.SO_LABELA
            Else
                lblCompany.Text = oSO.COMPANY_NAME
                lblContact.Text = oSO.CONTACT_NAME
                m_DODUMENT.COMPANY_ID = oSO.COMPANY_ID
                m_DODUMENT.CONTACT_ID = oSO.CONTACT_ID
                m_DODUMENT.COMPANY_NAME = oSO.COMPANY_NAME
                txtDobavljacLabel.Text = ""
            End If

            dtDateDobavljac.Value = Now

            txtDescription.Text = m_DODUMENT.DESCRIPTION

            ' Warehouse precedence is the local default first, then the service warehouse when the
            ' order has an SN_ID, then the goods default. If none of these is positive, no
            ' warehouse is set.
            If G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID > 0 Then
                Call SetSkladiste(G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID)
            ElseIf oSO.SN_ID > 0 And G_Postavke_DB.SER_SKLADISTE_ID > 0 Then
                Call SetSkladiste(G_Postavke_DB.SER_SKLADISTE_ID)
            ElseIf G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO > 0 Then
                Call SetSkladiste(G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO)
            End If

            Dim row As DataRow
            For j = 0 To oSO.dtArticals.Rows.Count - 1
                ' The inner Try lets one faulty order line show its message while the remaining
                ' lines still load.
                Try
                    Dim art_id As Integer = GetValue(oSO.dtArticals.Rows(j), "SOA_ART_ID")
                    Dim oArt As New FIN_Artical(art_id)

                    ' Only articles flagged as goods become receipt lines; service lines of the
                    ' order are skipped.
                    If Not oArt.IS_ROBA Then Continue For

                    row = m_ds_Stavke.Rows.Add

                    row("ID") = 0
                    row("NAZIV") = oSO.dtArticals.Rows(j).Item("ART_NAZIV")
                    row("OPIS") = oSO.dtArticals.Rows(j).Item("SOA_ART_OPIS")
                    row("ARTIKAL_ID") = oSO.dtArticals.Rows(j).Item("SOA_ART_ID")
                    row("CODE") = oSO.dtArticals.Rows(j).Item("ART_SIFRA")
                    row("KPD") = GetStringValue(oSO.dtArticals.Rows(j), "ART_SIFRA_KPD")

                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"
                    row("RABAT") = 0
                    row("PN") = oArt.POVRATNA_NAKNADA

                    row("JED_MJERE") = oSO.dtArticals.Rows(j).Item("SOA_MJERA")

                    ' Grosses the net purchase price, less its dependent cost, back up by the
                    ' purchase discount. For example, a net of 90 with no dependent cost and a 10%
                    ' discount gives 90*100/90 = 100.
                    row("PRICE") = Math.Round((oArt.PRICE_NABAVA - oArt.PRICE_NABAVA_ZAVISNI) * 100 / (100 - oArt.PRICE_NABAVA_DISCOUNT), 2)

                    row("PRICE_TOT") = row("PRICE")
                    row("PRICE_RABAT") = row("PRICE")
                    row("PRICE_ZAV") = 0

                    row("TOTAL_ZAV") = 0

                    ' Package price is the unit price times the packaging size, e.g. 2.50 * 12 =
                    ' 30.
                    row("PAK_PRICE") = row("PRICE") * oArt.ART_PAKIRANJE
                    ' The line total uses the order's quantity at the unit price, because RABAT is
                    ' 0 for these rows.
                    row("TOTAL") = row("PRICE_TOT") * GetValue(oSO.dtArticals.Rows(j), "SOA_COUNT")

                    row("PRICE_JED_PRODAJNI") = oArt.PRICE

                    row("PRICE_JED_PRODAJNI_MPC") = oArt.MPC

                    row("MARZA") = ((row("PRICE_JED_PRODAJNI") / row("PRICE_TOT")) * 100) - 100

                    row("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(j), "SNA_ART_OPIS2")

                    row("PDV") = oArt.TAX_value
                    row("PDV_ID") = oArt.TAXES_ID
                    row("PNP") = oArt.TAX_PNP_VALUE
                    row("ART_IS_KOMISIJA") = oArt.IS_KOMISIJA

                    row("PP") = oArt.PP_IZNOS
                    row("PN") = oArt.POVRATNA_NAKNADA

                    row("QUANTITY") = oSO.dtArticals.Rows(j).Item("SOA_COUNT")

                    row("PAKIRANJE") = oArt.ART_PAKIRANJE

                    row("ART_ASK_ADDITIONAL_DATA") = oArt.ART_ASK_ADDITIONAL_DATA
                    row("ART_ASK_ADDITIONAL_DATA_NUM") = oArt.ART_ASK_ADDITIONAL_DATA_NUM

                    row("ART_IS_KOMISIJA") = oArt.IS_KOMISIJA

                    row("TOTAL_MPC") = oArt.MPC * row("QUANTITY")

                    ' Margin in percent of the purchase price, e.g. selling 125 over purchase 100
                    ' gives 25. A zero purchase price gives 0 instead of dividing by zero.
                    If oArt.PRICE_NABAVA = 0 Then
                        row("MARZA") = 0
                    Else
                        row("MARZA") = Math.Round(((oArt.PRICE * 100) / oArt.PRICE_NABAVA) - 100, 2)
                    End If

                    ' Fills any column still DBNull with a neutral default so the arithmetic below
                    ' does not fail on null.
                    If row("RABAT").Equals(DBNull.Value) Then row("RABAT") = 0
                    If row("MARZA").Equals(DBNull.Value) Then row("MARZA") = 0
                    If row("MARZA_IZNOS").Equals(DBNull.Value) Then row("MARZA_IZNOS") = 0

                    If row("PAK_NUM").Equals(DBNull.Value) Then row("PAK_NUM") = 1
                    If row("QUANTITY").Equals(DBNull.Value) Then row("QUANTITY") = 1
                    If row("PRICE").Equals(DBNull.Value) Then row("PRICE") = 0
                    If row("PRICE_ZAV").Equals(DBNull.Value) Then row("PRICE_ZAV") = 0
                    If row("PAK_PRICE").Equals(DBNull.Value) Then row("PAK_PRICE") = 0
                    If row("PRICE_RABAT").Equals(DBNull.Value) Then row("PRICE_RABAT") = 0

                    ' Number of packages is the quantity divided by the packaging size, rounded to
                    ' two places, e.g. 10 / 3 = 3.33.
                    row("PAK_NUM") = Math.Round(row("QUANTITY") / row("PAKIRANJE"), 2)

                    ' Rebuilds PAK_PRICE from PRICE when the two disagree after rounding, so PRICE
                    ' stays the leading value.
                    If Not row("PRICE") = Math.Round(row("PAK_PRICE") / row("PAKIRANJE"), 2) Then
                        row("PAK_PRICE") = Math.Round(row("PRICE") * row("PAKIRANJE"), 2)
                    End If

                    row("TOTAL_ZAV") = row("PRICE_ZAV") * row("QUANTITY")

                    row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")

                    ' Margin amount is (selling price minus cost price) times quantity, e.g. (12 -
                    ' 10) * 5 = 10.
                    row("MARZA_IZNOS") = (row("PRICE_JED_PRODAJNI") - row("PRICE_TOT")) * row("QUANTITY")

                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Once all lines are in, the document totals are recalculated and pending grid edits
            ' are committed.
            Call Recalculate_Document_Data()
            grdStavke.UpdateData()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub CreateValueList()
        Try

            ' The article table is loaded once into the global G_Articles and reused by later
            ' calls; the tax groups are likewise fetched only when still missing.
            If G_Articles Is Nothing Then
                Dim oDB = New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDB.FIN_ARTIKLI_GetAll()
            End If

            If G_TaxGroups Is Nothing Then GetAllTaxes()

            ' With this setting on, only a tax list of valid tax groups is built. The three
            ' article lists are not created in that case.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New Infragistics.Win.ValueList()
                For j = 0 To G_TaxGroups.Rows.Count - 1

                    If G_TaxGroups.Rows(j).Item("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(j), "TAX_ID")), G_TaxGroups.Rows(j).Item("TAX_NAME"))
                    End If

                Next
            Else

                m_Articals = New Infragistics.Win.ValueList()
                m_Sifra = New Infragistics.Win.ValueList()
                m_Barcode = New Infragistics.Win.ValueList()
                For j = 0 To G_Articles.Rows.Count - 1

                    ' An article is listed only when it is active and is either goods or a
                    ' service. Each list item is keyed by ART_ID and shows the name, the code or
                    ' the barcode.
                    If CBool(G_Articles.Rows(j).Item("ART_ACTIVE") And (GetValue(G_Articles.Rows(j), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(j), "ART_IS_USLUGA"))) Then

                        m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(j), "ART_ID")), G_Articles.Rows(j).Item("ART_NAZIV"))
                        m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(j), "ART_ID")), G_Articles.Rows(j).Item("ART_SIFRA"))
                        ' Articles without a barcode are left out of the barcode list only; they
                        ' still appear in the name and code lists.
                        If Not GetStringValue(G_Articles.Rows(j), "ART_BAR_KOD") = "" Then
                            m_Barcode.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(j), "ART_ID")), GetStringValue(G_Articles.Rows(j), "ART_BAR_KOD"))
                        End If
                    End If
                Next
                m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
                m_Barcode.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            End If


        Catch ex As Exception

            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Public Sub LoadProductsValueList()
        Try


            Call CreateZavisniTrosak_DataSource()

            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
            End If

            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()

                ' Rows marked DELETED stay in the table but drop out of the grid through this view
                ' filter.
                oDV = New DataView(m_ds_Stavke)
                oDV.RowFilter = "DELETED=FALSE"

                grdStavke.DataSource = oDV
            End If
            If grdZavisni.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()

                Dim oDV = New DataView(m_ds_ZavisniTroskovi)
                oDV.RowFilter = "DELETED=FALSE"

                grdZavisni.DataSource = oDV


            End If

            ' The lists are rebuilt on every call, so article changes show up after reloading.
            Call CreateValueList()

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

            Else
                ' Removes any value lists of these names from the layout's collection before the
                ' freshly built lists are attached straight to the columns.
                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                End If

                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                End If

                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then
                    grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")
                End If


                ' DropDownValidate makes the cell accept only entries found in its value list, so
                ' a line can only name a listed article, code or barcode.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra

                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = m_Barcode

            End If


        Catch ex As Exception

            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    Public Sub RedistributeZvisniTrosak()

        Try
            Dim zavisni_ukupno As Double = 0
            Dim stavke_total_wrabat As Double = 0
            Dim stavke_total_total_wrabat As Double = 0
            Dim stavke_total_res As Double = 0
            Dim tmp_value As Double = 0
            ' First pass sums the discounted value of every line not marked DELETED, e.g. price
            ' 10, rabat 20%, quantity 5 gives 10 * 0.8 * 5 = 40.
            For j = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(j), "DELETED") Then
                    stavke_total_wrabat = stavke_total_wrabat + (grdStavke.Rows(j).Cells("PRICE").Value * (1 - (grdStavke.Rows(j).Cells("RABAT").Value / 100))) * grdStavke.Rows(j).Cells("QUANTITY").Value
                End If
            Next

            ' Second pass sums the prices of the dependent-cost rows that are not deleted.
            For j = 0 To grdZavisni.Rows.Count - 1
                If Not GetValue(grdZavisni.Rows(j), "DELETED") Then
                    zavisni_ukupno = zavisni_ukupno + GetValue(grdZavisni.Rows(j), "PRICE")
                End If
            Next

            For j = 0 To grdStavke.Rows.Count - 1

                If Not GetValue(grdStavke.Rows(j), "DELETED") Then
                    ' Every row except the one at the last index gets its proportional share. The
                    ' row at the last index takes the remainder, so rounding residue lands there
                    ' and the shares add up to the total.
                    If Not j = grdStavke.Rows.Count - 1 Then
                        tmp_value = Math.Round(grdStavke.Rows(j).Cells("PRICE").Value * (1 - (grdStavke.Rows(j).Cells("RABAT").Value / 100)) * grdStavke.Rows(j).Cells("QUANTITY").Value, 5)


                        ' Share is the line's fraction of the discounted total times the dependent
                        ' cost. For example, lines worth 100 and 300 with 40 of cost give 100/400
                        ' * 40 = 10 to the first line and the remaining 30 to the last.
                        tmp_value = Math.Round((tmp_value / stavke_total_wrabat) * zavisni_ukupno, 5)
                        stavke_total_res = stavke_total_res + tmp_value

                        ' Writing PRICE_ZAV recalculates the line, TOTAL_ZAV too from the rounded
                        ' unit share, so the exact share goes into TOTAL_ZAV after it.
                        grdStavke.Rows(j).Cells("PRICE_ZAV").Value = Math.Round(tmp_value / grdStavke.Rows(j).Cells("QUANTITY").Value, 5)
                        grdStavke.Rows(j).Cells("TOTAL_ZAV").Value = tmp_value

                    Else
                        ' Remainder is the total dependent cost minus the shares already given
                        ' out, and is divided by the quantity for the unit share.
                        grdStavke.Rows(j).Cells("PRICE_ZAV").Value = Math.Round((zavisni_ukupno - stavke_total_res) / grdStavke.Rows(j).Cells("QUANTITY").Value, 5)
                        grdStavke.Rows(j).Cells("TOTAL_ZAV").Value = zavisni_ukupno - stavke_total_res

                    End If
                End If

            Next

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the lines' TOTAL_ZAV values and the dependent-cost rows match to two
    ''' decimals. Any exception yields False.
    ''' </summary>
    Public Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try
            Dim zavisni_ukupno As Double = 0
            Dim stavke_total_res As Double = 0
            Dim col_total As Double = 0

            For j = 0 To grdStavke.Rows.Count - 1

                If Not GetValue(grdStavke.Rows(j), "DELETED") Then
                    stavke_total_res = stavke_total_res + GetValue(grdStavke.Rows(j), "TOTAL_ZAV")
                    ' Sums PRICE_TOT times QUANTITY over the lines that are not deleted.
                    col_total = col_total + (grdStavke.Rows(j).Cells("PRICE_TOT").Value * grdStavke.Rows(j).Cells("QUANTITY").Value)
                End If
            Next

            ' Sets the document price whatever the check's result is, so calling this function
            ' also updates m_DODUMENT.
            m_DODUMENT.PRICE = col_total

            For j = 0 To grdZavisni.Rows.Count - 1

                If Not GetValue(grdZavisni.Rows(j), "DELETED") Then
                    zavisni_ukupno = zavisni_ukupno + GetValue(grdZavisni.Rows(j), "PRICE")
                End If
            Next

            ' Both sums are compared after rounding to two decimals, so differences smaller than a
            ' cent still count as redistributed.
            If Math.Round(stavke_total_res, 2) = Math.Round(zavisni_ukupno, 2) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function
End Class
