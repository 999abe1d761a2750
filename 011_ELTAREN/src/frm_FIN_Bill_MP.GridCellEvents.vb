' Handles editing in the grdStavke item grid of the bill form, so that each row stays in step with
' its article and the bill totals stay in step with the rows. When a dropdown closes or a cell
' value is committed, the handlers resolve a FIN_Artical either from the column's value list or
' through GetArtical. They pass that article, or Nothing, to SetRow and then call
' Recalculate_Bill, always in that order. Typing in NAZIV or CODE can open the article search list
' instead when FIN_NOT_USE_ARTICALS_VALUE_LIST is set. The handlers share IsBussy, which switches
' most of them off, and m_Bill's SKLADISTE_ID.
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports DRATATO.mod_Constants
Imports DRATATO.mod_Enums
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports Neodynamic.SDK.Printing
Partial Public Class frm_FIN_Bill_MP
    Inherits System.Windows.Forms.Form


#Region "Attributes"

#End Region

#Region "Access methods"
#End Region

#Region "Grid events"
    ''' <summary>
    ''' Runs after a cell's dropdown list closes. When FIN_SHOW_SKLADISTE_STANJE_ON_INSERT is set,
    ''' the article is built with G_MP_SKLADISTE.ID; CellUpdate uses m_Bill.SKLADISTE_ID instead.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy = True Then Exit Sub
        Dim aRow As UltraGridRow = e.Cell.Row

        Dim aArticalID As Integer
        Dim cls As BASE_IMPUT


        '=== GET ARTICAL BY ID ===

        Dim aVL As IValueList
        Dim aArtical As FIN_Artical = Nothing


        aVL = e.Cell.Column.ValueList
        ' With no list item selected, the typed text is written back into OPIS as its value and
        ' the row gets no article.
        If aVL.SelectedItemIndex > -1 Then
            Dim j As Integer

            ' The cell's display text is mapped back to its list item; a Nothing result leaves the
            ' row as it was.
            cls = CType(aVL.GetValue(e.Cell.Text, j), BASE_IMPUT)
            If cls Is Nothing Then Exit Sub
            aArticalID = cls.ID

            ' An ID of 0 leaves aArtical as Nothing, and SetRow is still called with it.
            If aArticalID <> 0 Then
                If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT = True Then
                    aArtical = New FIN_Artical(aArticalID, G_MP_SKLADISTE.ID)
                Else
                    aArtical = New FIN_Artical(aArticalID)
                End If
            End If
        ElseIf aVL.SelectedItemIndex = -1 Then
            aRow.Cells!OPIS.Value = aRow.Cells!OPIS.Text
            Exit Sub
        End If
        aVL = Nothing


        ' SetRow must update the row before Recalculate_Bill sums the rows into the bill.
        SetRow(aRow, aArtical, False, 1, False, False, -1)

        Recalculate_Bill()
        grdStavke.Focus()
    End Sub
    ''' <summary>
    ''' Runs after a cell value is committed and acts according to the column key; nothing happens
    ''' while IsBussy is True.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try
            If IsBussy = True Then Exit Sub

            ' Blank numeric cells are stored as 0 before the column-specific handling below.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PAK_NUM" _
            Or e.Cell.Column.Key = "MPC_RABAT" Or e.Cell.Column.Key = "MPC" Then
                If e.Cell.Text = "" Then
                    e.Cell.Value = 0
                End If
            End If

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Then
                '=== ARTIKAL SELECTED ===
                If IsNumeric(e.Cell.Text) Then
                    ' SetRow runs only when the row already has an ARTIKAL_ID, but the totals are
                    ' recalculated either way.
                    If e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot Nothing And e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot System.DBNull.Value Then

                        If e.Cell.Column.Key = "QUANTITY" Then
                            ' A quantity whose absolute value exceeds FIN_MAX_COUNT is replaced by
                            ' 1. For example, with a limit of 1000, an entry of -1500 gives 1500 >
                            ' 1000, so the quantity becomes 1.
                            If Math.Abs(e.Cell.Value) > G_Postavke_DB.FIN_MAX_COUNT Then
                                System.Windows.Forms.MessageBox.Show("Nedozvoljena količina!" & vbNewLine & "Količina je postavljena na 1", "Info", MessageBoxButtons.OK)
                                e.Cell.Value = 1
                            End If

                        End If

                        SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                    End If

                    Recalculate_Bill()
                Else
                    ' Of the non-numeric values, only blank text is handled; any other text leaves
                    ' the row and the totals untouched.
                    If e.Cell.Text = "" Then
                        e.Cell.Value = 0
                        SetRow(e.Cell.Row, Nothing, False, 1, False, False, -1)
                        Recalculate_Bill()
                    End If
                End If

            ElseIf e.Cell.Column.Key = "PAK_NUM" Then
                If IsNumeric(e.Cell.Text) Then
                    '=== ARTIKAL SELECTED ===
                    If e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot Nothing And e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot System.DBNull.Value Then
                        ' Each price-related column sets a different SetRow flag: PAK_NUM sets the
                        ' sixth argument, MPC_RABAT the third and MPC the fifth, while QUANTITY
                        ' and RABAT leave all of them False.
                        SetRow(e.Cell.Row, Nothing, False, 1, False, True, -1)
                    End If

                    Recalculate_Bill()
                End If

            ElseIf e.Cell.Column.Key = "MPC_RABAT" Then
                If IsNumeric(e.Cell.Text) Then
                    '=== ARTIKAL SELECTED ===
                    If e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot Nothing And e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot System.DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, True, 1, False, False, -1)
                    End If

                    Recalculate_Bill()
                End If
            ElseIf e.Cell.Column.Key = "MPC" Then
                If IsNumeric(e.Cell.Text) Then
                    '=== ARTIKAL SELECTED ===
                    If e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot Nothing And e.Cell.Row.Cells!ARTIKAL_ID.Value IsNot System.DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, False, 1, True, False, -1)
                    End If

                    Recalculate_Bill()
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim aRow As UltraGridRow = e.Cell.Row
                Dim aArticalID As Integer
                Dim cls As BASE_IMPUT
                Dim Artical As FIN_Artical = Nothing
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                    Dim aSearchQ As String = CStr(e.Cell.Value)
                    Dim j As Double = 1
                    If e.Cell.Column.Key = "CODE" Then
                        Artical = GetArtical(0, aSearchQ, "", m_Bill.SKLADISTE_ID, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        Artical = GetArtical(0, "", aSearchQ, m_Bill.SKLADISTE_ID, False, j)
                    End If
                    If Artical IsNot Nothing Then
                        SetRow(aRow, Artical, False, j, False, False, -1)
                    Else
                        ' When the lookup fails, the grid leaves edit mode and pending messages
                        ' are processed first. Only a failed barcode then opens the article list
                        ' in mode 3, with the entered text as the query.
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                        Application.DoEvents()
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, aSearchQ)
                        End If
                    End If

                Else
                    Dim aVL As IValueList
                    aVL = e.Cell.Column.ValueList
                    If aVL.SelectedItemIndex > -1 Then
                        ' Here the item is read by the resolved selected index rather than by the
                        ' cell text.
                        cls = CType(e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex), BASE_IMPUT)
                        aArticalID = cls.ID
                        If aArticalID <> 0 Then
                            If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT = True Then
                                Artical = New FIN_Artical(aArticalID, m_Bill.SKLADISTE_ID)
                            Else
                                Artical = New FIN_Artical(aArticalID)
                            End If
                        End If
                    ElseIf aVL.SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                    aVL = Nothing
                    SetRow(aRow, Artical, False, 1, False, False, -1)
                    Recalculate_Bill()
                    e.Cell.Row.PerformAutoSize()
                End If

                ' These run for both branches, so the value-list path recalculates and autosizes a
                ' second time.
                Recalculate_Bill()

                e.Cell.Row.PerformAutoSize()

                ' When no article was resolved, EnterEditModeOnAddRow is queued with BeginInvoke
                ' so it runs only after this event handler has returned.
                If Artical Is Nothing Then
                    Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' A changed ORDER value moves the row to its new position in the sort.
                e.Cell.Row.RefreshSortPosition()

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fires as the text of a cell changes in edit mode. It only does anything when the value list
    ''' is not used and IsBussy is False.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                If IsBussy = True Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim aSearchQ As String = e.Cell.Text
                        ' The cell is cleared and the typed text becomes the search query. NAZIV
                        ' opens the list in mode 2, and CODE opens it in mode 1 only when
                        ' ARTICAL_SIFRA_SEARCH_INDEX is 0.
                        e.Cell.Value = ""

                        OpenArticalList(True, 2, aSearchQ)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim aSearchQ As String = e.Cell.Text
                        e.Cell.Value = ""


                        OpenArticalList(True, 1, aSearchQ)
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' On invalid input the editor stays open, so the entered text is kept for correction.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdStavke_ClickCellButton(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try
            ' Deleting only flags the row as DELETED rather than removing it, and the totals are
            ' then recalculated.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Bill()
                grdStavke.Focus()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then
                    ' The NAZIV button opens the active row's article detail in the bill's
                    ' warehouse. The data is refreshed only when the dialog returns True and
                    ' m_mode is 2.
                    Dim aArtID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    If ShowArticalDetail(aArtID, m_Bill.SKLADISTE_ID) = True Then
                        If m_mode = 2 Then
                            RefreshData()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_InitializeTemplateAddRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeTemplateAddRowEventArgs) Handles grdStavke.InitializeTemplateAddRow
        Try
        Catch ex As Exception
        End Try

    End Sub
    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try
            ' The grid appearance is reapplied every time the grid layout is initialised.
            SetDataGridAppearence()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region

End Class
