' Turns edits in the grdStavke item grid into bill row updates. After an edit to a QUANTITY,
' RABAT, PAK_NUM, MPC_RABAT or PRICE cell, the value is normalised. For every column except
' MPC_RABAT, the row is rebuilt through SetRow and Recalculate_Bill refreshes the totals. Article
' cells (NAZIV, CODE, ART_BAR_KOD) get their FIN_Artical in one of two ways, chosen by
' G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST: a GetArtical lookup on the typed text, or the
' item picked in the column's value list. The PDV cell gets its BASE_TAX from its value list the
' same way. The IsBussy flag stops both edit handlers, and a row marked by its DELETE button or an
' unresolved article returns the user to the add row.
Imports DRATATO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frm_FIN_Bill_VP_Otpremnica_BS
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' When True, AfterCellUpdate exits at once, and CellChange exits when
    ''' FIN_NOT_USE_ARTICALS_VALUE_LIST is on.
    ''' </summary>
    Private IsBussy As Boolean

    Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try

            If IsBussy Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or _
               e.Cell.Column.Key = "RABAT" Or _
               e.Cell.Column.Key = "PAK_NUM" Or _
               e.Cell.Column.Key = "MPC_RABAT" Or _
               e.Cell.Column.Key = "PRICE" Then

                ' A cleared numeric cell becomes 0, so the later numeric checks and SetRow never
                ' see an empty value.
                If e.Cell.Text = "" Then

                    e.Cell.Value = 0

                End If

            End If





            If e.Cell.Column.Key = "QUANTITY" Or _
                e.Cell.Column.Key = "RABAT" Or _
                e.Cell.Column.Key = "PRICE" Then
                ' SetRow runs only once the row has an ARTIKAL_ID. Recalculate_Bill runs whether
                ' or not the row has one, so totals follow the edit either way.
                If IsNumeric(e.Cell.Text) Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then

                        If e.Cell.Column.Key = "QUANTITY" Then
                            ' The sign is ignored in this check. With FIN_MAX_COUNT at 1000,
                            ' entering -1500 gives 1500 > 1000, so a message is shown and the
                            ' quantity is reset to 1.
                            If System.Math.Abs(e.Cell.Value) > G_Postavke_DB.FIN_MAX_COUNT Then
                                MessageBox.Show("Nedozvoljena količina!" & vbCrLf & _
                                                "Količina je postavljena na 1", "Info", MessageBoxButtons.OK)
                                e.Cell.Value = 1
                            End If

                        End If

                        SetRow(e.Cell.Row, Nothing, Nothing, 1, False)

                    End If

                    Recalculate_Bill()

                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, Nothing, 1, False)
                    Recalculate_Bill()
                End If
            ElseIf e.Cell.Column.Key = "PAK_NUM" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
                        ' PAK_NUM is the only edit that passes True as the last SetRow argument.
                        ' The other edits pass False.
                        SetRow(e.Cell.Row, Nothing, Nothing, 1, True)
                    End If

                    Recalculate_Bill()

                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or _
                e.Cell.Column.Key = "CODE" Or _
                e.Cell.Column.Key = "ART_BAR_KOD" Then
                'UPDATE ARTICAL
                Dim m_row As UltraGridRow = e.Cell.Row
                Dim m_artical_id As Integer
                Dim m_artical As FIN_Artical = Nothing
                Dim m_quantity As Double = 1
                ' With the value list off, a CODE edit searches by code and an ART_BAR_KOD edit
                ' searches by barcode. A NAZIV edit does no lookup here, so its article stays
                ' Nothing.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim m_text As String = e.Cell.Value
                    If e.Cell.Column.Key = "CODE" Then
                        m_artical = GetArtical(0, m_text, "", m_Bill.SKLADISTE_ID, False, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        m_artical = GetArtical(0, "", m_text, m_Bill.SKLADISTE_ID, False, m_quantity)
                    End If

                    If Not m_artical Is Nothing Then
                        SetRow(m_row, m_artical, Nothing, m_quantity, False)
                    Else

                        grdStavke.PerformAction(UltraGridAction.ExitEditMode)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, m_text)
                        End If

                    End If

                Else
                    With e.Cell.Column.ValueList
                        ' SelectedItemIndex of -1 means nothing was picked, so the row is left
                        ' unchanged.
                        If .SelectedItemIndex > -1 Then
                            Dim m_value_list_item As BASE_IMPUT = CType(e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex), BASE_IMPUT)

                            m_artical_id = m_value_list_item.ID
                            ' An ID of 0 counts as False, so m_artical stays Nothing and SetRow
                            ' gets no article.
                            If m_artical_id Then

                                ' This setting chooses whether the article is loaded together with
                                ' the bill's SKLADISTE_ID.
                                If G_Postavke_LOCAL.FIN_SHOW_SKLADISTE_STANJE_ON_INSERT Then
                                    m_artical = New FIN_Artical(m_artical_id, m_Bill.SKLADISTE_ID)
                                Else
                                    m_artical = New FIN_Artical(m_artical_id)
                                End If

                            End If
                        ElseIf .SelectedItemIndex = -1 Then
                            Exit Sub
                        End If
                    End With
                    SetRow(m_row, m_artical, Nothing, m_quantity, False)
                    Recalculate_Bill()
                    e.Cell.Row.PerformAutoSize()
                End If
                ' These steps run on both paths, so the value-list path recalculates and resizes
                ' twice.
                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()
                If m_artical Is Nothing Then
                    ' BeginInvoke puts EnterEditModeOnAddRow on the message queue. The grid
                    ' therefore finishes this update before editing moves to the add row.
                    Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf Me.EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' After a new ORDER value, the row moves to its new place in the sort.
                e.Cell.Row.RefreshSortPosition()
            ElseIf e.Cell.Column.Key = "PDV" Then
                ' UPDATE TAX
                Dim m_row As UltraGridRow = e.Cell.Row
                Dim m_tax_id As Integer
                Dim m_tax As BASE_TAX = Nothing
                With e.Cell.Column.ValueList
                    If .SelectedItemIndex > -1 Then
                        Dim m_value_list_item As BASE_IMPUT = CType(e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex), BASE_IMPUT)
                        m_tax_id = m_value_list_item.ID
                        ' An ID of 0 leaves m_tax as Nothing, and SetRow is then called without a
                        ' tax.
                        If m_tax_id Then
                            m_tax = New BASE_TAX(m_tax_id)
                        End If
                    ElseIf .SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                End With

                ' The quantity argument is 1, as in the numeric edits.
                SetRow(m_row, Nothing, m_tax, 1, False)
                Recalculate_Bill()
                e.Cell.Row.PerformAutoSize()


            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try

            ' CellChange fires for each change made while the cell is being edited. In NAZIV, and
            ' in CODE when ARTICAL_SIFRA_SEARCH_INDEX is 0, the typed text is moved into the
            ' article list search and the cell is cleared.
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                If IsBussy Then Exit Sub

                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim m_text As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, m_text)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim m_text As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, m_text)
                    End If
                End If

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' When the typed value cannot be stored in the cell, the user is kept in edit mode to
            ' correct it.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
        Try

            If e.Cell.Column.Key = "DELETE" Then

                ' The row is only flagged through its DELETED cell, and the flagged row is left in
                ' the grid.
                e.Cell.Row.Cells("DELETED").Value = True

                Recalculate_Bill()

                Me.grdStavke.Focus()

            ElseIf e.Cell.Column.Key = "NAZIV" Then
                ' The detail shown is for the active row's ARTIKAL_ID. The grid is refreshed only
                ' when the dialog returns True and m_mode is 2.
                If Not Me.grdStavke.ActiveRow Is Nothing Then
                    Dim m_artical_id As Integer = GetValue(Me.grdStavke.ActiveRow, "ARTIKAL_ID")
                    If ShowArticalDetail(m_artical_id, m_Bill.SKLADISTE_ID) Then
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
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
        Try

            SetDataGridAppearence()


        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub
    Private Sub grdStavke_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStavke.GotFocus
        Try

            ' In modes 1 and 3, a grid with no active row places the user in edit mode on the add
            ' row. Any exception is ignored without a message.
            If m_mode = 1 Or m_mode = 3 Then
                If Me.grdStavke.ActiveRow Is Nothing Then
                    EnterEditModeOnAddRow()
                End If
            End If

        Catch

        End Try
    End Sub

End Class
