' Keeps the item grid of an opening-stock form consistent. Picking an article from a cell's value
' list, or editing a price, quantity, discount, dependent-cost or total cell, sends the row
' through SetRow, which fills it and recomputes its derived prices and totals;
' Recalculate_Document_Data then refreshes the document-level figures. The shared IsBussy flag is
' raised while SetRow writes cells, so the AfterCellUpdate and AfterCellListCloseUp handlers
' ignore the updates SetRow itself triggers. Deleting a row only flags its DELETED cell instead of
' removing it.
Imports DRATATO
Imports DRATATO.Mod_Main

Partial Public Class frm_RM_POCETNO_STANJE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the row from oArticle when one is given, then defaults empty numeric cells and
    ''' recomputes prices and totals. dCount is used only when an article is passed. With
    ''' bTotalNabava the unit price is worked back from TOTAL; otherwise it is worked forward from
    ''' PRICE. Example: PRICE 100, RABAT 10, PRICE_ZAV 5 and QUANTITY 2 give PRICE_RABAT 90,
    ''' PRICE_TOT 95 and TOTAL 190.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, Optional ByVal dCount As Double = 1, Optional ByVal bTotalNabava As Boolean = False)
        Try
            ' Raised so the cell writes below are ignored by the grid update handlers; it is
            ' cleared after the Try block, even when an exception was shown.
            IsBussy = True
            If Not oArticle Is Nothing Then

                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE_NABAVA
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = dCount
                ' Choosing an article resets the row's discount to zero.
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA

                ' When the article has no description, its name is used as the description.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

            End If


            ' Empty cells get defaults so the arithmetic below works on numbers; QUANTITY defaults
            ' to 1, the others to 0.
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0


            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0

            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0

            ' The non-zero quantity check keeps the division below valid; with quantity 0 the
            ' forward branch runs instead.
            If bTotalNabava AndAlso oRow.Cells("QUANTITY").Value <> 0 Then
                oRow.Cells("PRICE_TOT").Value = Math.Round(oRow.Cells("TOTAL").Value / oRow.Cells("QUANTITY").Value, 6)
                oRow.Cells("PRICE_RABAT").Value = Math.Round((oRow.Cells("PRICE_TOT").Value - oRow.Cells("PRICE_ZAV").Value), 6)

                ' Reverses the discount. Example: TOTAL 190, QUANTITY 2 and PRICE_ZAV 5 give
                ' PRICE_TOT 95 and PRICE_RABAT 90, and with RABAT 10 this yields 90 / 0.9 = 100.
                ' Unlike the other derived prices, this result is not rounded.
                oRow.Cells("PRICE").Value = oRow.Cells("PRICE_RABAT").Value / (1 - oRow.Cells("RABAT").Value / 100)
            Else
                oRow.Cells("PRICE_RABAT").Value = Math.Round(oRow.Cells("PRICE").Value * (1 - oRow.Cells("RABAT").Value / 100), 6)

                oRow.Cells("PRICE_TOT").Value = Math.Round(oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value, 6)
            End If

            ' The position is filled only when empty, so rows that already have a RED value keep
            ' it.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count
            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_ZAV").Value = oRow.Cells("PRICE_ZAV").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value * oRow.Cells("QUANTITY").Value

            oRow.Cells("TOTAL_VPC").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * oRow.Cells("QUANTITY").Value

            ' Margin per unit is the sale price minus the cost including dependent costs. Example:
            ' 120 minus 95 at quantity 2 gives 50.
            oRow.Cells("MARZA_IZNOS").Value = (oRow.Cells("PRICE_JED_PRODAJNI").Value - oRow.Cells("PRICE_TOT").Value) * oRow.Cells("QUANTITY").Value

            ' Tax is taken as the retail total minus the wholesale total, not computed from the
            ' PDV rate.
            oRow.Cells("TOTAL_PDV").Value = oRow.Cells("TOTAL_MPC").Value - oRow.Cells("TOTAL_VPC").Value

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub

    ''' <summary>
    ''' Builds an empty table of dependent costs. DELETED defaults to False, so new rows count as
    ''' live until flagged.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As System.Data.DataTable

        Dim oDT As New DataTable

        oDT.Columns.Add("ID", GetType(System.Int32))
        oDT.Columns.Add("NAZIV", GetType(System.String))
        oDT.Columns.Add("OPIS", GetType(System.String))
        oDT.Columns.Add("PRICE", GetType(System.Double))
        oDT.Columns.Add("DELETED", GetType(System.Boolean))
        oDT.Columns.Add("DELETE", GetType(System.String))

        oDT.Columns("DELETED").DefaultValue = False

        Return oDT

    End Function

    ''' <summary>
    ''' When a value list closes, a picked item loads its article into the row. Text that matches no
    ''' list item is stored only in OPIS. An item with ID 0 leaves oArtical as Nothing, so SetRow
    ''' only recomputes the existing row.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Exit Sub

        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim idx As Integer

        Dim oArtical As FIN_Artical = Nothing

        With e.Cell.Column.ValueList

            If .SelectedItemIndex > -1 Then
                Dim oItem As BASE_IMPUT = .GetValue(e.Cell.Text, idx)
                If oItem Is Nothing Then Exit Sub
                Dim oID As Integer = oItem.ID

                If oID <> 0 Then
                    oArtical = New FIN_Artical(oID)
                End If

            ElseIf .SelectedItemIndex = -1 Then
                oRow.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If

        End With

        Me.SetRow(oRow, oArtical)
        Call Recalculate_Document_Data()
        grdStavke.Focus()

    End Sub


    ''' <summary>
    ''' Dispatches on the edited column. Numeric edits recompute the row only when it already has an
    ''' article ID, but document totals are recalculated either way. Clearing one of the price or
    ''' quantity cells writes 0 to it before recomputing.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Exit Sub
            If e.Cell.IsFilterRowCell Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then


                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is System.DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing)
                    End If

                    Call Recalculate_Document_Data()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0

                    SetRow(e.Cell.Row, Nothing, 0)
                    Call Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "TOTAL" Then
                If IsNumeric(e.Cell.Text) Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is System.DBNull.Value Then
                        ' Editing TOTAL runs SetRow in backward mode, deriving the unit prices
                        ' from the new total.
                        SetRow(e.Cell.Row, Nothing, , True)
                    End If
                    Call Recalculate_Document_Data()
                End If


            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
                If IsNumeric(e.Cell.Text) Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is System.DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing)
                    End If
                    Call Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then
                Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim idx As Integer

                Dim oArtical As FIN_Artical = Nothing

                With e.Cell.Column.ValueList

                    If .SelectedItemIndex > -1 Then
                        ' Reads the item by the resolved selected index, whereas the close-up
                        ' handler looks it up by the cell text.
                        Dim oItem As BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        Dim oID As Integer = oItem.ID

                        If oID <> 0 Then
                            oArtical = New FIN_Artical(oID)
                        End If

                    ElseIf .SelectedItemIndex = -1 Then
                        Exit Sub
                    End If

                End With

                Me.SetRow(oRow, oArtical)

                Call Recalculate_Document_Data()
                ' Resizes the row height to fit the new name or description.
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()


            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves the row to the place its new ORDER value gives it under the grid's current
                ' sort.
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On invalid input the cell keeps focus in edit mode and its previous value is restored.
    ''' </summary>
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
            e.RestoreOriginalValue = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            ' The delete button only flags the row, and the document totals are recalculated.
            ' UpdateData commits pending grid edits to the data source.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Call Recalculate_Document_Data()
                grdStavke.Focus()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If Not grdStavke.ActiveRow Is Nothing Then
                    ' The article ID comes from the grid's active row, and its details are opened
                    ' for the document's SKLADISTE_ID.
                    Dim idArtical As Integer = DRATATO.mod_Global.GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    ShowArticalDetail(idArtical, m_DODUMENT.SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Column layout and appearance are applied whenever the grid initializes its layout.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
End Class
