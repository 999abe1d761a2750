' Keeps the rows of the item grid grdStavke in sync with the chosen articles and their prices. An
' article picked from a column's value list, or typed as a code or barcode, becomes a FIN_Artical
' built for the document's warehouse (m_DODUMENT.SKLADISTE_ID). SetRow copies that article's
' fields into the row and derives the row's prices and total, and then Recalculate_Document_Data
' updates the document. The shared IsBussy flag is set while SetRow writes cells, so the update
' and close-up handlers ignore the changes it makes itself.
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports DRATATO.Mod_Class
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form


#Region " Functions  "


    ''' <summary>
    ''' Passing Nothing for oArticle skips the copy and only recomputes the row from its current
    ''' cells; bMarza makes the selling price follow from the markup, and dCount becomes QUANTITY
    ''' when an article is given.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As UltraGridRow, ByVal oArticle As FIN_Artical, ByVal bMarza As Boolean, ByVal bProdajna As Boolean, Optional ByVal dCount As Double = 1)
        Try
            ' Cell writes below raise AfterCellUpdate; with the flag set, grdStavke_CellUpdate
            ' returns at once instead of calling SetRow again.
            IsBussy = True
            If Not oArticle Is Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE_NABAVA
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                ' Loading an article resets the row: quantity is taken from dCount and the
                ' discount goes back to 0.
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA
                ' A blank article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If


                ' Articles flagged this way open a modal editor prefilled with the current OPIS;
                ' OK replaces OPIS with the trimmed text, and any other result keeps it.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Using frm As New DRATATO.frm_HELP_EditTxt_ORIG(CStr(oRow.Cells("OPIS").Value), True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            oRow.Cells("OPIS").Value = frm.CHOSED_VALUE.Trim
                        End If
                    End Using
                End If


                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
            End If
            ' Blank cells get defaults so the arithmetic below always has numbers, which matters
            ' most in recalc-only calls where the row's own values are used.
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0

            ' Example: selling price 100 and RABAT 10 give PRICE_RABAT 90; with PRICE_ZAV 5,
            ' PRICE_TOT is 95.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value

            If bProdajna = True Then
            End If
            If bMarza = True Then
                ' Markup overwrites the selling price from PRICE_TOT: with PRICE_TOT 95 and MARZA
                ' 20 it becomes 114. PRICE_RABAT and PRICE_TOT were already computed from the old
                ' price in this call.
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oRow.Cells("PRICE_TOT").Value * (1 + (oRow.Cells("MARZA").Value / 100))
            Else
            End If
            ' A row without an order number gets the grid's current row count.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = grdStavke.Rows.Count
            ' TOTAL is PRICE_TOT times quantity, so 95 with quantity 2 gives 190.
            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
        Catch ex As Exception
            ' Errors are only shown; the row may be left partly filled.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


        ' Sits outside the Try, so the flag is cleared even after an exception.
        IsBussy = False
    End Sub
    ''' <summary>
    ''' Returns a new, empty table with only the schema; DELETED defaults to False, so added rows
    ''' start as not deleted.
    ''' </summary>
    Function CreateZavisniTrosak_DataSource() As DataTable
        CreateZavisniTrosak_DataSource = New DataTable

        CreateZavisniTrosak_DataSource.Columns.Add("ID", GetType(Integer))
        CreateZavisniTrosak_DataSource.Columns.Add("NAZIV", GetType(String))
        CreateZavisniTrosak_DataSource.Columns.Add("OPIS", GetType(String))
        CreateZavisniTrosak_DataSource.Columns.Add("PRICE", GetType(Double))
        CreateZavisniTrosak_DataSource.Columns.Add("DELETED", GetType(Boolean))
        CreateZavisniTrosak_DataSource.Columns.Add("DELETE", GetType(String))
        CreateZavisniTrosak_DataSource.Columns("DELETED").DefaultValue = False

    End Function

#End Region

