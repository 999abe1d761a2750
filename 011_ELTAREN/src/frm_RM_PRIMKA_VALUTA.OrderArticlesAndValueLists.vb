' Builds and fills the item grid of the document held in m_DODUMENT: it binds the item and
' dependent-cost grids, attaches lookup lists, loads item rows from a seller order, spreads
' dependent costs over the items and copies form values back into the document.
' LoadProductsValueList binds grdStavke to a view over m_ds_Stavke and grdZavisni to a view over
' m_ds_ZavisniTroskovi, then calls CreateValueList, so it must run before any method that reads
' grid rows. LoadSO_Articles adds rows to m_ds_Stavke. RedistributeZvisniTrosak writes cost shares
' into grid cells, and IS_ZvisniTrosak_Redistributed checks them. SetData hands both tables to
' m_DODUMENT. G_Articles and G_TaxGroups are global caches that are filled on first use.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form


#Region "SERVICE ORDER"
    ''' <summary>
    ''' Resets the form, then fills the header from the order and adds one grid row for each order
    ''' line whose article is goods. Lines for any other kind of article are skipped. Afterwards the
    ''' document totals are recalculated once and the grid edits are committed.
    ''' </summary>
    Public Sub LoadSO_Articles(ByVal oSO As FIN_SellerOrder)
        Try

            ClearControls()
            ClearControls()
            SetMode(3)
            dtDateDocument.Value = Now
            lblSKLADISTA.Text = ""
            ' The order, company and contact ids go into m_DODUMENT, while the names are only
            ' shown in the labels, apart from COMPANY_NAME.
            m_DODUMENT.SO_ID = oSO.ID
            lblCompany.Text = oSO.COMPANY_NAME
            lblContact.Text = oSO.CONTACT_NAME
            m_DODUMENT.COMPANY_ID = oSO.COMPANY_ID
            m_DODUMENT.CONTACT_ID = oSO.CONTACT_ID
            m_DODUMENT.COMPANY_NAME = oSO.COMPANY_NAME
            txtDobavljacLabel.Text = ""
            dtDateDobavljac.Value = Now
            txtDescription.Text = m_DODUMENT.DESCRIPTION
            'auto select skladiste
            If G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID > 0 Then
                ' The warehouse is chosen by priority. The local default comes first. Next is the
                ' database service warehouse, used only when the order has SN_ID > 0. Last is the
                ' RM goods default. If none of these is positive, no warehouse is set.
                SetSkladiste(G_Postavke_LOCAL.RM_DEFAULT_SKLADISTE_ID)
            ElseIf oSO.SN_ID > 0 And G_Postavke_DB.SER_SKLADISTE_ID > 0 Then
                SetSkladiste(G_Postavke_DB.SER_SKLADISTE_ID)
            ElseIf G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO > 0 Then
                SetSkladiste(G_RM_POSTAVKE.DEFAULT_SKL_ID_ROBNO)
            End If


            'DODAVANJE ARTIKALA
            Dim oArtical As FIN_Artical
            Dim row As DataRow
            For i As Integer = 0 To oSO.dtArticals.Rows.Count - 1
                Try


                    ' A FIN_Artical is constructed for every order line, so each line costs its
                    ' own article lookup.
                    Dim oARTID As Integer = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_ID")
                    oArtical = New FIN_Artical(oARTID)
                    ' Lines that are not goods never reach the grid, so a service-only order
                    ' leaves the grid empty.
                    If oArtical.IS_ROBA = False Then Continue For


                    ' The row joins m_ds_Stavke before any field is set. If a later step throws,
                    ' the partly filled row stays in the table.
                    row = m_ds_Stavke.Rows.Add()
                    row("ID") = 0


                    row("NAZIV") = oSO.dtArticals.Rows(i).Item("ART_NAZIV")
                    row("OPIS") = oSO.dtArticals.Rows(i).Item("SOA_ART_OPIS")
                    row("ARTIKAL_ID") = oSO.dtArticals.Rows(i).Item("SOA_ART_ID")
                    row("CODE") = oSO.dtArticals.Rows(i).Item("ART_SIFRA")
                    row("PRICE") = GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")
                    row("RABAT") = GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT")
                    row("JED_MJERE") = oSO.dtArticals.Rows(i).Item("SOA_MJERA")
                    row("PN") = oArtical.POVRATNA_NAKNADA
                    ' The discount is a percentage taken off the unit price. For example, PRICE
                    ' 200 with SOA_DISCOUNT 10 gives 200 - 2000/100 = 180, PRICE_TOT is also 180,
                    ' and with SOA_COUNT 3, TOTAL is 540.
                    row("PRICE_RABAT") = (GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE")) - ((GetValue(oSO.dtArticals.Rows(i), "SOA_PRICE") * GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT")) / 100)
                    row("PRICE_TOT") = row("PRICE_RABAT")

                    row("TOTAL") = (row("PRICE_TOT")) * (GetValue(oSO.dtArticals.Rows(i), "SOA_COUNT"))

                    row("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(i), "SOA_ART_OPIS2")
                    row("DELETED") = False
                    row("DELETE") = "BRIŠI"


                    'Dodavanje na artikal JOŠ



                    row("PAK_PRICE") = row("PRICE") * oArtical.ART_PAKIRANJE
                    ' The selling net and retail prices come from the article record, not from the
                    ' order.
                    row("PRICE_JED_PRODAJNI") = oArtical.PRICE
                    row("PRICE_JED_PRODAJNI_MPC") = oArtical.MPC

                    row("QUANTITY") = (oSO.dtArticals.Rows(i).Item("SOA_COUNT"))

                    row("PAKIRANJE") = oArtical.ART_PAKIRANJE

                    row("ART_IS_KOMISIJA") = (oArtical.IS_KOMISIJA)
                    row("TOTAL_MPC") = (oArtical.MPC) * row("QUANTITY")
                    row("RABAT") = GetValue(oSO.dtArticals.Rows(i), "SOA_DISCOUNT")
                    row("PDV") = (oArtical.TAX_value)
                    row("PNP") = (oArtical.TAX_PNP_VALUE)
                    row("PDV_ID") = (oArtical.TAXES_ID)
                    row("PP") = (oArtical.PP_IZNOS)
                    row("PN") = (oArtical.POVRATNA_NAKNADA)
                    ' MARZA is the markup of the selling price over the purchase price, in
                    ' percent. For example, PRICE 150 and PRICE_NABAVA 120 give 15000/120 - 100 =
                    ' 25. A zero purchase price yields 0 so that no division takes place.
                    If oArtical.PRICE_NABAVA = 0 Then row("MARZA") = 0 Else row("MARZA") = Math.Round((((oArtical.PRICE * 100) / oArtical.PRICE_NABAVA) - 100), 2)


                    'SET NULL VALUES
                    If row("RABAT").Equals(DBNull.Value) Then row("RABAT") = 0
                    ' Defaults for fields that are still null, so that the arithmetic below does
                    ' not run on DBNull.
                    If row("MARZA").Equals(DBNull.Value) Then row("MARZA") = 0
                    If row("MARZA_IZNOS").Equals(DBNull.Value) Then row("MARZA_IZNOS") = 0

                    ' PAK_NUM and QUANTITY default to 1 and the price fields default to 0.
                    If row("PAK_NUM").Equals(DBNull.Value) Then row("PAK_NUM") = 1
                    If row("QUANTITY").Equals(DBNull.Value) Then row("QUANTITY") = 1
                    If row("PRICE").Equals(DBNull.Value) Then row("PRICE") = 0
                    If row("PRICE_ZAV").Equals(DBNull.Value) Then row("PRICE_ZAV") = 0
                    If row("PAK_PRICE").Equals(DBNull.Value) Then row("PAK_PRICE") = 0
                    If row("PRICE_RABAT").Equals(DBNull.Value) Then row("PRICE_RABAT") = 0



                    ' Number of packs, rounded to 2 decimals. For example, QUANTITY 10 with
                    ' PAKIRANJE 4 gives 2.5.
                    row("PAK_NUM") = Math.Round((row("QUANTITY") / row("PAKIRANJE")), 2)
                    ' The pack price is rebuilt from the unit price when dividing it by PAKIRANJE
                    ' no longer gives PRICE at 2 decimals, which keeps unit and pack prices
                    ' consistent.
                    If Not row("PRICE") = Math.Round((row("PAK_PRICE") / row("PAKIRANJE")), 2) Then row("PAK_PRICE") = Math.Round((row("PRICE") * row("PAKIRANJE")), 2)

                    ' PRICE_ZAV is not taken from the order; the dependent-cost share is written
                    ' later by RedistributeZvisniTrosak.
                    row("TOTAL_ZAV") = (row("PRICE_ZAV")) * row("QUANTITY")

                    row("TOTAL_MPC") = row("PRICE_JED_PRODAJNI_MPC") * row("QUANTITY")

                    ' Margin amount is the selling unit price minus the discounted purchase price,
                    ' times quantity. For example, (25 - 18) × 3 = 21.
                    row("MARZA_IZNOS") = (row("PRICE_JED_PRODAJNI") - row("PRICE_TOT")) * row("QUANTITY")

                Catch exp As Exception
                    ' A failing line shows its message and the loop goes on with the next order
                    ' line.
                    SHOW_EXCEPTION_MESSAGE(exp.Message)
                End Try
            Next

            ' Totals are recalculated once after all lines, not after each one.
            Recalculate_Document_Data()

            grdStavke.UpdateData()
        Catch exp As Exception
            SHOW_EXCEPTION_MESSAGE(exp.Message)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Fills the lookup lists used by the item grid. The global article and tax tables are loaded
    ''' only when they are still Nothing, so an existing cache is reused as is. The local setting
    ''' FIN_NOT_USE_ARTICALS_VALUE_LIST chooses between building just the tax list and building the
    ''' three article lists.
    ''' </summary>
    Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim db As New DAL_DB_FINANCE(G_ConString)
                G_Articles = db.FIN_ARTIKLI_GetAll
            End If
            If G_TaxGroups Is Nothing Then GetAllTaxes()

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                TaxesO = New Infragistics.Win.ValueList()

                For i As Integer = 0 To G_TaxGroups.Rows.Count - 1
                    ' Only valid tax groups are listed. Each item shows TAX_NAME and carries a
                    ' BASE_IMPUT built from TAX_ID as its data value.
                    If G_TaxGroups.Rows(i)("TAX_IS_VALID") Then
                        TaxesO.ValueListItems.Add(New BASE_IMPUT(GetValue(G_TaxGroups.Rows(i), "TAX_ID")),
                                                  CStr(G_TaxGroups.Rows(i)("TAX_NAME")))
                    End If
                Next
            Else
                m_Articals = New Infragistics.Win.ValueList()
                m_Sifra = New Infragistics.Win.ValueList()
                m_Barcode = New Infragistics.Win.ValueList()
                For i As Integer = 0 To G_Articles.Rows.Count - 1
                    ' Only active articles that are goods or services are listed. All three lists
                    ' use the same ART_ID-based data value, so the name, code and barcode columns
                    ' all resolve to the same article.
                    If G_Articles.Rows(i)("ART_ACTIVE") And (GetValue(G_Articles.Rows(i), "ART_IS_ROBA") Or GetValue(G_Articles.Rows(i), "ART_IS_USLUGA")) Then
                        m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")),
                                                      CStr(G_Articles.Rows(i)("ART_NAZIV")))
                        m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")),
                                                      CStr(G_Articles.Rows(i)("ART_SIFRA")))
                        ' Articles with an empty barcode are left out of the barcode list only.
                        If GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD") <> "" Then m_Barcode.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(i), "ART_ID")),
                                                      GetStringValue(G_Articles.Rows(i), "ART_BAR_KOD"))

                    End If
                Next
                ' Ascending sort order for the drop-downs, set after all items have been added.
                m_Sifra.SortStyle = ValueListSortStyle.Ascending
                m_Articals.SortStyle = ValueListSortStyle.Ascending
                m_Barcode.SortStyle = ValueListSortStyle.Ascending
            End If


        Catch exp As Exception
            SHOW_EXCEPTION_MESSAGE(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grids only while their first band has no columns, which is the sign that nothing
    ''' is bound yet. The value lists are attached afterwards because they need the NAZIV, CODE and
    ''' ART_BAR_KOD columns to exist.
    ''' </summary>
    Sub LoadProductsValueList()
        Try


            'Init datagridwiev
            CreateZavisniTrosak_DataSource()
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_ds_Stavke = CreateStavke_DataSource()
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = (CreateStavke_DataSource())
                ' The grid shows a view that hides rows with DELETED set. Such rows stay in
                ' m_ds_Stavke and are handed to the document by SetData.
                oDV = New DataView(m_ds_Stavke)
                oDV.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = oDV
            End If

            If grdZavisni.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_ZavisniTroskovi = (CreateZavisniTrosak_DataSource())
                ' This view is a local variable, so only the grid's DataSource keeps it.
                Dim oDV = New DataView(m_ds_ZavisniTroskovi)
                oDV.RowFilter = "DELETED=FALSE"
                grdZavisni.DataSource = oDV
            End If
            CreateValueList()
            'DODAVANJE DATABOUNDCOMBO
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then


            Else
                'Adding valuelist fro DOC 

                If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
                ' Value lists with these names are removed from the layout collection. The new
                ' lists are attached directly to the columns below.
                If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")
                If grdStavke.DisplayLayout.ValueLists.Exists("ART_BAR_KOD") Then grdStavke.DisplayLayout.ValueLists.Remove("ART_BAR_KOD")

                ' DropDownValidate checks typed entries against the attached list.
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

                grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra

                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").Style = ColumnStyle.DropDownValidate
                grdStavke.DisplayLayout.Bands(0).Columns("ART_BAR_KOD").ValueList = m_Barcode

            End If

        Catch exp As Exception
            SHOW_EXCEPTION_MESSAGE(exp.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Splits the total of the dependent costs that are not deleted over the item rows that are not
    ''' deleted. Each row's share is proportional to its discounted value, PRICE × (1 - RABAT/100) ×
    ''' QUANTITY. For example, items worth 600 and 400 with costs of 50 get 600/1000 × 50 = 30 and
    ''' the remainder 20. Any exception ends the loop silently, and rows updated before it keep
    ''' their new values.
    ''' </summary>
    Sub RedistributeZvisniTrosak()
        Try

            Dim totalZT, totalDOC, totalDOC_ITEMS, totalMoneyPrice, tempMoneyPrice As Double
            totalZT = 0
            totalDOC = 0
            totalDOC_ITEMS = 0
            totalMoneyPrice = 0
            tempMoneyPrice = 0

            'Finding total value of whole doc, all items
            For i = 0 To grdStavke.Rows.Count - 1
                ' The document value uses the discounted price straight from the cells, not
                ' PRICE_TOT.
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then totalDOC = totalDOC + (grdStavke.Rows(i).Cells("PRICE").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value)
            Next
            'Finding total value of whole doc, all zavisni trosak
            For i = 0 To grdZavisni.Rows.Count - 1
                ' Dependent costs contribute their PRICE only, and deleted ones are ignored.
                If Not GetValue(grdZavisni.Rows(i), "DELETED") Then totalZT = totalZT + GetValue(grdZavisni.Rows(i), "PRICE")

            Next
            'START REDISTRIBUTE PRODUCTS 
            For i = 0 To grdStavke.Rows.Count - 1
                'check for redistribute
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then

                    ' Every row except the grid's last one gets a proportional share rounded to 5
                    ' decimals. The last row takes whatever remains, so the shares add up to
                    ' totalZT exactly.
                    If Not i = grdStavke.Rows.Count - 1 Then

                        tempMoneyPrice = Math.Round((grdStavke.Rows(i).Cells("PRICE").Value * (1 - (grdStavke.Rows(i).Cells("RABAT").Value / 100)) * grdStavke.Rows(i).Cells("QUANTITY").Value), 5)


                        tempMoneyPrice = Math.Round(tempMoneyPrice / totalDOC * totalZT, 5)

                        totalMoneyPrice = totalMoneyPrice + tempMoneyPrice
                        ' PRICE_ZAV is the per-unit share, rounded to 5 decimals, so PRICE_ZAV ×
                        ' QUANTITY can differ slightly from TOTAL_ZAV. Writing PRICE_ZAV
                        ' recalculates the line, TOTAL_ZAV too, so the exact share goes into
                        ' TOTAL_ZAV after it.
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = Math.Round(tempMoneyPrice / grdStavke.Rows(i).Cells("QUANTITY").Value, 5)
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = tempMoneyPrice

                    Else
                        'po jed kol..A ovo je za komi cijenu po stavci ..mogla bi bit razlika zbog zaokruzivanje
                        grdStavke.Rows(i).Cells("PRICE_ZAV").Value = Math.Round(((totalZT - totalMoneyPrice) / grdStavke.Rows(i).Cells("QUANTITY").Value), 5)
                        grdStavke.Rows(i).Cells("TOTAL_ZAV").Value = totalZT - totalMoneyPrice

                    End If
                End If
            Next
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Reports whether the TOTAL_ZAV values of the rows that are not deleted add up to the
    ''' dependent-cost total. As a side effect it sets m_DODUMENT.PRICE to the sum of PRICE_TOT ×
    ''' QUANTITY, so calling it changes the document.
    ''' </summary>
    Function IS_ZvisniTrosak_Redistributed() As Boolean

        Try
            Dim ZT, totalDOC, TOTAL_ALL_ITEMS As Double
            totalDOC = 0
            ZT = 0
            TOTAL_ALL_ITEMS = 0
            'Finding total value of whole doc, all items
            For i = 0 To grdStavke.Rows.Count - 1
                If Not GetValue(grdStavke.Rows(i), "DELETED") Then

                    totalDOC = totalDOC + GetValue(grdStavke.Rows(i), "TOTAL_ZAV")
                    TOTAL_ALL_ITEMS = TOTAL_ALL_ITEMS + (grdStavke.Rows(i).Cells("PRICE_TOT").Value * grdStavke.Rows(i).Cells("QUANTITY").Value)

                End If

            Next
            ' Written before the comparison, so the price is set whether the check passes or
            ' fails, unless an exception occurs earlier.
            m_DODUMENT.PRICE = TOTAL_ALL_ITEMS

            'Finding total value of whole doc, all zavisni trosak
            For i = 0 To grdZavisni.Rows.Count - 1
                If Not GetValue(grdZavisni.Rows(i), "DELETED") Then ZT = ZT + GetValue(grdZavisni.Rows(i), "PRICE")

            Next

            ' Comparing at 2 decimals absorbs the 5-decimal rounding of TOTAL_ZAV. Any exception
            ' makes the check report False.
            If Math.Round(totalDOC, 2) = Math.Round(ZT, 2) Then
                Return True

            Else
                Return False
            End If

        Catch

            Return False

        End Try

    End Function

#Region "SET DATA"
    ''' <summary>
    ''' Copies the form fields into m_DODUMENT. The creating user and the creation time are
    ''' overwritten on every call. Both full tables are passed, not the filtered views, so rows
    ''' marked deleted go with them.
    ''' </summary>
    Public Sub SetData()
        Try


            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value

            m_DODUMENT.DATE_PARTNER_DOCUMENT = Check_DBNULL(dtDateDobavljac.Value)
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            m_DODUMENT.PARTNER_DOCUMENT_NAZIV = txtDobavljacLabel.Text
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi
            ' The exchange rate is taken from neTecaj as shown on the form.
            m_DODUMENT.VALUTA_TECAJ = neTecaj.Value
        Catch exp As Exception
            SHOW_EXCEPTION_MESSAGE(exp.Message)

        End Try
    End Sub

#End Region
End Class
