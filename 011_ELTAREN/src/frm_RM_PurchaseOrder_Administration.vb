''' <summary>
''' List of the purchase orders to suppliers: the seller order list (frm_FIN_SellerOrderList_Administration,
''' FIN_SELLERORDER_Get_By_Filter) narrowed to orders with SO_IS_NARUDZBA_DOBAVLJACA; a row opens through
''' ShowSellerOrderDetail, which shows such an order in frm_RM_PurchaseOrder, and Add / F5 / Insert start a new
''' purchase order instead of a seller order. Callers pass the filter they want (e.g. SERVISNI_NALOG_ID for the
''' orders of a service order) and read ISChanged once the list closes.
''' </summary>
Public Class frm_RM_PurchaseOrder_Administration
    Inherits frm_FIN_SellerOrderList_Administration

    ''' <summary>True once a purchase order was added or changed from this list.</summary>
    Public ISChanged As Boolean = False

    Public Sub New(ByVal oFilter As BASE_FILTER, ByVal bSelectMode As Boolean)
        MyBase.New(PurchaseOrdersOnly(oFilter), bSelectMode)
        lblTitle.Text = "Narudžbe dobavljačima"
        ' The list's own Add handler opens a seller order: it follows the WithEvents field onto a button
        ' that is not shown, and the shown button adds a purchase order.
        Dim oShownAdd As Infragistics.Win.Misc.UltraButton = btnAdd
        btnAdd = New Infragistics.Win.Misc.UltraButton
        AddHandler oShownAdd.Click, AddressOf AddPurchaseOrder
    End Sub

    Private Shared Function PurchaseOrdersOnly(ByVal oFilter As BASE_FILTER) As BASE_FILTER
        If oFilter Is Nothing Then oFilter = New BASE_FILTER
        oFilter.SO_IS_NARUDZBA_DOBAVLJACA = True
        Return oFilter
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Insert Then
            AddPurchaseOrder(Nothing, Nothing)
            e.Handled = True
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    ''' <summary>Detalji, a double click or Enter: the order opens in its own card; a saved change refreshes the list.</summary>
    Protected Overrides Sub btnDetail_Click(sender As Object, e As EventArgs)
        If grdItems.ActiveRow Is Nothing Then Exit Sub
        Dim iID As Integer = GetValue(grdItems.ActiveRow, "SO_ID")
        If ShowSellerOrderDetail(iID) Then
            ISChanged = True
            btnFind_Click(Nothing, Nothing)
            GridRowSelect(grdItems, iID, "SO_ID")
        End If
    End Sub

    Private Sub AddPurchaseOrder(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If G_Korisnik_Logged.USR_CAN_ADMINISTRATE_SO = False Then
                MessageBox.Show("Korisnik nema prava za odabranu opciju." & vbNewLine & "Obratite se administratoru!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim frm As New frm_RM_PurchaseOrder
            frm.SetMode(3)
            frm.ShowDialog()
            If frm.ISChanged Then
                ISChanged = True
                btnFind_Click(Nothing, Nothing)
                GridRowSelect(grdItems, frm.m_SellerOrder.ID, "SO_ID")
            End If
            frm.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