#Region " GRID STAVKE  "

    ''' <summary>
    ''' Runs when a dropdown list in the grid closes, and loads the chosen article into the row.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy = True Then Exit Sub
        Dim oRow As UltraGridRow = e.Cell.Row
        Dim nArtiklId As Integer
        Dim oArtical As FIN_Artical = Nothing
        Dim oItem As BASE_IMPUT
        Dim nReelasedIndex As Integer
        nArtiklId = 0

        Dim impl As IValueList = e.Cell.Column.ValueList
        ' The item is looked up by the cell's displayed text; if nothing matches, the row is left
        ' untouched.
        If impl.SelectedItemIndex > -1 Then
            oItem = impl.GetValue(e.Cell.Text, nReelasedIndex)
            If oItem Is Nothing Then Exit Sub
            nArtiklId = oItem.ID
            ' An item whose ID is 0 leaves oArtical as Nothing, so SetRow only recalculates the
            ' row.
            If nArtiklId <> 0 Then oArtical = New FIN_Artical(nArtiklId, m_DODUMENT.SKLADISTE_ID)

        ElseIf impl.SelectedItemIndex = -1 Then
            ' With no list selection, the typed text is committed as the OPIS value and nothing is
            ' recalculated.
            oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Text
            Exit Sub
        End If

        impl = Nothing
        SetRow(oRow, oArtical, False, False)
        Recalculate_Document_Data()
        grdStavke.Focus()
    End Sub
    ''' <summary>
    ''' Runs after each committed cell edit and sends it to a recalculation, an article lookup or a
    ''' layout refresh, depending on the column.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy = True Then Exit Sub
            ' For the quantity and price columns, the row is recalculated only when it already
            ' holds an article; clearing the cell stores 0 and always recalculates.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then
                    ' Both checks are evaluated: ARTIKAL_ID must be neither Nothing nor DBNull.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value = False Then SetRow(e.Cell.Row, Nothing, False, False)
                    Recalculate_Document_Data()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, False, False)
                    Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "MARZA" Then
                If IsNumeric(e.Cell.Text) Then
                    ' Editing the markup is the only path that calls SetRow with bMarza True, so
                    ' the selling price is recomputed from it.
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value = False Then SetRow(e.Cell.Row, Nothing, True, False)
                    Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value = False Then SetRow(e.Cell.Row, Nothing, False, True)
                    Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then

                Dim oRow As UltraGridRow = e.Cell.Row
                Dim nArtiklId As Integer
                Dim oArtical As FIN_Artical = Nothing
                ' With the value list turned off, the typed code or barcode is resolved directly
                ' into an article for this warehouse.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim strValue As String = CStr(e.Cell.Value)
                    Dim dCount As Double = 1
                    If e.Cell.Column.Key = "CODE" Then
                        oArtical = mod_Functions.GetArtical(0, strValue, "", m_DODUMENT.SKLADISTE_ID, True, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        ' dCount is passed both to the barcode lookup and on to SetRow as the
                        ' quantity.
                        oArtical = mod_Functions.GetArtical(0, "", strValue, m_DODUMENT.SKLADISTE_ID, True, dCount)
                    End If
                    ' Typing into NAZIV leaves oArtical as Nothing, so it always lands in the
                    ' branch that leaves edit mode.
                    If oArtical Is Nothing = False Then
                        SetRow(oRow, oArtical, False, False, dCount)
                        Recalculate_Document_Data()
                    Else
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            ' A barcode with no match opens the article list, searched with the
                            ' typed text.
                            OpenArticalList(True, 3, strValue, 5)
                        End If
                    End If


                Else
                    Dim impl As IValueList = e.Cell.Column.ValueList
                    If impl.SelectedItemIndex > -1 Then
                        ' In value-list mode the item is taken by the cell's resolved selected
                        ' index rather than by its text.
                        Dim oItem As BASE_IMPUT = CType(e.Cell.Column.ValueList.GetValue(CInt(e.Cell.ValueListResolved.SelectedItemIndex)), BASE_IMPUT)
                        nArtiklId = oItem.ID
                        If nArtiklId <> 0 Then oArtical = New FIN_Artical(nArtiklId, m_DODUMENT.SKLADISTE_ID)
                    ElseIf impl.SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                    impl = Nothing

                    SetRow(oRow, oArtical, False, False)
                    Recalculate_Document_Data()
                    ' The row is resized so that a longer name or description fits.
                    e.Cell.Row.PerformAutoSize()

                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' A changed ORDER value moves the row to its new sorted position.
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Fires on each keystroke; in no-value-list mode, typing in NAZIV, or in CODE when
    ''' ARTICAL_SIFRA_SEARCH_INDEX is 0, clears the cell and opens the article list with the text
    ''' typed so far.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                ' The check sits after the settings test, so it does not apply in value-list mode.
                If IsBussy = True Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode = True Then
                        Dim strVlaue As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, strVlaue, 5)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode = True Then
                        Dim strVlaue As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, strVlaue, 5)

                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Invalid input keeps the cell in edit mode so the user can correct it.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            If e.Cell.Column.Key = "DELETE" Then
                ' Deletion only flags the row; Recalculate_Document_Data runs next, and UpdateData
                ' then commits the grid's pending changes.
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If Not grdStavke.ActiveRow Is Nothing Then
                    ' The button on NAZIV opens the detail view for the active row's article in
                    ' the document's warehouse.
                    Dim nArtiklId As Integer = CInt(GetValue(grdStavke.ActiveRow, "ARTIKAL_ID"))
                    mod_Functions.ShowArticalDetail(nArtiklId, m_DODUMENT.SKLADISTE_ID)
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "LAYOUT / APPEARENCE"

    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' All column setup and appearance for the item grid is handled by
            ' SetDataGridAppearence_STAVKE.
            SetDataGridAppearence_STAVKE()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

#End Region

End Class
