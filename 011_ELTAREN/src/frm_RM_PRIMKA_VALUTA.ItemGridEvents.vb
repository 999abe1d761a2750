' Handles edits, buttons and layout for the grdStavke item grid. When a numeric cell is edited,
' the row goes to SetRow with a flag chosen by the edited column, and then
' Recalculate_Document_Data refreshes the document totals. How an article is found depends on
' G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST. When it is True, typing opens the article list
' in CellChange and AfterCellUpdate looks the article up through GetArtical. When it is False, the
' article comes from the column's value list. Both cell-edit handlers return early while IsBussy
' is set, and most handlers pass exceptions to SHOW_EXCEPTION_MESSAGE.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frm_RM_PRIMKA_VALUTA
    Inherits System.Windows.Forms.Form

#Region "GRID Stavke"
#Region "CELL EVENTS"

	''' <summary>
	''' Each price column sets a different SetRow flag. MARZA, PRICE_JED_PRODAJNI,
	''' PRICE_JED_PRODAJNI_MPC, PAK_NUM, PAK_PRICE and PRICE_JED_VALUTA_TOTAL set the first to sixth
	''' flags in that order. PRICE_JED_VALUTA sets the flag after the quantity and PRICE_ZAV sets
	''' the last one. QUANTITY, RABAT and PRICE pass all flags False.
	''' </summary>
	Private Sub grdStavke_CellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
		Try
			If IsBussy Then Exit Sub
			' Filter-row cells are not item rows, so they are never recalculated.
			If e.Cell.IsFilterRowCell Then Exit Sub
			If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE" Then
				If IsNumeric(e.Cell.Text) Then
					' SetRow runs only on rows that already hold an article, but the document
					' totals are recalculated either way.
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, False, False, False, False, False, 1, False, False)
					End If

					Recalculate_Document_Data()
				ElseIf e.Cell.Text = "" Then
					e.Cell.Value = 0
					SetRow(e.Cell.Row, Nothing, False, False, False, False, False, False, 1, False, False)
					Recalculate_Document_Data()
				End If
			ElseIf e.Cell.Column.Key = "MARZA" Then
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, True, False, False, False, False, False, 1, False, False)
					End If

					Recalculate_Document_Data()
				End If
			ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, True, False, False, False, False, 1, False, False)
					End If

					Recalculate_Document_Data()
				End If
			ElseIf e.Cell.Column.Key = "PRICE_JED_VALUTA" Then
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, False, False, False, False, False, 1, True, False)
					End If

					Recalculate_Document_Data()
				End If
			ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI_MPC" Then
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, False, True, False, False, False, 1, False, False)
					End If

					Recalculate_Document_Data()
				End If
			ElseIf e.Cell.Column.Key = "PAK_NUM" Then
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, False, False, True, False, False, 1, False, False)
					End If

					Recalculate_Document_Data()
				End If
			ElseIf e.Cell.Column.Key = "PAK_PRICE" Then
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, False, False, False, True, False, 1, False, False)
					End If

					Recalculate_Document_Data()
				End If
			ElseIf e.Cell.Column.Key = "PRICE_JED_VALUTA_TOTAL" Then
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, False, False, False, False, True, 1, False, False)
					End If

					Recalculate_Document_Data()
				End If

			ElseIf e.Cell.Column.Key = "PRICE_ZAV" Then

				'21.03.2015.
				If IsNumeric(e.Cell.Text) Then
					If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is DBNull.Value Then
						SetRow(e.Cell.Row, Nothing, False, False, False, False, False, False, 1, False, True)

					End If

					Recalculate_Document_Data()
				End If

			ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" _
			Or e.Cell.Column.Key = "ART_BAR_KOD" Then
				Dim eRow As UltraGridRow
				eRow = e.Cell.Row

				Dim lMainTableID As Integer
				Dim eItemArtical As FIN_Artical
				eItemArtical = Nothing

				' Free-text mode: the cell text itself is the search key.
				If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
					Dim lAdresarName As String
					lAdresarName = e.Cell.Value
					Dim lTraziPrimarniIndex As Boolean

					'----------------------------------------------------

					Dim lTOTAL_KOL As Double
					Dim lID As Integer
					Dim lNAZIV As String
					Dim lBar_CODE As String
					Dim lBroj_kola As Integer
					Dim lKOL As Double

					'----------------------------------------------------
					lTOTAL_KOL = 1

					' A CODE entry is passed as GetArtical's second argument with the
					' primary-index search on. A NAZIV entry makes no lookup here, so eItemArtical
					' stays Nothing and the Else branch runs.
					If e.Cell.Column.Key = "CODE" Then
						lID = 0
						lNAZIV = lAdresarName
						lBar_CODE = ""
						lBroj_kola = 0
						lTraziPrimarniIndex = True
						lKOL = 1

						eItemArtical = GetArtical(lID, lNAZIV, lBar_CODE, lBroj_kola, lTraziPrimarniIndex, lKOL)

					ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
						lBar_CODE = lAdresarName
						eItemArtical = GetArtical(0, "", lBar_CODE, 0, True, lTOTAL_KOL)
					End If

					If Not eItemArtical Is Nothing Then
						SetRow(eRow, eItemArtical, False, False, False, False, False, False, lTOTAL_KOL, False, False)
						Recalculate_Document_Data()
					Else
						' With no article found, edit mode is left. Only a barcode reopens the
						' article list with the scanned text, since CellChange already handles
						' typing in NAZIV and CODE.
						grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
						If e.Cell.Column.Key = "ART_BAR_KOD" Then
							OpenArticalList(True, 3, lAdresarName, 5)
						End If
					End If
					e.Cell.Row.PerformAutoSize()
				Else

					Dim eArticlex As BASE_IMPUT
					Dim eValueListSender As IValueList
					eValueListSender = e.Cell.Column.ValueList
					' An index of -1 leaves the handler before any SetRow or recalculation. An
					' item whose ID is 0 leaves eItemArtical as Nothing, and SetRow is still
					' called with Nothing.
					If eValueListSender.SelectedItemIndex > -1 Then
						eArticlex = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
						lMainTableID = eArticlex.ID
						If lMainTableID <> 0 Then
							eItemArtical = New FIN_Artical(lMainTableID)
						End If
					ElseIf eValueListSender.SelectedItemIndex = -1 Then
						Exit Sub
					End If
					eValueListSender = Nothing

					SetRow(eRow, eItemArtical, False, False, False, False, False, False, 1, False, False)
					Recalculate_Document_Data()

					e.Cell.Row.PerformAutoSize()

					If eItemArtical Is Nothing Then
						' BeginInvoke delays EnterEditModeOnAddRow until this event has finished,
						' so the grid is not put back into edit mode while it is still inside
						' AfterCellUpdate.
						grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
					End If
				End If

			ElseIf e.Cell.Column.Key = "OPIS" Then
				e.Cell.Row.PerformAutoSize()
			ElseIf e.Cell.Column.Key = "ORDER" Then
				' ORDER values decide the row's sort position, so the row is moved right after the
				' edit.
				e.Cell.Row.RefreshSortPosition()
			End If
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	''' <summary>
	''' Runs on every keystroke, only in free-text mode. Typing in NAZIV, or in CODE when
	''' ARTICAL_SIFRA_SEARCH_INDEX is 0, empties the cell and opens the article list with the typed
	''' text. Mode 2 is used for the name and mode 1 for the code.
	''' </summary>
	Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = False Then Exit Sub
            If IsBussy Then Exit Sub
            If e.Cell.IsFilterRowCell Then Exit Sub
            If e.Cell.Column.Key = "NAZIV" Then
                If e.Cell.IsInEditMode Then
                    Dim lNazivArtikla As String
                    lNazivArtikla = e.Cell.Text
                    ' The typed text is kept in a local before the cell is emptied, so it survives
                    ' for the list search without being left in the grid.
                    e.Cell.Value = ""
                    OpenArticalList(True, 2, lNazivArtikla, 5)
                End If
            ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                'OBAVEZNO
                'kreni da tipkas a model se sam otvori
                If e.Cell.IsInEditMode Then
                    Dim lBar_CODE As String
                    lBar_CODE = e.Cell.Text
                    'prvo postavi text na prazno
                    e.Cell.Value = ""
                    'a onda pozivaj LISTU
                    OpenArticalList(True, 1, lBar_CODE, 5)
                End If
			End If
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	Private Sub grdStavke_CellDataError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
		Try
			' Invalid input keeps the user in the cell, so a bad value is not committed.
			e.StayInEditMode = True
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.ClickCellButton
		Try

			If e.Cell.Column.Key = "DELETE" Then
                ' The row is flagged through DELETED, not removed, and the totals are
                ' recalculated. UpdateData then commits the pending grid edits to the data source.
                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()
				Me.grdStavke.Focus()
				Me.grdStavke.UpdateData()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdStavke.ActiveRow IsNot Nothing Then
                    ' The detail view gets the active row's ARTIKAL_ID together with the
                    ' document's SKLADISTE_ID.
                    Dim artID As Integer = GetValue(grdStavke.ActiveRow, "ARTIKAL_ID")
                    ShowArticalDetail(artID, m_DODUMENT.SKLADISTE_ID)
                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
#End Region
#Region "LAYOUT"
	Private Sub grdStavke_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout
		Try
			' All column setup for the item grid happens in SetDataGridAppearence_STAVKE.
			SetDataGridAppearence_STAVKE()
		Catch ex As Exception
			SHOW_EXCEPTION_MESSAGE(ex.Message)
		End Try
	End Sub
	Private Sub grdStavke_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStavke.AfterRowActivate
        Try
            ' The label shows a 1-based position. Any exception here, such as one raised with no
            ' active row, is swallowed without a message.
            Me.lblStavka.Text = "Stavka: " + (grdStavke.ActiveRow.Index + 1).ToString

        Catch ex As Exception
        End Try
    End Sub
#End Region

#End Region
End Class
