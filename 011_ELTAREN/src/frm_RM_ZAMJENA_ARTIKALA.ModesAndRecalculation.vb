' Keeps a stock document's line grid, its extra-cost table and the document object in step while
' the form switches between new, edit and read-only states. SetMode binds the grid once to a
' filtered view of m_ds_Stavke, creates a fresh document in mode 3 (modes 1 and 2 expect
' m_DODUMENT and the grid data to be set already), sets up the GUI and recalculates totals. Grid
' events load articles into rows through SetRow and then call Recalculate_Document_Data, with the
' shared IsBussy flag stopping SetRow's own cell writes from re-entering the handlers. SetData and
' ValidateFields read the resulting state before a save.
Imports DRATATO

Partial Public Class frm_RM_ZAMJENA_ARTIKALA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums PRICE over live rows of the extra-cost table and PRICE_ZAV times QUANTITY over live
    ''' grid rows, then compares both sums rounded to 2 decimals. For example, costs of 12 and 3
    ''' give 15, and lines with PRICE_ZAV 2.5 × 4 and 1 × 5 also give 15, so the result is True.
    ''' With no cost table the expected sum is 0. Any exception returns False.
    ''' </summary>
    Function IS_ZvisniTrosak_Redistributed() As Boolean
        Try
            Dim i As Integer
            Dim dSUM_ZvisniTrosak As Double = 0
            If m_ds_ZavisniTroskovi IsNot Nothing Then
                For i = 0 To m_ds_ZavisniTroskovi.Rows.Count - 1
                    If Not GetValue(m_ds_ZavisniTroskovi.Rows(i), "DELETED") Then
                        dSUM_ZvisniTrosak += GetValue(m_ds_ZavisniTroskovi.Rows(i), "PRICE")
                    End If
                Next
            End If
            Dim dSUM_ZvisniTrosak_CALC As Double = 0
            Dim dDocumentTotal As Double = 0
            For i = 0 To grdStavke.Rows.Count - 1
                If Not mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then
                    dSUM_ZvisniTrosak_CALC += (mod_Global.GetValue(Me.grdStavke.Rows(i), "PRICE_ZAV") * mod_Global.GetValue(Me.grdStavke.Rows(i), "QUANTITY"))
                    ' Unlike SetDocumentTotalPrice, this reads the cell values directly rather
                    ' than through GetValue.
                    dDocumentTotal += (Me.grdStavke.Rows(i).Cells("PRICE_TOT").Value * Me.grdStavke.Rows(i).Cells("QUANTITY").Value)
                End If
            Next
            ' A side effect of the check: the document price is overwritten with the unrounded
            ' line total.
            m_DODUMENT.PRICE = dDocumentTotal
            If Math.Round(dSUM_ZvisniTrosak_CALC, 2) = Math.Round(dSUM_ZvisniTrosak, 2) Then
                IS_ZvisniTrosak_Redistributed = True
            Else
                IS_ZvisniTrosak_Redistributed = False
            End If
        Catch ex As Exception
            IS_ZvisniTrosak_Redistributed = False
        End Try
    End Function
    ''' <summary>
    ''' Stamps the current user and time as creator, copies the header controls, and recomputes
    ''' PRICE, so it should follow ValidateFields and run before the document is saved.
    ''' </summary>
    Public Sub SetData()
        Try



            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = dtDateDocument.Value
            m_DODUMENT.DESCRIPTION = txtDescription.Text


            ' The table references themselves are handed over, so later grid edits show through in
            ' the document.
            m_DODUMENT.dtImputStavke = m_ds_Stavke

            m_DODUMENT.dtImputZavisniTroskovi = m_ds_ZavisniTroskovi
            Me.SetDocumentTotalPrice()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Document price is PRICE_TOT times QUANTITY over live rows, unrounded; a blank price or
    ''' quantity counts as 0.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try
            Dim i As Integer
            Dim dDocumentTotal As Double = 0
            For i = 0 To grdStavke.Rows.Count - 1
                If Not mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then
                    dDocumentTotal += (GetValue(Me.grdStavke.Rows(i), "PRICE_TOT") * GetValue(Me.grdStavke.Rows(i), "QUANTITY"))
                End If
            Next
            m_DODUMENT.PRICE = dDocumentTotal
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure is reported. A locked document fails
    ''' without any message because sMessage stays empty.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bValidate As Boolean = True
            Dim sMessage As String = ""
            If mod_Functions.IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                bValidate = False
            ElseIf (grdStavke.Rows.Count < 2) Then
                sMessage = "Dokument treba imati barem dvije stavke!"
                grdStavke.Focus()
                bValidate = False
            ElseIf (Mod_Main.Check_DBNULL(dtDateDocument.Value) Is Nothing) Then
                sMessage = "Unesite datum dokumenta!"
                dtDateDocument.Focus()
                bValidate = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                sMessage = "Unesite skladište!"
                btnListaSkladista.Focus()
                bValidate = False
            Else
                Dim j As Integer
                For j = 0 To grdStavke.Rows.Count - 1
                    ' Stops at the first row whose OPIS is over 1000 characters, selects that cell
                    ' and reports, for example, "1203 / 1000". A row with no OPIS value makes
                    ' ToString throw, and the catch then returns False.
                    If grdStavke.Rows(j).Cells("OPIS").Value.ToString().Length > 1000 Then
                        sMessage = "Opis stavke prešao maksimalni broj karaktera!"

                        sMessage += ControlChars.NewLine + grdStavke.Rows(j).Cells("OPIS").Value.ToString().Length.ToString() + " / 1000"

                        grdStavke.Rows(j).Cells("OPIS").Selected = True

                        bValidate = False
                        Exit For
                    End If
                Next
            End If
            ' A message box appears only when a failure set text.
            If bValidate = False And sMessage <> "" Then
                MessageBox.Show(sMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                SendKeys.Send("{ENTER}")
            End If
            Return bValidate
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function

    Public Sub ClearControls()
        dtDateDocument.Value = Now
    End Sub
    ''' <summary>
    ''' m_mode is stored before anything else because SetGUI_EditMode reads it.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try
            ' The data source is built only on first use, while the grid has no columns. The view
            ' hides rows flagged DELETED, so deleted lines stay in the table but leave the grid.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = mod_RM_FUNCTIONS.CreateStavke_DataSource()
                Dim oDvStavke As New DataView(m_ds_Stavke)
                oDvStavke.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = oDvStavke
            End If
            ' Mode 3 starts a new document with DOCUMENT_ID 11 and empties the lines. An existing
            ' cost table is kept, so its entries survive.
            If mode = 3 Then
                Me.LoadProductsValueList()
                Me.ClearControls()
                m_DODUMENT = New RM_Document()
                m_DODUMENT.DOCUMENT_ID = 11

                If m_ds_ZavisniTroskovi Is Nothing Then m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                lblTitle.Text = "Unos dokumenta zamjena artikala"
                m_ds_Stavke.Rows.Clear()
                Me.SetGUI_EditMode()
            ElseIf mode = 1 Then
                Me.SetGUI_EditMode()
            ElseIf mode = 2 Then
                Me.SetGUI_ReadOnlyMode()
            End If
            ' Appearance and totals are refreshed for every mode value, including values that
            ' change no GUI state.
            Me.SetDataGridAppearence_STAVKE()
            Me.Recalculate_Document_Data()
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shrinks the split container by pan4's width plus 5 px so the side panel fits. The picker
    ''' buttons are hidden and their labels widened to fill the freed space.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        btnListaSkladista.Visible = False
        btnBillList.Visible = False
        btnSNList.Visible = False
        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        lblSKLADISTA.Width = lblDocLabel.Width
        lblBill.Width = lblDateCreated.Width
        lblSN.Width = lblDateCreated.Width
    End Sub
    ''' <summary>
    ''' The split container takes the whole main panel and the side panel is hidden. The save and
    ''' cancel buttons replace edit and close.
    ''' </summary>
    Public Sub SetGUI_EditMode()
        grdStavke.PerformAction(CType(39, Infragistics.Win.UltraWinGrid.UltraGridAction))
        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        ' The date and the bill and serial-number pickers become editable only when the setting
        ' allows it or the document is new. The description box is enabled in both branches.
        If My.Settings.RM_ALLOW_EDIT Or m_mode = 3 Then
            btnBillList.Visible = True
            btnSNList.Visible = True
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            ' Labels are narrowed by a button width plus 5 px so the picker button beside them
            ' fits.
            lblBill.Width = lblDateCreated.Width - btnListaSkladista.Width - 5
            lblSN.Width = lblDateCreated.Width - btnListaSkladista.Width - 5
        Else
            btnBillList.Visible = False
            btnSNList.Visible = False
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)
            lblBill.Width = lblDateCreated.Width
            lblSN.Width = lblDateCreated.Width
        End If
        ' The warehouse can be picked only for a new document.
        If m_mode = 3 Then
            btnListaSkladista.Visible = True
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False
            lblSKLADISTA.Width = lblDocLabel.Width
        End If
    End Sub
    '=============================================================================
    Public Sub Recalculate_Document_Data()
        Try
            ' Commits any pending cell edit to the table first, so a value still being typed is
            ' included in the sums.
            grdStavke.UpdateData()
            dTotal = 0
            dPDV = 0
            Dim i As Integer

            ' Walks the table rather than the grid, so DELETED rows have to be skipped here. Tax
            ' per row is TOTAL × PDV / 100; for example, TOTAL 200 at PDV 17 gives 34.
            For i = 0 To m_ds_Stavke.Rows.Count - 1
                If Not GetValue(m_ds_Stavke.Rows(i), "DELETED") Then
                    dTotal += GetValue(m_ds_Stavke.Rows(i), "TOTAL")
                    dPDV += (GetValue(m_ds_Stavke.Rows(i), "TOTAL") * GetValue(m_ds_Stavke.Rows(i), "PDV")) / 100
                End If
            Next

            ' Rounding happens once on the sums, not per row.
            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)


            ' The caption shows how many rows are visible after filtering.
            grdStavke.Text = "Broj stavki u listi: " + grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString()

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    '========================================================
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, ByVal bMarza As Boolean, ByVal bProdajna As Boolean, Optional ByVal dCount As Double = 1)

        Try
            IsBussy = True
            ' With an article, the row is refilled from the catalogue, with quantity reset to
            ' dCount and discount reset to 0. With Nothing, only the derived prices below are
            ' recomputed from the row's current values.
            If (oArticle IsNot Nothing) Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                oRow.Cells("QUANTITY").Value = dCount
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                ' An article with a blank description falls back to its name.
                If oArticle.OPIS.Trim() = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE

                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA
            End If

            ' Blank inputs get defaults (quantity 1, others 0) so the arithmetic below does not
            ' meet empty cells.
            If (oRow.Cells("RABAT").Text = "") Then
                oRow.Cells("RABAT").Value = 0
            End If

            If (oRow.Cells("MARZA").Text = "") Then
                oRow.Cells("MARZA").Value = 0
            End If

            If (oRow.Cells("QUANTITY").Text = "") Then
                oRow.Cells("QUANTITY").Value = 1
            End If
            If (oRow.Cells("PRICE").Text = "") Then
                oRow.Cells("PRICE").Value = 0
            End If
            If (oRow.Cells("PRICE_ZAV").Text = "") Then
                oRow.Cells("PRICE_ZAV").Value = 0
            End If


            ' Example: unit price 50 with RABAT 10 gives 45; adding PRICE_ZAV 2 gives PRICE_TOT
            ' 47; QUANTITY 3 then makes TOTAL 141.
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value

            ' Only a direct unit-price edit recomputes the price with tax; for example, 50 at PDV
            ' 17 becomes 58.5.
            If (bProdajna) Then
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + (oRow.Cells("PDV").Value / 100))
            End If

            ' A row without an order number gets the current grid row count.
            If (oRow.Cells("RED").Text() = "") Then
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            oRow.Cells("TOTAL").Value = (oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value)

        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Placed after the Try so the flag is cleared even when an exception was shown.
        IsBussy = False
    End Sub
    '=========================================================
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim dtDataSource As New DataTable()
        Dim col As DataColumn


        col = New DataColumn("ID", GetType(System.Int32))
        dtDataSource.Columns.Add(col)
        col = New DataColumn("NAZIV", GetType(System.String))
        dtDataSource.Columns.Add(col)
        col = New DataColumn("OPIS", GetType(System.String))
        dtDataSource.Columns.Add(col)
        col = New DataColumn("PRICE", GetType(System.Double))
        dtDataSource.Columns.Add(col)

        col = New DataColumn("DELETED", GetType(System.Boolean))
        dtDataSource.Columns.Add(col)
        col = New DataColumn("DELETE", GetType(System.String))
        dtDataSource.Columns.Add(col)

        ' New rows default to not deleted, so they count as live in the sums.
        dtDataSource.Columns("DELETED").DefaultValue = False

        Return dtDataSource
    End Function
    '=======================================================================================
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Exit Sub
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row()
        Dim iArticalID As Integer
        Dim oArtical As FIN_Artical = Nothing
        Dim iIndex As Integer

        Dim add As Infragistics.Win.IValueList = e.Cell.Column.ValueList
        If add.SelectedItemIndex > -1 Then
            Dim oItem As BASE_IMPUT = add.GetValue(e.Cell.Text, iIndex)
            ' A selection that resolves to no item leaves the row untouched.
            If oItem Is Nothing Then Exit Sub
            iArticalID = oItem.ID
            ' An item id of 0 leaves oArtical as Nothing, so SetRow only recomputes the existing
            ' row.
            If (iArticalID <> 0) Then
                oArtical = New FIN_Artical(iArticalID, m_DODUMENT.SKLADISTE_ID)
            End If
        ElseIf add.SelectedItemIndex = -1 Then
            oRow.Cells("OPIS").Value = e.Cell.Text
            Exit Sub
        End If

        SetRow(oRow, oArtical, False, False, 1)


        Recalculate_Document_Data()
        grdStavke.Focus()

    End Sub
    ''' <summary>
    ''' Dispatches on the edited column. Numeric edits recompute the row only when it already holds
    ''' an article, but totals are always recalculated.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try


            If IsBussy Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then
                    If (e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing) And (e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value) Then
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
                    If (e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing) And (e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value) Then
                        SetRow(e.Cell.Row, Nothing, True, False, 1)
                    End If
                    Recalculate_Document_Data()
                End If
            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then
                If IsNumeric(e.Cell.Text) Then
                    If (e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing) And (e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value) Then
                        SetRow(e.Cell.Row, Nothing, False, True, 1)
                    End If
                    Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row()
                Dim iArticalID As Integer
                Dim oArtical As FIN_Artical = Nothing

                ' The setting chooses between a text lookup by code or barcode and a value-list
                ' selection.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                    Dim sText As String = e.Cell.Value
                    Dim dCount As Double = 1

                    ' Under this setting a NAZIV edit does no lookup, so oArtical stays Nothing.
                    If e.Cell.Column.Key = "CODE" Then
                        oArtical = GetArtical(0, sText, "", m_DODUMENT.SKLADISTE_ID, True, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        oArtical = GetArtical(0, "", sText, m_DODUMENT.SKLADISTE_ID, True, dCount)
                    End If


                    If (oArtical IsNot Nothing) Then
                        SetRow(oRow, oArtical, False, False, dCount)
                        Recalculate_Document_Data()
                    Else
                        ' If nothing matches, the cell leaves edit mode. A barcode miss also opens
                        ' the article list prefilled with the scanned text.
                        grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode, False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then
                            OpenArticalList(True, 3, sText, 5)
                        End If
                    End If
                Else

                    Dim add As Infragistics.Win.IValueList = e.Cell.Column.ValueList
                    If add.SelectedItemIndex > -1 Then
                        Dim oItem As BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        iArticalID = oItem.ID

                        If (iArticalID <> 0) Then
                            oArtical = New FIN_Artical(iArticalID, m_DODUMENT.SKLADISTE_ID)
                        End If
                    ElseIf add.SelectedItemIndex = -1 Then
                        Exit Sub
                    End If

                    SetRow(oRow, oArtical, False, False, 1)

                    Recalculate_Document_Data()
                    e.Cell.Row.PerformAutoSize()
                End If

                If (oArtical Is Nothing) Then
                    ' Runs EnterEditModeOnAddRow after this event finishes, and only when no
                    ' article was resolved.
                    grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If

            ElseIf e.Cell.Column.Key = "OPIS" Then
                ' Row height follows the edited description.
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Changing the order value moves the row to its new sort position.
                e.Cell.Row.RefreshSortPosition()
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Under the no-value-list setting, each change while typing in NAZIV (or in CODE when the
    ''' search index is 0) clears the cell and opens the article list with the typed text.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then
                If IsBussy Then Exit Sub
                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim sArtName As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, sArtName, 5)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim sSifra As String = e.Cell.Text
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, sSifra, 5)
                    End If
                End If
            End If
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Invalid input keeps the user in the cell instead of committing it.
    ''' </summary>
    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
End Class
