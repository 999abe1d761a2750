' Keeps an inventory list document and its item grid in step. SetMode puts the form into add, edit
' or read-only mode. For add and read-only it builds a fresh item table, wraps it in a view
' filtered on DELETED=FALSE and binds that view to grdItems, then switches the buttons and
' editors. Items enter through the article picker event or through grid cell edits, and both paths
' go through SetRow. SetRow fills the article cells and recomputes the amounts, raising IsBussy so
' its own writes do not re-run the update handler. Deleting only flags a row, so it leaves the
' view but stays in m_ds_Stavke, which SetData hands to the document.
Imports Infragistics.Win
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Globals_ENUMS
Partial Public Class frm_RM_INVENTURA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by SetMode before anything else, so SetGUI_EditMode can tell a new document from an
    ''' edited one.
    ''' </summary>
    Dim m_mode As Integer
    ''' <summary>
    ''' Re-entry guard. It is raised while SetRow writes cells, so grdStavke_CellUpdate ignores the
    ''' AfterCellUpdate events those writes cause.
    ''' </summary>
    Dim IsBussy As Boolean
    Dim m_DODUMENT As RM_Inventura
    ''' <summary>
    ''' Holds every item row, including soft-deleted ones. The grid only sees them through m_dv.
    ''' </summary>
    Dim m_ds_Stavke As DataTable
    ''' <summary>
    ''' Filtered view bound to grdItems. Rows flagged DELETED drop out of it once the grid commits
    ''' the change.
    ''' </summary>
    Dim m_dv As DataView

    ''' <summary>
    ''' Splits a dependent-cost total over the non-deleted rows in proportion to each row's
    ''' discounted sale value (unit price × (1 − RABAT/100) × QUANTITY). Each share is rounded to
    ''' two decimals. The last grid row gets the total minus what was already handed out, so
    ''' rounding differences end up there. Example: row values 60 and 40 with a total of 10 give
    ''' 6.00 to the first row and the remaining 4 to the last. Errors are swallowed silently.
    ''' </summary>
    Public Sub RedistributeZvisniTrosak()
        Try
            Dim i As Integer
            Dim dUkupnoZavisni As Double = 0
            Dim dStavkaTotal As Double = 0
            Dim dStavka_Final_MPC As Double = 0
            Dim dStavka_Total_MPC As Double = 0
            Dim dRaspodjela_ZavisnogTroska As Double = 0
            For i = 0 To grdItems.Rows.Count - 1
                If Not GetValue(grdItems.Rows(i), "DELETED") Then
                    dStavkaTotal = dStavkaTotal + grdItems.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - grdItems.Rows(i).Cells("RABAT").Value / 100) * grdItems.Rows(i).Cells("QUANTITY").Value
                End If
            Next
            For i = 0 To grdItems.Rows.Count - 1
                If Not GetValue(grdItems.Rows(i), "DELETED") Then
                    If i = grdItems.Rows.Count - 1 Then
                        grdItems.Rows(i).Cells("TOTAL_ZAV").Value = dUkupnoZavisni - dRaspodjela_ZavisnogTroska
                        grdItems.Rows(i).Cells("PRICE_ZAV").Value = Math.Round((dUkupnoZavisni - dRaspodjela_ZavisnogTroska) / grdItems.Rows(i).Cells("QUANTITY").Value, 2)
                    Else
                        ' The row's value is rounded here, but the divisor dStavkaTotal from the
                        ' first pass is not rounded.
                        dStavka_Final_MPC = Math.Round(grdItems.Rows(i).Cells("PRICE_JED_PRODAJNI").Value * (1 - grdItems.Rows(i).Cells("RABAT").Value / 100) * grdItems.Rows(i).Cells("QUANTITY").Value, 2)
                        dStavka_Total_MPC = Math.Round((dStavka_Final_MPC / dStavkaTotal * dUkupnoZavisni), 2)
                        grdItems.Rows(i).Cells("TOTAL_ZAV").Value = dStavka_Total_MPC
                        dRaspodjela_ZavisnogTroska = dRaspodjela_ZavisnogTroska + dStavka_Total_MPC
                        ' The row's share is divided by its quantity to get a per-unit dependent
                        ' cost, rounded again to two decimals.
                        dStavka_Total_MPC = Math.Round(dStavka_Total_MPC / grdItems.Rows(i).Cells("QUANTITY").Value, 2)
                        grdItems.Rows(i).Cells("PRICE_ZAV").Value = dStavka_Total_MPC
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies the header controls and the whole item table into the document object before saving.
    ''' DATE_CREATED and USR_ID_CREATED are overwritten with the current time and the logged-in user
    ''' on every call.
    ''' </summary>
    Sub SetData()
        Try
            m_DODUMENT.NAME = txtNaziv.Text
            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now
            m_DODUMENT.DATE_DOCUMENT = CDate(dtDateDocument.Value)
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            ' The table is passed with its soft-deleted rows still in it. Only the DELETED flag
            ' separates them from live rows.
            m_DODUMENT.dtImputStavke = m_ds_Stavke
            m_DODUMENT.IS_PARTIAL = cbParcial.Checked
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure: items present, document
    ''' date set, warehouse chosen, then description length. It focuses the offending control, shows
    ''' one message and returns False. An exception also returns False.
    ''' </summary>
    Function ValidateFields() As Boolean
        Try
            Dim bValid As Boolean = True
            Dim sMsg As String = ""
            Dim i As Integer
            'PROVJERA STAVKE MEĐUSKLADIŠNICE
            If grdItems.Rows.Count = 0 Then
                sMsg = "Dokument treba imati barem jednu stavku!"
                grdItems.Focus()
                bValid = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                sMsg = "Unesite datum međuskladišnice!"
                dtDateDocument.Focus()
                bValid = False
            ElseIf m_DODUMENT.SKLADISTE_ID = Nothing Then
                sMsg = "Unesite izlazno skladište!"
                btnListaSkladista.Focus()
                bValid = False
            Else
                ' Stops at the first row whose OPIS is longer than 1000 characters. The message
                ' shows the actual length, for example "1250 / 1000".
                For i = 0 To grdItems.Rows.Count - 1
                    If grdItems.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                        sMsg = "Opis stavke prešao maksimalni broj karaktera!"
                        sMsg = sMsg & vbNewLine & grdItems.Rows(i).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                        grdItems.Rows(i).Cells("OPIS").Selected = True
                        bValid = False
                        Exit For
                    End If
                Next
            End If
            If Not bValid And sMsg <> "" Then
                MessageBox.Show(sMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return bValid
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return False
        End Try
    End Function
    Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTE.Text = ""
        lblDateCreated.Text = ""
        dtDateDocument.Value = Now
    End Sub
    ''' <summary>
    ''' Stores the mode first, then binds data only when needed. ADD creates a new document and an
    ''' empty table. EDIT keeps the current document and binding. READ_ONLY rebinds a freshly
    ''' created table. In every mode the grid appearance is reapplied after binding and the item
    ''' count is refreshed last.
    ''' </summary>
    Sub SetMode(mode As Integer)
        m_mode = mode
        Try
            If mode = ENUM_EDIT_MODES.ADD Then 'NOVI DOKUMENT
                ClearControls()
                m_DODUMENT = New RM_Inventura
                m_ds_Stavke = CreateIventuraStavke_DataSource()
                m_dv = New DataView(m_ds_Stavke)
                m_dv.RowFilter = "DELETED=FALSE"
                grdItems.DataSource = m_dv
                lblTitle.Text = "Unos inventurne liste"
                SetGUI_EditMode()
            ElseIf mode = ENUM_EDIT_MODES.EDIT Then
                SetGUI_EditMode()
            ElseIf mode = ENUM_EDIT_MODES.READ_ONLY Then
                m_ds_Stavke = CreateIventuraStavke_DataSource()
                m_dv = New DataView(m_ds_Stavke)
                m_dv.RowFilter = "DELETED=FALSE"
                grdItems.DataSource = m_dv
                SetGUI_ReadOnlyMode()
            End If
            SetDataGridAppearence_STAVKE()
            Recalculate_Document_Data()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False
        ' Shrinks the split container to leave room for pan4 plus a 5-pixel gap.
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True
        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListaSkladista.Visible = False
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        mod_GUI.SET_GUI_TEXTBOX(txtDescription, False, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtNaziv, False, False, False)
        lblParcial.Visible = True
        cbParcial.Visible = False
        ' Price recalculation is offered only when no shortage or surplus document exists yet and
        ' the user has warehouse administration rights.
        If m_DODUMENT.INV_MANJAK_ID > 0 Or m_DODUMENT.INV_VISAK_ID > 0 Or G_Korisnik_Logged.USR_CAN_ADMINISTRATE_WAREHOUSE = False Then
            btnRecalculate_PRICES.Visible = False
        Else
            btnRecalculate_PRICES.Visible = True
        End If
        lblSKLADISTE.Width = lblDocLabel.Width
    End Sub
    ''' <summary>
    ''' Commits any pending row edit before the controls change. The date combo stays disabled in
    ''' this mode too, because False is passed just as in read-only mode.
    ''' </summary>
    Sub SetGUI_EditMode()
        grdItems.PerformAction(UltraWinGrid.UltraGridAction.CommitRow)
        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnRecalculate_PRICES.Visible = False
        mod_GUI.SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        mod_GUI.SET_GUI_TEXTBOX(txtDescription, True, False, False)
        mod_GUI.SET_GUI_TEXTBOX(txtNaziv, True, False, False)

        ' The partial flag can only be chosen while creating a document. Afterwards it is shown as
        ' a label.
        If m_mode = ENUM_EDIT_MODES.ADD Then
            lblParcial.Visible = False
            cbParcial.Visible = True
        Else
            lblParcial.Visible = True
            cbParcial.Visible = False
        End If
        btnListaSkladista.Visible = False
        lblSKLADISTE.Width = lblDocLabel.Width
    End Sub
    ''' <summary>
    ''' Counts filtered-in, non-group-by rows, so soft-deleted rows and group header rows are not
    ''' counted.
    ''' </summary>
    Sub Recalculate_Document_Data()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' With an article, fills every article cell and sets the counted quantity to iCount. With
    ''' Nothing, keeps the existing cells and only recomputes the amounts. Example: PRICE_MPC 2.50,
    ''' QUANTITY_STVARNO 4 and a book quantity of 6 give IZNOS_MPC 10 and RAZLIKA −2.
    ''' </summary>
    Sub SetRow(ByVal oRow As UltraWinGrid.UltraGridRow, oArticle As FIN_Artical, iCount As Integer)
        Try
            IsBussy = True
            If oArticle IsNot Nothing Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("ART_PN").Value = oArticle.POVRATNA_NAKNADA
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("QUANTITY_KNJIGOVOTSTVO").Value = oArticle.ART_COUNT_ON_SKLADISTE
                oRow.Cells("QUANTITY_STVARNO").Value = iCount
                oRow.Cells("AG_NAME").Value = oArticle.GROUP
                oRow.Cells("ART_BAR_KOD").Value = oArticle.BAR_KOD
                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
                oRow.Cells("PRICE_MPC").Value = oArticle.MPC
                oRow.Cells("PRICE_VPC").Value = oArticle.PRICE
                oRow.Cells("TAX_ID").Value = oArticle.TAXES_ID
            End If
            oRow.Cells("IZNOS_MPC").Value = oRow.Cells("PRICE_MPC").Value * oRow.Cells("QUANTITY_STVARNO").Value
            oRow.Cells("IZNOS_VPC").Value = oRow.Cells("PRICE_VPC").Value * oRow.Cells("QUANTITY_STVARNO").Value
            oRow.Cells("RAZLIKA").Value = oRow.Cells("QUANTITY_STVARNO").Value - oRow.Cells("QUANTITY_KNJIGOVOTSTVO").Value
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        ' Lowered outside the Try, so the guard is released even when filling the row fails.
        IsBussy = False
    End Sub
    ''' <summary>
    ''' Reacts to a closed drop-down list. A selected entry loads that article for the document's
    ''' warehouse, with the counted quantity defaulting to the book quantity. With no selection, the
    ''' typed text is written back into OPIS and nothing else changes.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs)
        Dim iIndex As Integer
        Try
            If IsBussy Then Exit Sub
            Dim oRow As UltraWinGrid.UltraGridRow = e.Cell.Row
            Dim oArticle As FIN_Artical = Nothing
            Dim iID As Integer
            With e.Cell.Column.ValueList
                If .SelectedItemIndex > -1 Then
                    Dim obj As BASE_IMPUT = .GetValue(e.Cell.Text, iIndex)
                    If obj Is Nothing Then Exit Sub
                    iID = obj.ID
                    If iID <> Nothing Then
                        oArticle = New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)
                    End If
                ElseIf .SelectedItemIndex = -1 Then
                    oRow.Cells("OPIS").Value = oRow.Cells("OPIS").Text
                    Exit Sub
                End If
            End With
            SetRow(oRow, oArticle, CInt(oArticle.ART_COUNT_ON_SKLADISTE))
            Recalculate_Document_Data()
            grdItems.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.AfterCellUpdate
        Try
            If IsBussy Then Exit Sub
            ' Edits to quantity or price cells only recompute the amounts. They need numeric text
            ' and an article already on the row.
            If e.Cell.Column.Key = "QUANTITY_STVARNO" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Or e.Cell.Column.Key = "PRICE_ZAV" Then
                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And Not e.Cell.Row.Cells("ARTIKAL_ID").Value Is System.DBNull.Value Then
                        SetRow(e.Cell.Row, Nothing, Nothing)
                    End If
                End If
            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Then
                Dim oRow As UltraWinGrid.UltraGridRow = e.Cell.Row
                Dim oArticle As FIN_Artical = Nothing
                With e.Cell.Column
                    Dim iID As Integer
                    If .ValueList.SelectedItemIndex > -1 Then
                        Dim obj As BASE_IMPUT = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)
                        iID = obj.ID
                        If iID <> Nothing Then
                            oArticle = New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)
                        End If
                    ElseIf .ValueList.SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                End With
                SetRow(oRow, oArticle, CInt(oArticle.ART_COUNT_ON_SKLADISTE))
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' A changed ORDER value moves the row to its new place in the current sort.
                e.Cell.Row.RefreshSortPosition()
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the cell in edit mode on invalid input, so the user can correct the value instead of
    ''' losing it.
    ''' </summary>
    Private Sub grdStavke_CellDataError(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs)
        Try
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_ClickCellButton(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdItems.ClickCellButton
        Try
            ' Soft delete. UpdateData pushes the flag into the table, so the view's filter hides
            ' the row before the count is refreshed.
            If e.Cell.Column.Key = "DELETE" Then
                e.Cell.Row.Cells("DELETED").Value = True
                grdItems.UpdateData()
                Recalculate_Document_Data()
            ElseIf e.Cell.Column.Key = "NAZIV" Then
                If grdItems.ActiveRow IsNot Nothing Then
                    Dim ART_ID As Integer = GetValue(grdItems.ActiveRow, "ARTIKAL_ID")
                    ' The NAZIV button opens the details of the active row's article for the
                    ' document's warehouse.
                    ShowArticalDetail(ART_ID, m_DODUMENT.SKLADISTE_ID)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handles the article picker. An article already listed is not added again; the existing row
    ''' is selected instead. Otherwise a new grid row is added to the bound view, filled with the
    ''' chosen count (CInt rounds, so 2.5 becomes 2) and committed.
    ''' </summary>
    Sub AddArticle(iID As Integer, dCount As Double) Handles m_FRM_LIST_ARTICALS.ArticleChosed
        Try
            If IsArticleInList(iID) Then
                MessageBox.Show("Odabrani artikal je već u inventurnoj listi!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GridRowSelect(grdItems, iID, "ARTIKAL_ID")
                Exit Sub
            End If
            Dim oArticle As New FIN_Artical(iID, m_DODUMENT.SKLADISTE_ID)
            SetRow(grdItems.DisplayLayout.Bands(0).AddNew, oArticle, CInt(dCount))
            grdItems.Rows.AddRowModifiedByUser = True
            grdItems.UpdateData()

            Recalculate_Document_Data()
            grdItems.Focus()

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Scans the full table, not the view. Rows flagged DELETED are ignored, so a deleted article
    ''' can be added again. Any exception returns False.
    ''' </summary>
    Function IsArticleInList(iID As Integer) As Boolean
        Dim bFound As Boolean = False
        Try
            Dim i As Integer
            For i = 0 To m_ds_Stavke.Rows.Count - 1
                If GetValue(m_ds_Stavke.Rows(i), "ARTIKAL_ID") = iID Then
                    If GetValue(m_ds_Stavke.Rows(i), "DELETED") = False Then
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        Return bFound
    End Function

    Private Sub grdItems_InitializeGroupByRow(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeGroupByRowEventArgs) Handles grdItems.InitializeGroupByRow
        Try
            If e.Row.Column.Key = "AG_NAME" Then
                ' When grouping by article group, the caption takes the group name from the first
                ' child row.
                e.Row.Description = "Grupa: " + e.Row.GetChild(UltraWinGrid.ChildRow.First).Cells("AG_NAME").Value
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs whenever the grid initializes its layout, for example after DataSource is reassigned,
    ''' so columns keep their formatting.
    ''' </summary>
    Private Sub grdStavke_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdItems.InitializeLayout
        Try
            SetDataGridAppearence_STAVKE()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub
    Private Sub grdData_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles grdItems.AfterRowFilterChanged
        SetHeader()
    End Sub
    ''' <summary>
    ''' Writes the same count text as Recalculate_Document_Data but ignores errors silently. It is
    ''' called after the user changes a filter.
    ''' </summary>
    Sub SetHeader()
        Try
            grdItems.Text = "Broj stavki u listi: " & grdItems.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
        End Try
    End Sub


End Class
