' Builds and maintains the line items of the document held in m_DODUMENT, and how the grid
' grdStavke edits them. LoadProductsValueList creates the m_ds_Stavke table when needed and binds
' it through a view that hides DELETED rows; it also attaches the article and code dropdowns built
' by CreateValueList. That table must exist before LoadSO_Articles or AddArticle fill it, and each
' fill ends with Recalculate_Document_Data. RedistributeZvisniTrosak spreads the summed PRICE of
' m_ds_ZavisniTroskovi over the visible rows, and IS_ZvisniTrosak_Redistributed checks the result.
' SetData then copies the form state and both tables into m_DODUMENT. Global caches G_Articles and
' G_Materials are loaded from the database only while they are Nothing.
Imports DRATATO
Imports DRATATO.Mod_Main
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frm_RM_POVRAT_KUPCA
    Inherits System.Windows.Forms.Form

#Region " PRIVATE MEMBERS "

#End Region

#Region " PUBLIC METHODS "
    ''' <summary>
    ''' Fills the items from a seller order. With iType 0 every order line is copied. With iType 1 a
    ''' selection dialog supplies the rows instead, and only rows with a nonzero ODSTUPANJE are
    ''' added. Any other iType adds no rows but still resets the header fields and recalculates.
    ''' </summary>
    Public Sub LoadSO_Articles(ByVal oSO As FIN_SellerOrder, Optional ByVal iType As Int32 = 0)
        Try
            ' Existing rows are cleared first, so calling this twice replaces the items rather
            ' than appending to them.
            Me.ClearControls()
            m_ds_Stavke.Rows.Clear()

            Me.dtDateDocument.Value = Now
            lblSKLADISTA.Text = ""
            Me.lblCompany.Text = oSO.COMPANY_NAME
            m_DODUMENT.COMPANY_ID = oSO.COMPANY_ID
            Me.lblContact.Text = oSO.CONTACT_NAME
            m_DODUMENT.CONTACT_ID = oSO.CONTACT_ID
            m_DODUMENT.SO_ID = oSO.ID
            m_DODUMENT.SO_LABEL = oSO.SO_LABELA

            ' The description comes from m_DODUMENT, not from oSO.
            Me.txtDescription.Text = m_DODUMENT.DESCRIPTION

            Dim drNew As DataRow
            Dim intCount As Int32
            If iType = 0 Then
                For intCount = 0 To oSO.dtArticals.Rows.Count - 1
                    ' Each source row has its own Try, so one failing row reports its message and
                    ' the loop moves on to the next row.
                    Try
                        drNew = m_ds_Stavke.Rows.Add()
                        drNew("ID") = 0
                        drNew("NAZIV") = oSO.dtArticals.Rows(intCount).Item("ART_NAZIV")
                        drNew("OPIS") = oSO.dtArticals.Rows(intCount).Item("SOA_ART_OPIS")
                        drNew("ARTIKAL_ID") = oSO.dtArticals.Rows(intCount).Item("SOA_ART_ID")
                        drNew("CODE") = oSO.dtArticals.Rows(intCount).Item("ART_SIFRA")
                        drNew("QUANTITY") = oSO.dtArticals.Rows(intCount).Item("SOA_COUNT")
                        drNew("RABAT") = oSO.dtArticals.Rows(intCount).Item("SOA_DISCOUNT")
                        drNew("JED_MJERE") = oSO.dtArticals.Rows(intCount).Item("SOA_MJERA")
                        ' PRICE stays 0 here; the discounted unit price goes to PRICE_RABAT and
                        ' PRICE_TOT instead.
                        drNew("PRICE") = 0
                        drNew("PRICE_JED_PRODAJNI") = GetValue(oSO.dtArticals.Rows(intCount), "SOA_PRICE")
                        ' Discount is a percentage of SOA_PRICE: a price of 100 with a discount of
                        ' 10 gives 100 - 100*10/100 = 90.
                        drNew("PRICE_RABAT") = GetValue(oSO.dtArticals.Rows(intCount), "SOA_PRICE") - (GetValue(oSO.dtArticals.Rows(intCount), "SOA_PRICE") * GetValue(oSO.dtArticals.Rows(intCount), "SOA_DISCOUNT") / 100)
                        drNew("PRICE_TOT") = drNew("PRICE_RABAT")
                        ' Line total is the discounted price times SOA_COUNT: 90 with a count of 3
                        ' gives 270.
                        drNew("TOTAL_VPC") = drNew("PRICE_TOT") * GetValue(oSO.dtArticals.Rows(intCount), "SOA_COUNT")
                        drNew("PDV") = GetValue(oSO.dtArticals.Rows(intCount), "TAX_VALUE")
                        drNew("PDV_ID") = GetValue(oSO.dtArticals.Rows(intCount), "SOA_TAX_ID")
                        drNew("DESCRIPTION_ADDITIONAL") = GetValue(oSO.dtArticals.Rows(intCount), "SOA_ART_OPIS2")
                        drNew("DELETED") = False
                        ' DELETED False keeps the row visible through the grid view's
                        ' DELETED=FALSE filter.
                        drNew("DELETE") = "BRIŠI"
                    Catch ex As Exception
                        SHOW_EXCEPTION_MESSAGE(ex.Message)
                    End Try
                Next
            ElseIf iType = 1 Then
                Try
                    ' The filter carries only the order ID; the dialog uses it for action 615, and
                    ' after ShowDialog its result table is read from ResObj.
                    Dim filter As New BASE_FILTER
                    filter.SO_ID = oSO.ID
                    Dim m_dialog As New frm_BASE_DB_Get
                    m_dialog.SetAction(615, filter)

                    m_dialog.ShowDialog()
                    If m_dialog.isOK Then
                        Dim dtOtpremnice As DataTable = m_dialog.ResObj
                        ' An empty result only shows an info message and adds no rows.
                        If dtOtpremnice.Rows.Count > 0 Then
                            Dim intID As Int32
                            Dim dCount As Double
                            Dim oArtical As FIN_Artical

                            For intCount = 0 To dtOtpremnice.Rows.Count - 1
                                Try
                                    intID = dtOtpremnice.Rows(intCount).Item("ART_ID")

                                    ' ODSTUPANJE is the quantity used for the line; rows where it
                                    ' is 0 are skipped.
                                    dCount = GetValue(dtOtpremnice.Rows(intCount), "ODSTUPANJE")

                                    If dCount = 0 Then Continue For

                                    ' The article is loaded per row to supply the code, tax, PN
                                    ' and unit that the dialog row lacks; the name still comes
                                    ' from the dialog row.
                                    oArtical = New FIN_Artical(intID)

                                    drNew = m_ds_Stavke.Rows.Add()
                                    drNew("ID") = 0
                                    drNew("NAZIV") = dtOtpremnice.Rows(intCount).Item("ART_NAZIV")
                                    drNew("OPIS") = dtOtpremnice.Rows(intCount).Item("ART_NAZIV")
                                    drNew("ARTIKAL_ID") = intID
                                    drNew("CODE") = oArtical.SIFRA
                                    drNew("PDV") = oArtical.TAX_value
                                    drNew("PDV_ID") = oArtical.TAXES_ID
                                    drNew("PN") = oArtical.POVRATNA_NAKNADA
                                    ' The quantity is stored negated, so an ODSTUPANJE of 2
                                    ' becomes -2 and the line totals come out negative.
                                    drNew("QUANTITY") = -dCount
                                    drNew("RABAT") = dtOtpremnice.Rows(intCount).Item("DISCOUNT")
                                    drNew("JED_MJERE") = oArtical.MJERA
                                    drNew("PRICE") = 0
                                    drNew("PRICE_JED_PRODAJNI") = GetValue(dtOtpremnice.Rows(intCount), "PRICE_VPC")
                                    ' Gross unit price adds PN to the net price and then applies
                                    ' PDV as a percent: (10 + 0.5) * (1 + 25/100) = 13.125.
                                    drNew("PRICE_JED_PRODAJNI_MPC") = (drNew("PRICE_JED_PRODAJNI") + drNew("PN")) * (1 + drNew("PDV") / 100)
                                    ' Because PRICE was just set to 0, TOTAL is always 0 for these
                                    ' rows.
                                    drNew("TOTAL") = drNew("PRICE") * drNew("QUANTITY")
                                    ' Net total applies RABAT as a percent after quantity: 10 * -2
                                    ' * (1 - 10/100) = -18.
                                    drNew("TOTAL_VPC") = drNew("PRICE_JED_PRODAJNI") * drNew("QUANTITY") * (1 - drNew("RABAT") / 100)
                                    drNew("DELETED") = False
                                    drNew("DELETE") = "BRIŠI"
                                Catch ex As Exception
                                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                                End Try
                            Next
                        Else
                            MessageBox.Show("Nema nefakturiranih otpremnica", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If

                    Else
                        ' A dialog that did not end with isOK shows its m_bw_ErrMess text as an
                        ' error.
                        MessageBox.Show(m_dialog.m_bw_ErrMess, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    m_dialog.Dispose()
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            End If

            ' Runs after both branches, so document totals reflect whatever rows were added.
            ' UpdateData then commits pending grid edits.
            Recalculate_Document_Data()

            Me.grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both material dropdowns on every call from the cached G_Materials, which is loaded
    ''' only the first time. Both lists share the same keys, a BASE_IMPUT built from MAT_ID; one
    ''' shows MAT_NAME and the other MAT_SIFRA. Only rows whose MAT_ACTIVE is true are included.
    ''' </summary>
    Public Sub CreateMaterialValueList()
        Try
            Dim intCount As Int32
            If G_Materials Is Nothing Then
                Dim oDB As New DAL_DB_MATERIAL(G_ConString)
                G_Materials = oDB.MAT_MATERIAL_GetAll
            End If

            Materials = New Infragistics.Win.ValueList
            MaterialCodes = New Infragistics.Win.ValueList

            For intCount = 0 To G_Materials.Rows.Count - 1
                If G_Materials.Rows(intCount).Item("MAT_ACTIVE") Then
                    Materials.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Materials.Rows(intCount), "MAT_ID")), G_Materials.Rows(intCount).Item("MAT_NAME"))
                    MaterialCodes.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Materials.Rows(intCount), "MAT_ID")), G_Materials.Rows(intCount).Item("MAT_SIFRA"))
                End If
            Next
            MaterialCodes.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            Materials.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Loads G_Articles even when the value-list setting is on, so the cache is filled before the
    ''' early exit. Article name and code lists share BASE_IMPUT keys from ART_ID. Rows are kept
    ''' only when ART_ACTIVE is true and ART_IS_USLUGA is false.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim oDB As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDB.FIN_ARTIKLI_GetAll
            End If

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then Exit Sub

            m_Articals = New Infragistics.Win.ValueList
            m_Sifra = New Infragistics.Win.ValueList

            Dim intCount As Int32

            For intCount = 0 To G_Articles.Rows.Count - 1
                If G_Articles.Rows(intCount).Item("ART_ACTIVE") And Not G_Articles.Rows(intCount).Item("ART_IS_USLUGA") Then
                    m_Articals.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(intCount), "ART_ID")), G_Articles.Rows(intCount).Item("ART_NAZIV"))
                    m_Sifra.ValueListItems.Add(New BASE_IMPUT(GetValue(G_Articles.Rows(intCount), "ART_ID")), G_Articles.Rows(intCount).Item("ART_SIFRA"))
                End If
            Next
            ' Sorting is set after filling; both lists get ascending order, each by its own
            ' display text.
            m_Sifra.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
            m_Articals.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles ArticleChosed from m_FRM_LIST_ARTICALS, adding one grid row for the chosen article
    ''' and count. The article is loaded with the document's SKLADISTE_ID.
    ''' </summary>
    Public Sub AddArticle(ByVal iID As Int32, ByVal dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            Me.grdStavke.PerformAction(CType(20, UltraGridAction))
            Dim oArt As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)

            ' When AllowAddNew is not 6, it is switched to 6 just for the AddNew call and then set
            ' to 2, whatever value it held before.
            If Me.grdStavke.DisplayLayout.Override.AllowAddNew <> CType(6, AllowAddNew) Then
                grdStavke.DisplayLayout.Override.AllowAddNew = CType(6, AllowAddNew)
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew(), oArt, False, False, dCount)
                grdStavke.DisplayLayout.Override.AllowAddNew = CType(2, AllowAddNew)
            Else
                SetRow(grdStavke.DisplayLayout.Bands(0).AddNew(), oArt, False, False, dCount)
            End If

            ' The new row is marked as user-modified and committed before the document totals are
            ' recalculated.
            Me.grdStavke.Rows.AddRowModifiedByUser = True
            Me.grdStavke.UpdateData()
            Recalculate_Document_Data()

            Me.grdStavke.Focus()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the grid for editing. m_ds_Stavke is created only while band 0 has no columns, so
    ''' later calls keep the existing rows. Binding goes through a DataView filtered on
    ''' DELETED=FALSE, so rows flagged DELETED stay in the table but are hidden from the grid.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            Me.CreateValueList()
            Me.CreateZavisniTrosak_DataSource()
            If Me.grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_ds_Stavke = CreateStavke_DataSource()

            Dim view As New DataView(m_ds_Stavke)
            view.RowFilter = "DELETED=FALSE"

            Me.grdStavke.DataSource = view

            ' With the value-list setting on, the grid is still bound but NAZIV and CODE keep
            ' their default editors.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                Exit Sub
            End If

            ' Any lists named ARTIKLI or SIFRE are removed from the layout; the columns below are
            ' given the list objects directly.
            If Me.grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then Me.grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            If Me.grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then Me.grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")

            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = CType(7, Infragistics.Win.UltraWinGrid.ColumnStyle)
            Me.grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = CType(7, Infragistics.Win.UltraWinGrid.ColumnStyle)
            Me.grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = Me.m_Sifra

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Spreads the summed PRICE of the non-deleted m_ds_ZavisniTroskovi rows over the grid rows, in
    ''' proportion to each row's discounted value.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()
        Try
            Dim intCount As Int32
            Dim iZzavisniTrosak As Double = 0
            Dim iVPC_TOTAL As Double = 0
            Dim iTotalRow As Double = 0
            Dim iZavTrosak_Total As Double = 0
            Dim iZavTrosak_Kom As Double = 0

            If Not m_ds_ZavisniTroskovi Is Nothing Then
                For intCount = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(intCount), "DELETED") Then
                        iZzavisniTrosak = iZzavisniTrosak + GetValue(m_ds_ZavisniTroskovi.Rows(intCount), "PRICE")
                    End If
                Next
            End If

            ' The base for each row is PRICE_JED_PRODAJNI less RABAT percent, times QUANTITY,
            ' summed over rows not flagged DELETED.
            For intCount = 0 To Me.grdStavke.Rows.Count - 1
                If Not GetValue(Me.grdStavke.Rows(intCount), "DELETED") Then
                    iVPC_TOTAL += Me.grdStavke.Rows(intCount).Cells("PRICE_JED_PRODAJNI").Value * (1 - Me.grdStavke.Rows(intCount).Cells("RABAT").Value / 100) * Me.grdStavke.Rows(intCount).Cells("QUANTITY").Value
                End If
            Next

            'IZRAČUN-NACIN 1 : zavisni troskovi u odnosu sa stavkom prodajne cijene pomnozene sa kolicinom
            For intCount = 0 To Me.grdStavke.Rows.Count - 1
                If Not GetValue(Me.grdStavke.Rows(intCount), "DELETED") Then
                    ' Every row except the last grid row gets a rounded share, and the last row
                    ' takes the remainder so the TOTAL_ZAV values add up to the full cost. For
                    ' example, a cost of 100 over row values 300, 600 and 100 gives 30, 60 and
                    ' then 100 - 90 = 10.
                    If intCount <> Me.grdStavke.Rows.Count - 1 Then
                        iTotalRow = Math.Round(Me.grdStavke.Rows(intCount).Cells("PRICE_JED_PRODAJNI").Value * (1 - Me.grdStavke.Rows(intCount).Cells("RABAT").Value / 100) * Me.grdStavke.Rows(intCount).Cells("QUANTITY").Value, 2)
                        iTotalRow = Math.Round(iTotalRow / iVPC_TOTAL * iZzavisniTrosak, 2)
                        Me.grdStavke.Rows(intCount).Cells("TOTAL_ZAV").Value = iTotalRow
                        iZavTrosak_Total += iTotalRow
                        ' PRICE_ZAV is the row share per unit, rounded to 2 places: 30 over a
                        ' quantity of 3 gives 10.
                        iTotalRow = Math.Round(iTotalRow / Me.grdStavke.Rows(intCount).Cells("QUANTITY").Value, 2)

                        Me.grdStavke.Rows(intCount).Cells("PRICE_ZAV").Value = iTotalRow
                    Else
                        Me.grdStavke.Rows(intCount).Cells("TOTAL_ZAV").Value = iZzavisniTrosak - iZavTrosak_Total
                        Me.grdStavke.Rows(intCount).Cells("PRICE_ZAV").Value = Math.Round((iZzavisniTrosak - iZavTrosak_Total) / Me.grdStavke.Rows(intCount).Cells("QUANTITY").Value, 2)
                    End If

                End If
            Next

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when PRICE_ZAV * QUANTITY summed over the grid matches the summed cost at 2
    ''' decimals. Because PRICE_ZAV is rounded per unit, a share of 10 over quantity 3 is stored as
    ''' 3.33, giving 9.99, and the check then returns False. Any exception also returns False.
    ''' </summary>
    Public Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try
            Dim intCount As Int32
            Dim iZzavisniTrosak As Double = 0
            Dim iZavTrosak_Total As Double = 0
            Dim iVPC_TOTAL As Double = 0
            If m_ds_ZavisniTroskovi IsNot Nothing Then
                For intCount = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(intCount), "DELETED") Then
                        iZzavisniTrosak += GetValue(m_ds_ZavisniTroskovi.Rows(intCount), "PRICE")
                    End If
                Next
            End If

            For intCount = 0 To Me.grdStavke.Rows.Count - 1
                If Not GetValue(Me.grdStavke.Rows(intCount), "DELETED") Then
                    iZavTrosak_Total += GetValue(Me.grdStavke.Rows(intCount), "PRICE_ZAV") * GetValue(Me.grdStavke.Rows(intCount), "QUANTITY")
                    iVPC_TOTAL += Me.grdStavke.Rows(intCount).Cells("PRICE_TOT").Value * Me.grdStavke.Rows(intCount).Cells("QUANTITY").Value
                End If
            Next
            ' As a side effect, m_DODUMENT.PRICE is set to the PRICE_TOT * QUANTITY sum, the same
            ' value SetDocumentTotalPrice computes.
            m_DODUMENT.PRICE = iVPC_TOTAL
            If Math.Round(iZavTrosak_Total, 2) = Math.Round(iZzavisniTrosak, 2) Then
                IS_ZvisniTrosak_Redistributed = True
            Else
                IS_ZvisniTrosak_Redistributed = False
            End If
        Catch ex As Exception
            IS_ZvisniTrosak_Redistributed = False
        End Try
    End Function

    ''' <summary>
    ''' Copies the logged-in user, the current time, the form's date and the description into
    ''' m_DODUMENT, then sets the total price.
    ''' </summary>
    Public Sub SetData()
        Try
            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = Me.dtDateDocument.Value
            m_DODUMENT.DESCRIPTION = Me.txtDescription.Text

            ' The tables themselves are assigned, so rows hidden as DELETED are passed along with
            ' the others.
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi

            SetDocumentTotalPrice()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums PRICE_TOT * QUANTITY over grid rows not flagged DELETED into m_DODUMENT.PRICE. Rows 90
    ''' x 3 and 50 x 2 give 370, and negative quantities lower the total.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try
            Dim intCount As Integer
            Dim dPrice As Double = 0

            For intCount = 0 To Me.grdStavke.Rows.Count - 1
                If Not GetValue(Me.grdStavke.Rows(intCount), "DELETED") Then
                    dPrice += GetValue(Me.grdStavke.Rows(intCount), "PRICE_TOT") * GetValue(Me.grdStavke.Rows(intCount), "QUANTITY")
                End If
            Next

            m_DODUMENT.PRICE = dPrice

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
