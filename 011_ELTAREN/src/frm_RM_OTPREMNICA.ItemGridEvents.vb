' Fills, recalculates and reacts to the rows of the item grid grdStavke on a document form. Grid
' events resolve an article in one of three ways: from a drop-down value list, from a search by
' code or bar code, or from a search list opened while the user types. The article then goes to
' SetRow, and Recalculate_Document_Data runs afterwards. SetRow copies article data into the row,
' applies any company price list, fills blank cells with defaults and derives the row's prices and
' totals. SetRow sets the shared IsBussy flag while it writes, so the update and close-up handlers
' return early instead of re-entering on those writes.
Imports System.ComponentModel
Imports Infragistics.Documents.Excel
Imports Infragistics.Win
Imports Infragistics.Win.CalcEngine
Imports Infragistics.Win.UltraWinGrid
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports DRATATO
Imports BarcodeControl
Imports System.Reflection

Partial Public Class frm_RM_OTPREMNICA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' With an article, copies its data, quantity dCount and discount into the row; with Nothing,
    ''' dCount is ignored and only the prices and totals are recomputed from the cells. Example:
    ''' selling price 100, RABAT 10 and PRICE_ZAV 5 give PRICE_RABAT 90 and PRICE_TOT 95. At
    ''' quantity 2, TOTAL is 190, and an MPC of 125 gives TOTAL_MPC 125*2*0.9 = 225.
    ''' </summary>
    Sub SetRow(ByVal oRow As UltraGridRow, ByVal oArticle As FIN_Artical, ByVal bProdajna As Boolean, Optional ByVal dCount As Double = 1.0)
        Try
            IsBussy = True

            If Not oArticle Is Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID  'TREBA BITI NULTI ARTIKAL ZA AVANSE
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC

                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA

                ' A company price list decides the discount or price. TYPE_ID 1 or 3 takes its
                ' discount, and 2 with a positive price replaces the selling price. TYPE_ID 0 uses
                ' the company discount only when FIN_AUTO_RABAT is on. Any other case leaves RABAT
                ' untouched, so a blank becomes 0 below.
                If Not m_dt_CompanyCjenik Is Nothing AndAlso m_dt_CompanyCjenik.Rows.Count > 0 Then
                    Dim oCJENIK_ARTICAL_DETAIL As FIN_CjenikItem = GetCompanyArticalData(oArticle.ArticleID, m_dt_CompanyCjenik, oArticle.GROUP_ID)

                    If oCJENIK_ARTICAL_DETAIL.TYPE_ID = 1 Or oCJENIK_ARTICAL_DETAIL.TYPE_ID = 3 Then 'CJENIK SA RABATOM
                        oRow.Cells("RABAT").Value = oCJENIK_ARTICAL_DETAIL.DISCOUNT
                    ElseIf oCJENIK_ARTICAL_DETAIL.TYPE_ID = 2 And oCJENIK_ARTICAL_DETAIL.PRICE > 0.0 Then 'CJENIK SA CIJENOM
                        oRow.Cells("PRICE_JED_PRODAJNI").Value = oCJENIK_ARTICAL_DETAIL.PRICE
                        ' Here MPC includes PN. For example, price 80 with PN 2 and PDV 25 gives
                        ' (80+2)*1.25 = 102.5.
                        oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = (oRow.Cells("PRICE_JED_PRODAJNI").Value + oRow.Cells("PN").Value) * (1 + (oRow.Cells("PDV").Value / 100))
                    ElseIf oCJENIK_ARTICAL_DETAIL.TYPE_ID = 0 Then 'CJENIK BEZ RABATA
                        If G_Postavke_DB.FIN_AUTO_RABAT Then oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                    End If
                Else
                    If G_Postavke_DB.FIN_AUTO_RABAT Then
                        oRow.Cells("RABAT").Value = m_COMPANY_RABAT
                    Else
                        oRow.Cells("RABAT").Value = 0
                    End If
                End If

                ' A blank or whitespace-only description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("DELETE").Value = "BRIŠI"
            End If

            ' Blank cells are set to defaults before the arithmetic below, so every operand holds
            ' a number. The checks read Text, so a cell holding a value is never overwritten.
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0

            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0

            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value


            ' Unlike the price-list branch, this recomputes MPC from the selling price and PDV
            ' without PN. For example, 100 at PDV 25 gives 125.
            If bProdajna Then
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = (oRow.Cells("PRICE_JED_PRODAJNI").Value) * (1 + (oRow.Cells("PDV").Value / 100))
            End If

            If oRow.Cells("RED").Text = "" Then
                ' A new row is numbered with the current row count, which already includes that
                ' row.
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            oRow.Cells("TOTAL").Value = (oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value)
            oRow.Cells("TOTAL_MPC").Value = ((oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value * oRow.Cells("QUANTITY").Value) * (1 - (oRow.Cells("RABAT").Value / 100)))

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        ' Runs after the Try block, so the flag is cleared even when an exception was shown.
        IsBussy = False
    End Sub

    ''' <summary>
    ''' Builds an empty table for dependent costs. DELETED defaults to False, so new rows count as
    ''' not deleted until the DELETE column marks them.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim mdt_data As New DataTable

        mdt_data.Columns.Add("ID", GetType(Integer))

        mdt_data.Columns.Add("NAZIV", GetType(String))
        mdt_data.Columns.Add("OPIS", GetType(String))

        mdt_data.Columns.Add("PRICE", GetType(Double))

        mdt_data.Columns.Add("DELETED", GetType(Boolean))
        mdt_data.Columns.Add("DELETE", GetType(String))

        mdt_data.Columns("DELETED").DefaultValue = False

        Return mdt_data
    End Function


#Region "grdStavke"

    ''' <summary>
    ''' When the user picks from the drop-down list, the item is found by the cell's text. An ID of
    ''' 0 leaves the article as Nothing, so SetRow only recalculates. Text typed without a selection
    ''' is stored as the row description.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Return

        Dim oRow As UltraGridRow = e.Cell.Row

        Dim iARTIALE_ID As Integer
        Dim m_ARTICAL As FIN_Artical = Nothing

        Dim oListItem As BASE_IMPUT
        Dim iListIndex As Int32
        Dim oList As IValueList = e.Cell.Column.ValueList

        If oList.SelectedItemIndex > -1 Then

            oListItem = oList.GetValue(e.Cell.Text, iListIndex)
            If oListItem Is Nothing Then Return
            iARTIALE_ID = oListItem.ID
            If Not iARTIALE_ID = 0 Then
                m_ARTICAL = New FIN_Artical(iARTIALE_ID)
            End If

        ElseIf oList.SelectedItemIndex = -1 Then
            oRow.Cells("OPIS").Value = e.Cell.Text
            Return
        End If
        oList = Nothing

        ' Passes 0 as the quantity, so a newly chosen article starts at quantity 0, which the
        ' blank check in SetRow does not replace.
        SetRow(oRow, m_ARTICAL, False, 0)
        Recalculate_Document_Data()

        grdStavke.Focus()
    End Sub

    ''' <summary>
    ''' Dispatches on the edited column. Numeric fields recompute the row only when it already holds
    ''' an article, but the document totals are recalculated either way.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy Then Return

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, False, 0)
                    End If

                    Recalculate_Document_Data()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, False, 0)
                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "MARZA" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        ' Passing True makes SetRow rebuild MPC from the selling price and PDV.
                        SetRow(e.Cell.Row, Nothing, True, 0)
                    End If

                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        ' With no article, SetRow ignores the quantity argument, so -1 has no
                        ' effect here.
                        SetRow(e.Cell.Row, Nothing, False, -1)
                    End If

                    Recalculate_Document_Data()
                End If

            ElseIf G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST And (e.Cell.Column.Key = "NAZIV" Or (e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0)) Then

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then

                Dim oRow As UltraGridRow = e.Cell.Row

                Dim m_ARTICAL As FIN_Artical = Nothing


                ' With this setting on, NAZIV edits and CODE edits under search index 0 are caught
                ' by the empty branch above and handled in CellChange. This branch therefore sees
                ' only CODE under another index, or ART_BAR_KOD.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                    Dim sTEXT As String = e.Cell.Value
                    Dim dQTY As Double = 1.0
                    If e.Cell.Column.Key = "CODE" Then
                        m_ARTICAL = GetArtical(0, sTEXT, "", 0, True, 1.0)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        m_ARTICAL = GetArtical(0, "", sTEXT, 0, True, dQTY)
                    End If

                    If Not m_ARTICAL Is Nothing Then
                        SetRow(oRow, m_ARTICAL, False, dQTY)
                    Else
                        ' When no article is found, the grid's selected rows are deleted without a
                        ' prompt. Only a bar-code miss opens the search list with the scanned
                        ' text.
                        grdStavke.PerformAction(UltraGridAction.DeleteRows, False, False)
                        'DO NOT ACTIVATE LIST FOR SIFRA (CODE) SEARCH!!!!!!!!!
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, ARTICAL_SEARCH.ART_BAR_KOD, sTEXT, 5)
                        End If

                    End If
                Else
                    Dim oListItem As BASE_IMPUT
                    Dim iATRICAL_ID As Integer
                    Dim oList As IValueList = e.Cell.Column.ValueList

                    If oList.SelectedItemIndex > -1 Then

                        ' Here the item is resolved by the selected index, not by the cell text as
                        ' in the close-up handler.
                        oListItem = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)

                        iATRICAL_ID = oListItem.ID
                        If Not iATRICAL_ID = 0 Then
                            m_ARTICAL = New FIN_Artical(iATRICAL_ID)
                        End If
                    ElseIf oList.SelectedItemIndex = -1 Then
                        Return
                    End If

                    oList = Nothing
                    SetRow(oRow, m_ARTICAL, False, 0)
                    Recalculate_Document_Data()
                    e.Cell.Row.PerformAutoSize()
                End If

                If m_ARTICAL Is Nothing Then
                    ' BeginInvoke defers entering edit mode on the add row until the current
                    ' cell-update event has finished.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Changing ORDER moves the row to its sorted position at once.
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each keystroke. When the value list is off, typing in NAZIV, or in CODE under search
    ''' index 0, clears the cell and opens a search list prefilled with the typed text. The
    ''' IsInEditMode check limits this to edits made by the user.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As CellEventArgs) Handles grdStavke.CellChange
        Try

            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                If IsBussy Then Return

                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim sTEXT As String = e.Cell.Text

                        e.Cell.Value = ""
                        OpenArticalList(True, ARTICAL_SEARCH.NAZIV, sTEXT, 5)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then

                    If e.Cell.IsInEditMode Then
                        Dim sTEXT As String = e.Cell.Text

                        e.Cell.Value = ""
                        OpenArticalList(True, ARTICAL_SEARCH.SIFRA_ARTIKLA, sTEXT, 5)
                    End If
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Invalid input keeps the cell in edit mode so the user can correct it.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(sender As Object, e As CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            ' Deleting only marks the row in DELETED and leaves it in the data source. UpdateData
            ' then commits the pending grid edits.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.UpdateData()

            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If Not grdStavke.ActiveRow Is Nothing Then

                    ' Reads the article of the active row and shows its details for the document's
                    ' warehouse.
                    Dim iARTICAL_ID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")

                    ShowArticalDetail(iARTICAL_ID, m_DODUMENT.SKLADISTE_ID)
                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' Appearance is applied each time the grid lays out its bands.
            Call SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
