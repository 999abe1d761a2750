' Runs the document's item grid: putting the form into edit mode, pricing each grid row and
' summing the document totals. Grid events (list close-up, cell update, per-keystroke change, cell
' buttons) turn article choices or edited numbers into calls to SetRow, which fills and prices one
' row, and then to Recalculate_Document_Data, which totals the rows not flagged DELETED. IsBussy
' is shared state: SetRow raises it while it writes cells, so the AfterCellUpdate and
' AfterCellListCloseUp handlers return early instead of re-entering SetRow. Deleting a row only
' sets its DELETED flag, and the totals loop then skips that row.
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.HELPER_grid

Partial Public Class frm_RM_IZDATNICA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the grid into edit mode and swaps Edit/Close for Save/Cancel. The bill, SN, cost-place
    ''' and machine pickers, plus date and description editing, are enabled when
    ''' My.Settings.RM_ALLOW_EDIT is set or m_mode is 3. The warehouse picker appears only when
    ''' m_mode is 3.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

        Me.CancelToolStripMenuItem.Enabled = True
        Me.SplitContainer1.Size = Me.panMain.Size
        Me.pan4.Visible = False


        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False


        If My.Settings.RM_ALLOW_EDIT Or m_mode = 3 Then
            Me.btnBillList.Visible = True
            Me.btnSNList.Visible = True
            Me.btnListMjestoTroska.Visible = True
            Me.btnListStrojevi.Visible = True
            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, True)
            SET_GUI_TEXTBOX(Me.txtDescription, True, False, False)
            ' With the picker buttons shown, each label shrinks by a button width plus 5 pixels so
            ' label and button fit in the width of the reference label.
            Me.lblBill.Width = Me.lblDateCreated.Width - Me.btnListaSkladista.Width - 5
            Me.lblSN.Width = Me.lblDateCreated.Width - Me.btnListaSkladista.Width - 5
            Me.lblMjestoTroska.Width = Me.lblDocLabel.Width - Me.btnListMjestoTroska.Width - 5
            Me.lblStroj.Width = Me.lblDocLabel.Width - Me.btnListMjestoTroska.Width - 5

        Else
            Me.btnBillList.Visible = False
            Me.btnSNList.Visible = False
            Me.btnListMjestoTroska.Visible = False
            Me.btnListStrojevi.Visible = False
            SET_GUI_FORM_CALENDAR_COMBO(Me.dtDateDocument, False)
            SET_GUI_TEXTBOX(Me.txtDescription, True, , False)
            Me.lblBill.Width = Me.lblDateCreated.Width
            Me.lblSN.Width = Me.lblDateCreated.Width
            Me.lblMjestoTroska.Width = Me.lblDocLabel.Width

        End If

        If m_mode = 3 Then
            Me.btnListaSkladista.Visible = True
            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width - Me.btnListaSkladista.Width - 5
        Else
            Me.btnListaSkladista.Visible = False
            Me.lblSKLADISTA.Width = Me.lblDocLabel.Width
        End If
    End Sub


    ''' <summary>
    ''' Recomputes dTotal and dPDV from the underlying rows, not from what the grid displays.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try

            ' Commits any pending cell edit to m_ds_Stavke first, so a value still being typed is
            ' included in the sums.
            grdStavke.UpdateData()

            Dim i As Integer
            Me.dTotal = 0
            Me.dPDV = 0
            For i = 0 To Me.m_ds_Stavke.Rows.Count - 1
                ' Rows soft-deleted through the DELETE button stay in the table but are skipped
                ' here.
                If Not GetValue(Me.m_ds_Stavke.Rows(i), "DELETED") Then
                    Me.dTotal += GetValue(Me.m_ds_Stavke.Rows(i), "TOTAL")
                    ' Tax is derived per row from its net TOTAL, e.g. TOTAL 200 at PDV 25 adds 50
                    ' to dPDV.
                    Me.dPDV += (GetValue(Me.m_ds_Stavke.Rows(i), "TOTAL") * GetValue(Me.m_ds_Stavke.Rows(i), "PDV")) / 100
                End If
            Next

            ' Rounding happens once on the sums, not per row, so per-row fractions add up before
            ' rounding.
            Me.dTotal = Math.Round(Me.dTotal, 2)
            Me.dPDV = Math.Round(Me.dPDV, 2)

            ' The caption counts rows the grid's filter lets through, independent of the DELETED
            ' flag used for the totals.
            Me.grdStavke.Text = "Broj stavki u listi: " & Me.grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' With an article, loads its fields into the row and resets QUANTITY to dCount and RABAT to 0.
    ''' With Nothing, keeps the existing cells and only recomputes the derived prices. Example:
    ''' PRICE_JED_PRODAJNI 100, RABAT 10, PRICE_ZAV 5, QUANTITY 3 gives PRICE_RABAT 90, PRICE_TOT
    ''' 95, TOTAL 285.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical _
                      , ByVal bMarza As Boolean, ByVal bProdajna As Boolean, Optional ByVal dCount As Double = 1)
        Try
            ' Every cell write below raises AfterCellUpdate; this flag makes those handlers return
            ' at once.
            IsBussy = True
            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV

                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                oRow.Cells("KPD").Value = oArticle.ART_SIFRA_KPD
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                ' A blank article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If


                ' Articles flagged for additional data prompt a modal editor prefilled with the
                ' current OPIS; on cancel the OPIS is kept.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim fHelp As New frm_HELP_EditTxt_ORIG(oRow.Cells("OPIS").Value, True, "Unesite dodatni opis za artikal!", 500, , True)
                    If fHelp.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = fHelp.CHOSED_VALUE.Trim
                    End If
                    fHelp.Dispose()
                End If


                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA

            End If

            ' Blank cells are defaulted before the arithmetic below: QUANTITY to 1, the others to
            ' 0.
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0

            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - oRow.Cells("RABAT").Value / 100)
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value

            ' Only when the selling price itself was edited is MPC rebuilt from it, e.g. 100 at
            ' PDV 25 becomes 125. Otherwise MPC keeps the article's value or the row's earlier
            ' value.
            If bProdajna Then  'od prodajne cijene na PDV, po formuli  CIJENA* (1 + PDV / 100)
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + oRow.Cells("PDV").Value / 100)
            End If

            ' RED is numbered once, from the grid's row count, and is not renumbered later.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = Me.grdStavke.Rows.Count

            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
            ' TOTAL_MPC multiplies MPC by quantity without applying RABAT or PRICE_ZAV.
            oRow.Cells("TOTAL_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value * oRow.Cells("QUANTITY").Value

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        ' Cleared outside the Try, so the flag drops even after a caught exception.
        Me.IsBussy = False

    End Sub


    ''' <summary>
    ''' Builds an empty schema for dependent-cost rows. DELETED defaults to False so that new rows
    ''' count as live.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim oReturnDT As New DataTable()
        oReturnDT.Columns.Add("ID", GetType(Integer))
        oReturnDT.Columns.Add("NAZIV", GetType(String))
        oReturnDT.Columns.Add("OPIS", GetType(String))
        oReturnDT.Columns.Add("PRICE", GetType(Double))
        oReturnDT.Columns.Add("DELETED", GetType(Boolean))
        oReturnDT.Columns.Add("DELETE", GetType(String))

        oReturnDT.Columns("DELETED").DefaultValue = False

        Return oReturnDT

    End Function

    ''' <summary>
    ''' Runs when a dropdown closes. A picked item with nonzero ID loads that article for the
    ''' document's warehouse. ID 0 leaves the article Nothing, so SetRow only reprices. Free typed
    ''' text goes into OPIS without any recalculation.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp

        ' Ignored while SetRow is writing cells, since it changes cells that may carry value
        ' lists.
        If Me.IsBussy Then Return
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
        Dim nID As Integer


        Dim oNewArticle As FIN_Artical = Nothing
        Dim nIndex As Integer

        With e.Cell.Column.ValueList
            If .SelectedItemIndex > -1 Then  'its list selection

                Dim MyDataItem As BASE_IMPUT = CType(.GetValue(e.Cell.Text, nIndex), BASE_IMPUT)
                If MyDataItem Is Nothing Then Return
                nID = MyDataItem.ID

                If nID <> 0 Then
                    oNewArticle = New FIN_Artical(nID, Me.m_DODUMENT.SKLADISTE_ID)
                End If

            ElseIf .SelectedItemIndex = -1 Then  'its custom user value (opis)
                oRow.Cells("OPIS").Value = e.Cell.Text
                Return
            End If
        End With


        SetRow(oRow, oNewArticle, False, False)
        Recalculate_Document_Data()
        Me.grdStavke.Focus()

    End Sub

    ''' <summary>
    ''' Dispatches on the edited column. Price-relevant columns reprice the row and then the totals;
    ''' NAZIV, CODE and barcode resolve an article; OPIS and ORDER only adjust the display.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(ByVal sender As Object, _
         ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate

        Try
            If Me.IsBussy Then Return

            ' A numeric entry reprices the row only when it already has an article. An emptied
            ' cell is set to 0 and repriced whether or not an article is present.
            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And (Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is System.DBNull.Value) Then
                        SetRow(e.Cell.Row, Nothing, False, False, 1)
                    End If
                    Recalculate_Document_Data()
                ElseIf e.Cell.Text = "" Then
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, False, False, 1)
                    Recalculate_Document_Data()
                End If


            ElseIf e.Cell.Column.Key = "MARZA" Then
                If IsNumeric(e.Cell.Text) Then
                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And (Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is System.DBNull.Value) Then
                        SetRow(e.Cell.Row, Nothing, True, False, 1)
                    End If
                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
                If IsNumeric(e.Cell.Text) Then

                    If Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is Nothing And (Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is System.DBNull.Value) Then
                        SetRow(e.Cell.Row, Nothing, False, True, 1)
                    End If
                    Recalculate_Document_Data()
                End If


            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then

                Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim nID As Integer
                Dim oNewArticle As FIN_Artical = Nothing
                Dim nDefaultQuantity As Double = 1

                ' With the value list disabled, CODE and barcode are looked up directly for the
                ' document's warehouse. NAZIV leaves the article Nothing on this path, because
                ' typing in NAZIV is handled by grdStavke_CellChange.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim sEnteredValue As String = e.Cell.Value
                    If e.Cell.Column.Key = "CODE" Then
                        oNewArticle = GetArtical(0, sEnteredValue, "", m_DODUMENT.SKLADISTE_ID, True, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        oNewArticle = GetArtical(0, "", sEnteredValue, m_DODUMENT.SKLADISTE_ID, True, nDefaultQuantity)
                    End If


                    If oNewArticle IsNot Nothing Then
                        SetRow(oRow, oNewArticle, False, False, nDefaultQuantity)
                        Recalculate_Document_Data()
                    Else
                        ' On a failed lookup, edit mode is left before anything else. A barcode
                        ' miss then opens the article list searched by barcode with the entered
                        ' text.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, mod_Const.FieldSearchArtiklList.ART_BAR_KOD, sEnteredValue, 5)
                        End If
                    End If


                Else

                    With e.Cell.Column.ValueList
                        ' In value-list mode the article comes from the selected list item. Free
                        ' text returns without touching the row.
                        If .SelectedItemIndex > -1 Then  'its list selection

                            Dim MyDataItem As BASE_IMPUT = _
                                DirectCast(e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex), BASE_IMPUT)

                            nID = MyDataItem.ID

                            If nID <> 0 Then
                                oNewArticle = New FIN_Artical(nID, Me.m_DODUMENT.SKLADISTE_ID)
                            End If

                        ElseIf .SelectedItemIndex = -1 Then  'its custom user value (opis)
                            Return
                        End If
                    End With


                    SetRow(oRow, oNewArticle, False, False)
                    Recalculate_Document_Data()
                    e.Cell.Row.PerformAutoSize()

                End If


                ' When no article was resolved, edit mode on the add row is re-entered through
                ' BeginInvoke, so it runs after this event has finished.
                If oNewArticle Is Nothing Then
                    Me.grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()

            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Editing ORDER moves the row to its new place in the current sort.
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Fires on each keystroke and acts only when the value list is disabled. The first typed
    ''' characters in NAZIV, or in CODE when ARTICAL_SIFRA_SEARCH_INDEX is 0, are moved out of the
    ''' cell into the article search list.
    ''' </summary>
    Private Sub grdStavke_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) _
            Handles grdStavke.CellChange

        Try

            If mod_Global.G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then

                If Me.IsBussy Then Return

                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then

                        Dim sEnteredValue As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, FieldSearchArtiklList.NAZIV, sEnteredValue, 5)

                    End If

                ElseIf e.Cell.Column.Key = "CODE" And mod_Global.G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then

                        Dim sEnteredValue As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, FieldSearchArtiklList.CODE, sEnteredValue, 5)
                    End If

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Invalid input keeps the cell in edit mode so the user can correct it.
    ''' </summary>
    Private Sub grdStavke_CellDataError(ByVal sender As Object, _
                                ByVal e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError

        Try
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub


    Private Sub grdStavke_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) _
            Handles grdStavke.ClickCellButton


        Try
            ' Delete is a soft delete: the row stays, and its flag removes it from the totals.
            If e.Cell.Column.Key = "DELETE" Then

                e.Cell.Row.Cells("DELETED").Value = True
                Recalculate_Document_Data()

                Me.grdStavke.UpdateData()


            ElseIf e.Cell.Column.Key = "NORM_ID" Then
                ' The normative and article detail buttons read the grid's active row rather than
                ' the clicked cell's row.
                Dim nNorm As Integer = GetValue(grdStavke.ActiveRow, "NORM_ID")
                ShowNormativDetail(nNorm)

            ElseIf e.Cell.Column.Key = "NAZIV" Then

                If Not Me.grdStavke.ActiveRow Is Nothing Then

                    Dim nArticalID As Integer = GetValue(Me.grdStavke.ActiveRow, "ARTIKAL_ID")
                    ShowArticalDetail(nArticalID, Me.m_DODUMENT.SKLADISTE_ID)

                End If

            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Appearance is reapplied each time the grid builds its layout, for example after its data
    ''' source is bound.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(ByVal sender As Object, _
            ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdStavke.InitializeLayout

        Try


            SetDataGridAppearence_STAVKE()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
