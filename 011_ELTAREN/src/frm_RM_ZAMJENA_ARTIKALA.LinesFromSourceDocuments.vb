' Fills this form's line-item table from a source document and builds the grid's article and code
' drop-down lists. The sources are a bill, a seller order, a service order, a work order, or the
' materials of a work or service order. It also spreads dependent costs across the lines. Each
' loader calls ClearControls, sets the document date to the current time and records the source ID
' on m_DODUMENT before turning source rows into rows of m_ds_Stavke, which the grid shows through
' a DataView that hides rows whose DELETED is true. Loaders that add rows end with
' Recalculate_Document_Data and grdStavke.UpdateData, and errors go to SHOW_EXCEPTION_MESSAGE
' instead of being thrown; inside the loops each source row has its own handler, so a failing row
' is skipped and the rest still load.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main

Partial Public Class frm_RM_ZAMJENA_ARTIKALA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the goods lines of a bill into the grid. Quantity, discount, unit, tax and extra
    ''' description come from the bill's row, but the unit prices and return fee come from the
    ''' article record as loaded now, so they can differ from what the bill charged.
    ''' </summary>
    Public Sub Load_Bill_Articles(ByVal oBill As FIN_Bill)
        Try
            Call ClearControls()

            dtDateDocument.Value = Now()
            lblBill.Text = oBill.BROJRACUNA
            lblSN.Text = oBill.SERVICE_NALOG_LABEL

            m_DODUMENT.SERVISNI_NALOG_ID = oBill.SERVICE_NALOG_ID
            m_DODUMENT.BILL_ID = oBill.ID
            ' Appends the bill's description on a new line after the description the document
            ' already holds.
            txtDescription.Text = m_DODUMENT.DESCRIPTION & vbNewLine & oBill.DESCRIPTION

            Dim i As Integer
            Dim oA As FIN_Artical
            Dim dRow As DataRow
            For i = 0 To oBill.dtArticals.Rows.Count - 1
                Try
                    Dim iArtID As Integer = GetValue(oBill.dtArticals.Rows(i), "BA_ART_ID")

                    ' Built without a warehouse, so unlike the other loaders this one leaves
                    ' QUANTITY_SKL unset; lines whose article is not goods (IS_ROBA false) are
                    ' left out.
                    oA = New FIN_Artical(iArtID)
                    If oA.IS_ROBA Then

                        dRow = m_ds_Stavke.Rows.Add()
                        dRow("ID") = 0
                        dRow("NAZIV") = oBill.dtArticals.Rows(i)("ART_NAZIV")
                        dRow("OPIS") = oBill.dtArticals.Rows(i)("BA_ART_OPIS")
                        dRow("ARTIKAL_ID") = oBill.dtArticals.Rows(i)("BA_ART_ID")
                        dRow("CODE") = oBill.dtArticals.Rows(i)("ART_SIFRA")
                        dRow("QUANTITY") = oBill.dtArticals.Rows(i)("BA_COUNT")

                        dRow("RABAT") = oBill.dtArticals.Rows(i)("BA_DISCOUNT")
                        dRow("JED_MJERE") = oBill.dtArticals.Rows(i)("BA_MJERA")

                        dRow("PRICE_JED_PRODAJNI") = oA.PRICE
                        dRow("PRICE_JED_PRODAJNI_MPC") = oA.MPC

                        dRow("PN") = oA.POVRATNA_NAKNADA
                        dRow("PDV") = GetValue(oBill.dtArticals.Rows(i), "TAX_VALUE")
                        dRow("PDV_ID") = GetValue(oBill.dtArticals.Rows(i), "BA_TAX_ID")
                        dRow("DESCRIPTION_ADDITIONAL") = GetValue(oBill.dtArticals.Rows(i), "BA_ART_OPIS2")

                        ' DELETED must be False for the row to pass the "DELETED=FALSE" filter
                        ' that LoadProductsValueList puts on the grid's view.
                        dRow("DELETED") = False
                        dRow("DELETE") = "BRIŠI"
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            ' Runs once after every row is added, so totals are recalculated over the whole set;
            ' UpdateData then commits pending grid edits.
            Call Recalculate_Document_Data()
            Call grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only links the seller order and takes its description. It adds no lines, runs no
    ''' recalculation and blanks the warehouse label.
    ''' </summary>
    Public Sub LoadSO_Articles(ByVal oSO As FIN_SellerOrder)
        Try
            Call ClearControls()

            dtDateDocument.Value = Now()
            lblSKLADISTA.Text = ""

            m_DODUMENT.SO_ID = oSO.ID
            txtDescription.Text = oSO.DESCRIPTION

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Service order loader. The article is built with the document's warehouse, so
    ''' ART_COUNT_ON_SKLADISTE gives the stock held there. Discount is forced to 0 and PRICE_RABAT
    ''' and PRICE_TOT both equal the article price.
    ''' </summary>
    Public Sub LoadSN_Articles(ByVal oSN As SER_Nalog)
        Try
            Call ClearControls()

            dtDateDocument.Value = Now()
            m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID
            txtDescription.Text = m_DODUMENT.DESCRIPTION

            Dim i As Integer
            Dim oA As FIN_Artical
            Dim dRow As DataRow
            For i = 0 To oSN.dtArticals.Rows.Count - 1
                Try
                    Dim iArtID As Integer = GetValue(oSN.dtArticals.Rows(i), "SNA_ART_ID")

                    oA = New FIN_Artical(iArtID, m_DODUMENT.SKLADISTE_ID)
                    If oA.IS_ROBA Then

                        dRow = m_ds_Stavke.Rows.Add()
                        dRow("ID") = 0
                        dRow("QUANTITY_SKL") = oA.ART_COUNT_ON_SKLADISTE
                        dRow("NAZIV") = oSN.dtArticals.Rows(i)("ART_NAZIV")
                        dRow("OPIS") = oSN.dtArticals.Rows(i)("SNA_ART_OPIS")
                        dRow("ARTIKAL_ID") = oSN.dtArticals.Rows(i)("SNA_ART_ID")
                        dRow("CODE") = oSN.dtArticals.Rows(i)("ART_SIFRA")
                        dRow("QUANTITY") = oSN.dtArticals.Rows(i)("SNA_COUNT")

                        dRow("RABAT") = 0
                        dRow("PN") = oA.POVRATNA_NAKNADA
                        dRow("JED_MJERE") = oSN.dtArticals.Rows(i)("SNA_MJERA")

                        dRow("PRICE_JED_PRODAJNI") = oA.PRICE
                        dRow("PRICE_JED_PRODAJNI_MPC") = oA.MPC

                        dRow("PRICE_RABAT") = oA.PRICE
                        dRow("PRICE_TOT") = oA.PRICE

                        ' With no discount the total is price times count, e.g. price 12.50 and
                        ' count 4 give TOTAL 50.00. The count is read again from the source row,
                        ' not from QUANTITY.
                        dRow("TOTAL") = dRow("PRICE_TOT") * GetValue(oSN.dtArticals.Rows(i), "SNA_COUNT")

                        dRow("PDV") = GetValue(oSN.dtArticals.Rows(i), "TAX_VALUE")
                        dRow("PDV_ID") = GetValue(oSN.dtArticals.Rows(i), "SNA_TAX_ID")
                        dRow("DESCRIPTION_ADDITIONAL") = GetValue(oSN.dtArticals.Rows(i), "SNA_ART_OPIS2")

                        dRow("DELETED") = False
                        dRow("DELETE") = "BRIŠI"
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            Call Recalculate_Document_Data()
            Call grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a work order's materials. SetMode(3) runs before the fetch, so if the materials table
    ''' is Nothing the method returns with cleared controls, the new mode and an empty grid.
    ''' ClearControls runs a second time once data is known to exist.
    ''' </summary>
    Public Sub LoadWO_NORMATIVS(ByVal oWO As WO_WorkOrder, ByVal iSkladiste As Integer)
        Try
            call ClearControls()
            Call SetMode(3)

            Dim dtArtNorms As DataTable = oWO.GET_MATERIJAL_BY_NORMATIV()
            If dtArtNorms Is Nothing Then Exit Sub

            ClearControls()

            dtDateDocument.Value = Now()
            m_DODUMENT.WO_ID = oWO.ID

            lblWO.Text = oWO.WO_LABELA
            txtDescription.Text = m_DODUMENT.DESCRIPTION

            ' The warehouse must be set before the loop, because each FIN_Artical below is built
            ' with m_DODUMENT.SKLADISTE_ID to read its stock there.
            m_DODUMENT.SKLADISTE_ID = iSkladiste
            lblSKLADISTA.Text = mod_Functions.GetSkladisteName_BySklad_ID(iSkladiste)

            ' The cost centre is taken from the local settings' production default, which the
            ' service-order variant does not set.
            m_DODUMENT.MJESTO_TROSKA_ID = G_Postavke_LOCAL.PROIZVODNJA_MT_ID_DEFAULT

            Dim i As Integer
            Dim oA As FIN_Artical
            Dim dRow As DataRow

            For i = 0 To dtArtNorms.Rows.Count - 1
                Try
                    Dim iArtID As Integer = GetValue(dtArtNorms.Rows(i), "ART_ID")

                    oA = New FIN_Artical(iArtID, m_DODUMENT.SKLADISTE_ID)
                    ' The test is Not IS_USLUGA instead of IS_ROBA, so every article that is not a
                    ' service is taken. Code, unit and tax come from the article record, and OPIS
                    ' repeats the name because the materials table supplies no separate
                    ' description.
                    If Not oA.IS_USLUGA Then

                        dRow = m_ds_Stavke.Rows.Add()
                        dRow("ID") = 0
                        dRow("QUANTITY_SKL") = oA.ART_COUNT_ON_SKLADISTE
                        dRow("NAZIV") = dtArtNorms.Rows(i)("ART_NAZIV")
                        dRow("OPIS") = dtArtNorms.Rows(i)("ART_NAZIV")
                        dRow("ARTIKAL_ID") = oA.ArticleID
                        dRow("CODE") = oA.SIFRA
                        dRow("QUANTITY") = dtArtNorms.Rows(i)("ART_AMOUNT")

                        dRow("RABAT") = 0
                        dRow("PN") = oA.POVRATNA_NAKNADA
                        dRow("JED_MJERE") = oA.MJERA

                        dRow("PRICE_JED_PRODAJNI") = oA.PRICE
                        dRow("PRICE_JED_PRODAJNI_MPC") = oA.MPC

                        dRow("PRICE_RABAT") = oA.PRICE
                        dRow("PRICE_TOT") = oA.PRICE

                        ' TOTAL is price times ART_AMOUNT, e.g. 2.40 times 5 gives 12.00.
                        dRow("TOTAL") = dRow("PRICE_TOT") * GetValue(dtArtNorms.Rows(i), "ART_AMOUNT")

                        dRow("PDV") = oA.TAX_value
                        dRow("PDV_ID") = oA.TAXES_ID

                        dRow("DESCRIPTION_ADDITIONAL") = ""

                        dRow("DELETED") = False
                        dRow("DELETE") = "BRIŠI"
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            Call Recalculate_Document_Data()
            Call grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as LoadWO_NORMATIVS, but it links the service order, shows its order number and
    ''' leaves the cost centre untouched.
    ''' </summary>
    Public Sub LoadSN_NORMATIVS(ByVal oSN As SER_Nalog, ByVal iSkladiste As Integer)
        Try
            call ClearControls()
            Call SetMode(3)

            Dim dtArtNorms As DataTable = oSN.GET_MATERIJAL_BY_NORMATIV()
            If dtArtNorms Is Nothing Then Exit Sub

            ClearControls()

            dtDateDocument.Value = Now()
            m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID

            lblSN.Text = oSN.BROJNALOGA
            txtDescription.Text = m_DODUMENT.DESCRIPTION

            m_DODUMENT.SKLADISTE_ID = iSkladiste
            lblSKLADISTA.Text = mod_Functions.GetSkladisteName_BySklad_ID(iSkladiste)

            Dim i As Integer
            Dim oA As FIN_Artical
            Dim dRow As DataRow

            For i = 0 To dtArtNorms.Rows.Count - 1
                Try
                    Dim iArtID As Integer = GetValue(dtArtNorms.Rows(i), "ART_ID")

                    oA = New FIN_Artical(iArtID, m_DODUMENT.SKLADISTE_ID)
                    ' The article is constructed before this test, so an ID of 0 still causes a
                    ' lookup. The test only keeps such rows out of the grid.
                    If Not oA.IS_USLUGA And iArtID > 0 Then

                        dRow = m_ds_Stavke.Rows.Add()
                        dRow("ID") = 0
                        dRow("QUANTITY_SKL") = oA.ART_COUNT_ON_SKLADISTE
                        dRow("NAZIV") = dtArtNorms.Rows(i)("ART_NAZIV")
                        dRow("OPIS") = dtArtNorms.Rows(i)("ART_NAZIV")
                        dRow("ARTIKAL_ID") = oA.ArticleID
                        dRow("CODE") = oA.SIFRA
                        dRow("QUANTITY") = dtArtNorms.Rows(i)("ART_AMOUNT")

                        dRow("RABAT") = 0
                        dRow("PN") = oA.POVRATNA_NAKNADA
                        dRow("JED_MJERE") = oA.MJERA

                        dRow("PRICE_JED_PRODAJNI") = oA.PRICE
                        dRow("PRICE_JED_PRODAJNI_MPC") = oA.MPC

                        dRow("PRICE_RABAT") = oA.PRICE
                        dRow("PRICE_TOT") = oA.PRICE

                        dRow("TOTAL") = dRow("PRICE_TOT") * GetValue(dtArtNorms.Rows(i), "ART_AMOUNT")

                        dRow("PDV") = oA.TAX_value
                        dRow("PDV_ID") = oA.TAXES_ID

                        dRow("DESCRIPTION_ADDITIONAL") = ""

                        dRow("DELETED") = False
                        dRow("DELETE") = "BRIŠI"
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next

            Call Recalculate_Document_Data()
            Call grdStavke.UpdateData()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Builds two Infragistics value lists from the global article table, one showing names and one
    ''' showing codes.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            ' G_Articles is loaded once and then reused. It is loaded before the setting check, so
            ' it is filled even when the lists are switched off.
            If G_Articles Is Nothing Then
                Dim oDB As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDB.FIN_ARTIKLI_GetAll
            End If

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then Exit Sub

            m_Articals = New Infragistics.Win.ValueList
            m_Sifra = New Infragistics.Win.ValueList

            Dim i As Integer
            For i = 0 To G_Articles.Rows.Count - 1
                ' Only active articles that are not services enter the lists.
                If G_Articles.Rows(i).Item("ART_ACTIVE") And Not G_Articles.Rows(i).Item("ART_IS_USLUGA") Then
                    ' Both lists use the same key, a BASE_IMPUT wrapping ART_ID, so picking an
                    ' item by name or by code points to the same article.
                    m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_NAZIV"))
                    m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")), G_Articles.Rows(i).Item("ART_SIFRA"))
                End If
            Next

            ' Sorts each list ascending by its display text (name or code).
            m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to the line table and, unless the setting turns it off, attaches the name and
    ''' code drop-downs.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            Call CreateValueList()

            ' ako vec nije napravljen datasource napravi grid 
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                ' A grid with no columns means no data source has been bound yet. Only then is a
                ' new table created, so existing lines survive repeated calls.
                m_ds_Stavke = CreateStavke_DataSource()
            End If

            ' The grid is bound to this view, not the table, so rows flagged DELETED disappear
            ' from it while staying in m_ds_Stavke.
            oDV = New DataView(m_ds_Stavke)
            oDV.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = oDV

            ' With the lists switched off, the grid stays bound with plain editable NAZIV and CODE
            ' columns.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then Exit Sub

            ' CreateValueList runs a second time here and replaces m_Articals and m_Sifra with new
            ' objects before they are attached.
            Call CreateValueList()
            Call CreateZavisniTrosak_DataSource()

            ' Existing layout lists named ARTIKLI and SIFRE are removed before the columns get
            ' their lists; DropDownValidate limits input in those columns to items of the attached
            ' list.
            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then
                grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            End If
            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then
                grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
            End If

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Spreads a dependent cost over the visible lines in proportion to each line's discounted
    ''' value. All rows except the last get a rounded share, and the last grid row gets the
    ''' remainder, so the shares add up exactly to the cost. For example, a cost of 10.00 over lines
    ''' worth 100 and 200 gives 3.33, then 10.00 - 3.33 = 6.67. Any exception is shown as a
    ''' message.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()
        Try

            Dim i As Integer
            Dim dTotalCostToDistr As Double = 0
            Dim dTotal As Double = 0
            Dim dTotalPrice As Double = 0
            Dim dTotalPriceZR As Double = 0
            Dim dDistributed As Double = 0

            ' The cost to spread is the sum of PRICE over cost rows not flagged DELETED. Without a
            ' cost table it stays 0 and every line gets a share of 0.
            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        dTotalCostToDistr = dTotalCostToDistr + GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If

            ' dTotal is the discounted value of all lines: price times (1 - RABAT/100) times
            ' quantity, e.g. 50 at 10% for 2 units gives 90.
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    dTotal += grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value
                End If
            Next

            '- stavka zavisnog troska mora se rasporediti po stavkama racuna
            '- novu cijenu generisemo tako da se cijela vrijednost zavisnog troska prijenese u cijenu stavke
            '  s tim da se pri prijenosu vodi racuna da ne bude prekoracenja
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then
                    ' The last grid row takes the remainder instead of a rounded share, which
                    ' absorbs the rounding left by the earlier rows.
                    If i <> grdStavke.Rows.Count - 1 Then

                        ' The line value is rounded to 2 decimals before the share is computed,
                        ' and the share is rounded again.
                        dDistributed = Math.Round(grdStavke.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                        dDistributed = Math.Round((dDistributed / dTotal) * dTotalCostToDistr, 2)

                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = dDistributed
                        dTotalPriceZR += dDistributed

                        ' PRICE_ZAV is the share per unit, e.g. a share of 3.33 on quantity 3
                        ' gives 1.11.
                        dDistributed = Math.Round(dDistributed / grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = dDistributed
                    Else
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = (dTotalCostToDistr - dTotalPriceZR)
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = Math.Round((dTotalCostToDistr - dTotalPriceZR) / grdStavke.Rows(i).Cells("QUANTITY").Value, 2)
                    End If
                End If
            Next
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Links a work order together with its company and contact and appends its description. It
    ''' adds no lines but still recalculates and refreshes the grid.
    ''' </summary>
    Public Sub Load_WO(ByVal oWO As WO_WorkOrder)
        Try

            Call ClearControls()

            dtDateDocument.Value = Now()
            lblWO.Text = oWO.WO_LABELA
            m_DODUMENT.WO_ID = oWO.ID
            m_DODUMENT.COMPANY_ID = oWO.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oWO.CONTACT_ID
            txtDescription.Text = m_DODUMENT.DESCRIPTION & vbNewLine & oWO.DESCRIPTION

            Call Recalculate_Document_Data()
            Call grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
