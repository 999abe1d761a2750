' Handles the item grid of a customer-return document form: mode switching, input checks, per-row
' price calculation and document totals. SetMode builds the grid's data view once, prepares a new
' document or switches the layout, then always restyles the grid and recomputes totals. Grid
' events resolve the article chosen or typed in a row and pass it to SetRow, which fills and
' prices the row. Recalculate_Document_Data then sums the rows. The shared IsBussy flag is raised
' while SetRow writes cells, so the grid events those writes raise return early instead of
' recursing.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO
Imports System.Data.SqlTypes

Partial Public Class frm_RM_POVRAT_KUPCA
    Inherits System.Windows.Forms.Form

    'GLOBALS

#Region "FUNCTIONS"


    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, focusing the related control. It
    ''' returns True only when all checks pass. On an exception it shows the message and returns
    ''' Nothing, which as a Boolean is False.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            Dim bvalid As Boolean = True
            Dim msg As String = ""

            ' A locked document sets no message, so it fails without showing a dialog box.
            If IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                bvalid = False

            ElseIf grdStavke.Rows.Count = 0 Then
                msg = "Izdatnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                bvalid = False

            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                msg = "Unesite datum izdatnice!"
                dtDateDocument.Focus()
                bvalid = False

            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                msg = "Unesite skladište!"
                btnListComp.Focus()
                bvalid = False

            ElseIf m_DODUMENT.COMPANY_ID = 0 And m_DODUMENT.CONTACT_ID.Equals(Nothing) Then
                msg = "Unesite firmu ili kontakt!"
                btnListComp.Focus()
                bvalid = False

            Else
                ' Only the first item whose OPIS is longer than 1000 characters is reported and
                ' selected. For example, a 1200-character text shows "1200 / 1000".
                For r As Integer = 0 To grdStavke.Rows.Count - 1
                    If grdStavke.Rows(r).Cells("OPIS").Value.ToString.Length > 1000 Then
                        msg = "Opis stavke prešao maksimalni broj karaktera!"
                        msg = msg + vbNewLine + grdStavke.Rows(r).Cells("OPIS").Value.ToString.Length.ToString & " / 1000"
                        grdStavke.Rows(r).Cells("OPIS").Selected = True
                        bvalid = False
                        Exit For
                    End If
                Next
            End If

            ' The dialog box appears only when a message was set, which is why the lock check
            ' stays silent.
            If bvalid = False And msg <> "" Then
                MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return bvalid
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Nothing converts to False here, so callers see a failed validation.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Resets the header fields and labels and sets the document date to the current time. Grid
    ''' rows are left as they are.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""
        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTA.Text = ""
        lblCompany.Text = ""
        lblDateCreated.Text = ""
        dtDateDocument.Value = Now()
    End Sub

    ''' <summary>
    ''' Mode 3 starts a new document, 1 enables editing and 2 is read only. Any other value only
    ''' stores the mode, sets up the grid and recomputes totals.
    ''' </summary>
    Public Sub SetMode(ByVal mode As Integer)
        m_mode = mode
        Try

            ' The item table and its view are built only on the first call, while the grid has no
            ' columns. Later calls keep the same data source.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                Dim dvSTAVKE As New DataView(m_ds_Stavke)
                ' Rows flagged DELETED stay in the table but are hidden from the grid.
                ' Recalculate_Document_Data skips them the same way.
                dvSTAVKE.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = dvSTAVKE
            End If


            If mode = 3 Then 'NEW DOCUMENT

                Call LoadProductsValueList()


                ClearControls()
                m_DODUMENT = New RM_Document
                m_DODUMENT.DOCUMENT_ID = 4

                ' A positive default company from the local settings is preset on the new
                ' document, together with its label text.
                If G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_ID = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID
                    lblCompany.Text = G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY
                End If

                If m_ds_ZavisniTroskovi Is Nothing Then m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()

                lblTitle.Text = "Unos povratnice kupca"
                ' Clears rows that may remain from a previous document, because the table is built
                ' only once.
                m_ds_Stavke.Rows.Clear()
                SetGUI_EditMode()

            ElseIf mode = 1 Then 'EDIT
                SetGUI_EditMode()
            ElseIf mode = 2 Then 'READ ONLY
                If m_ds_ZavisniTroskovi Is Nothing Then m_ds_ZavisniTroskovi = CreateZavisniTrosak_DataSource()
                SetGUI_ReadOnlyMode()
            End If

            ' Runs for every mode, so the grid styling and the totals match the new state.
            Call SetDataGridAppearence_STAVKE()
            Call Recalculate_Document_Data()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False

        ' Narrows the split container by the side panel's width plus a 5-pixel gap, so the panel
        ' shown on the next line has room.
        SplitContainer1.Size = New Size(Me.panMain.Width - Me.pan4.Width - 5, Me.panMain.Height)
        Me.pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True
        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListaSkladista.Visible = False
        btnListOtpremnice.Visible = False
        btnSOList.Visible = False
        btnSNList.Visible = False

        SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        SET_GUI_TEXTBOX(txtDescription, False, False, False)

        ' The list buttons are hidden, so each value label takes the full width of the document
        ' label.
        lblSKLADISTA.Width = lblDocLabel.Width
        lblCompany.Width = lblDocLabel.Width
        lblContact.Width = lblDocLabel.Width
        lblOtpremnica.Width = lblDocLabel.Width
        lblSO.Width = lblDocLabel.Width
        lblSN.Width = lblDocLabel.Width
    End Sub

    Public Sub SetGUI_EditMode()

        grdStavke.PerformAction(CType(39, Infragistics.Win.UltraWinGrid.UltraGridAction))

        CancelToolStripMenuItem.Enabled = True

        ' In edit mode the side panel is hidden and the split container fills the main panel.
        SplitContainer1.Size = Me.panMain.Size
        Me.pan4.Visible = False
        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False
        btnSOList.Visible = True
        btnSNList.Visible = True

        ' The pickers for company, contact, warehouse and delivery note are shown for a new
        ' document, or when the setting allows editing existing ones.
        If My.Settings.RM_ALLOW_EDIT = True Or m_mode = 3 Then
            btnListComp.Visible = True
            btnListContacts.Visible = True
            btnListaSkladista.Visible = True
            btnListOtpremnice.Visible = True

            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)

            ' Each label is shortened by a button's width plus 5 pixels, so the picker button
            ' beside it fits.
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblCompany.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblContact.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblOtpremnica.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblSO.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblSN.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListComp.Visible = False
            btnListContacts.Visible = False
            btnListaSkladista.Visible = False
            btnListOtpremnice.Visible = False
            ' Without edit permission the date is locked, but the description stays editable.
            SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            SET_GUI_TEXTBOX(txtDescription, True, False, False)

            lblSKLADISTA.Width = lblDocLabel.Width
            lblCompany.Width = lblDocLabel.Width
            lblContact.Width = lblDocLabel.Width
            lblOtpremnica.Width = lblDocLabel.Width
        End If

        ' Runs after the block above and overrides it for the warehouse. Its picker appears only
        ' on a new document, even when editing is allowed.
        If m_mode = 3 Then
            btnListaSkladista.Visible = True
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False
            lblSKLADISTA.Width = lblDocLabel.Width
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared fields dTotal and dPDV from the item table, not from the view.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try
            ' Pushes pending cell edits into the data table first, so the sums below include the
            ' value being typed.
            grdStavke.UpdateData()

            dTotal = 0
            dPDV = 0

            For r As Integer = 0 To (m_ds_Stavke.Rows.Count - 1)
                If Not GetValue(m_ds_Stavke.Rows(r), "DELETED") Then
                    dTotal = dTotal + GetValue(m_ds_Stavke.Rows(r), "TOTAL")
                    ' Tax per row is TOTAL times the rate over 100. For example, TOTAL -50 at PDV
                    ' 17 adds -8.5. Totals are negative because SetRow stores negative quantities.
                    dPDV = dPDV + (GetValue(m_ds_Stavke.Rows(r), "TOTAL") * GetValue(m_ds_Stavke.Rows(r), "PDV") / 100)
                End If
            Next

            ' Rounding is done once on the sums, not on each row.
            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)

            ' The caption counts only the rows shown after filtering, so deleted rows are not
            ' included.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With an article, fills the row from it before pricing. With Nothing, only reprices the row's
    ''' current values. bMarza recomputes the selling price from the margin, and bProdajna
    ''' recomputes the retail price from the selling price.
    ''' </summary>
    Public Sub SetRow(ByVal oRow As Infragistics.Win.UltraWinGrid.UltraGridRow, ByVal oArticle As FIN_Artical, ByVal bMarza As Boolean, ByVal bProdajna As Boolean, Optional ByVal dCount As Double = 1)
        Try

            ' Raised so the grid update events triggered by the writes below exit immediately. It
            ' is cleared after the Try block, even when an exception is shown.
            IsBussy = True

            If oArticle IsNot Nothing Then

                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE  'VPC
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE 'NPC (INICIJALNO SE PUNI SA VPC-om)
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                ' A return stores the quantity as negative. For example, dCount 2 is written as
                ' -2.
                oRow.Cells("QUANTITY").Value = -dCount
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID
                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA

                ' An article without its own description uses its name as the row description.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    ' When the article asks for extra data, the user can edit the description in a
                    ' dialog box with a 500-character limit. If the dialog box is cancelled, the
                    ' existing text is kept.
                    Dim oFORM As New frm_HELP_EditTxt_ORIG(CStr(oRow.Cells("OPIS").Value), True, "Unesite dodatni opis za artikal!", 500, False, True, True)
                    If oFORM.ShowDialog = Windows.Forms.DialogResult.OK Then
                        oRow.Cells("OPIS").Value = oFORM.CHOSED_VALUE.Trim
                    End If
                    oFORM.Dispose()
                End If


                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"

            End If

            'RABAT
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0

            'MARZA
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0

            ' An empty quantity defaults to positive 1, unlike the negated count set for a new
            ' article.
            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0

            '------------------------------------------------------------------------------------------

            'RABAT
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 - oRow.Cells("RABAT").Value / 100)

            ' The extra cost is added to the discounted price. For example, 8 plus PRICE_ZAV 0.5
            ' gives 8.5.
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value

            'MPC
            If bProdajna Then
                ' Retail price is the selling price plus tax, computed before any margin change
                ' below. For example, 10 at PDV 17 gives 11.7.
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + oRow.Cells("PDV").Value / 100)
            End If

            'VPC
            If bMarza Then
                ' The selling price becomes the total price plus the margin. For example, 8.5 at
                ' MARZA 10 gives 9.35.
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oRow.Cells("PRICE_TOT").Value * (1 + (oRow.Cells("MARZA").Value / 100))
            End If

            If oRow.Cells("RED").Text = "" Then
                ' A row without an order number gets the current grid row count.
                oRow.Cells("RED").Value = grdStavke.Rows.Count
            End If

            ' TOTAL uses PRICE, not the discounted price. For example, 10 times -2 gives -20, and
            ' this is the value Recalculate_Document_Data sums.
            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_VPC").Value = (oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value)

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
        IsBussy = False
    End Sub


    ''' <summary>
    ''' Builds an empty extra-cost table. DELETED defaults to False, so new rows count as active.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns("DELETED").DefaultValue = False
        Return dt
    End Function


#End Region


#Region "EVENTS"

    ''' <summary>
    ''' When a dropdown list closes, the chosen item's ID loads the article into the row. Skipped
    ''' while SetRow is writing cells.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy = True Then Exit Sub

        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row


        Dim intART_ID As Integer
        Dim oARTICAL As FIN_Artical = Nothing

        Dim obj As BASE_IMPUT
        Dim dataValue As Integer

        Dim vl As IValueList = e.Cell.Column.ValueList

        If vl.SelectedItemIndex > -1 Then
            obj = vl.GetValue(e.Cell.Text, dataValue)
            If obj Is Nothing Then Exit Sub
            intART_ID = obj.ID
            ' An ID of 0 leaves the article as Nothing, so SetRow only reprices the row.
            If intART_ID <> 0 Then oARTICAL = New FIN_Artical(intART_ID)

        ElseIf vl.SelectedItemIndex = -1 Then
            ' With no list item selected, the typed text is kept as the row description and the
            ' row is not repriced.
            oRow.Cells("OPIS").Value = e.Cell.Text
            Exit Sub
        End If
        vl = Nothing

        SetRow(oRow, oARTICAL, False, False, 1)
        Call Recalculate_Document_Data()
        grdStavke.Focus()

    End Sub
    ''' <summary>
    ''' Reprices the row or resolves an article, depending on which column changed. Skipped while
    ''' IsBussy is set.
    ''' </summary>
    Private Sub grdStavke_CellUpdate(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellUpdate
        Try

            If IsBussy = True Then Exit Sub

            If e.Cell.Column.Key = "QUANTITY" Or e.Cell.Column.Key = "RABAT" Or e.Cell.Column.Key = "PRICE_ZAV" Then

                If IsNumeric(e.Cell.Text) Then
                    ' Numeric edits reprice only rows that already have an article, but the totals
                    ' are always recomputed.
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then

                        SetRow(e.Cell.Row, Nothing, False, False, 1)

                    End If
                    Call Recalculate_Document_Data()
                ElseIf e.Cell.Text = "" Then
                    ' Clearing one of these cells sets it to 0 and reprices the row, even without
                    ' an article.
                    e.Cell.Value = 0
                    SetRow(e.Cell.Row, Nothing, False, False, 1)
                    Call Recalculate_Document_Data()
                End If


            ElseIf e.Cell.Column.Key = "MARZA" Then
                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        ' A margin edit recomputes the selling price from the total price.
                        SetRow(e.Cell.Row, Nothing, True, False, 1)
                    End If
                    Call Recalculate_Document_Data()
                End If


            ElseIf e.Cell.Column.Key = "PRICE_JED_PRODAJNI" Then

                If IsNumeric(e.Cell.Text) Then
                    If e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot Nothing And e.Cell.Row.Cells("ARTIKAL_ID").Value IsNot DBNull.Value Then
                        ' A selling-price edit recomputes the retail price with tax.
                        SetRow(e.Cell.Row, Nothing, False, True, 1)
                    End If
                    Call Recalculate_Document_Data()
                End If

            ElseIf e.Cell.Column.Key = "NAZIV" Or e.Cell.Column.Key = "CODE" Or e.Cell.Column.Key = "ART_BAR_KOD" Then
                Dim oROW As Infragistics.Win.UltraWinGrid.UltraGridRow = e.Cell.Row

                Dim iID As Integer
                Dim oARTICAL As FIN_Artical = Nothing

                ' When the article dropdown is disabled by setting, a code or barcode is searched
                ' directly. A NAZIV edit has no search here, because CellChange opens the list for
                ' it.
                If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then

                    Dim sSearch As String = CStr(e.Cell.Value)
                    Dim dQnt As Double = 1


                    If e.Cell.Column.Key = "CODE" Then
                        oARTICAL = GetArtical(0, sSearch, "", 0, True, 1)
                    ElseIf e.Cell.Column.Key = "ART_BAR_KOD" Then
                        oARTICAL = GetArtical(0, "", sSearch, 0, True, dQnt)
                    End If

                    ' If no article is found, editing ends, and a barcode search opens the article
                    ' list with the typed text.
                    If oARTICAL Is Nothing Then 'OPEN FORM
                        grdStavke.PerformAction(UltraGridAction.ExitEditMode, False, False)
                        If e.Cell.Column.Key = "ART_BAR_KOD" Then OpenArticalList(True, 3, sSearch, 5)
                    Else
                        SetRow(oROW, oARTICAL, False, False, dQnt)
                        Call Recalculate_Document_Data()
                    End If
                    e.Cell.Row.PerformAutoSize()
                Else
                    Dim obj As BASE_IMPUT

                    Dim vl As IValueList = e.Cell.Column.ValueList

                    If vl.SelectedItemIndex > -1 Then
                        obj = e.Cell.Column.ValueList.GetValue(e.Cell.ValueListResolved.SelectedItemIndex)

                        iID = obj.ID
                        If iID <> 0 Then oARTICAL = New FIN_Artical(iID)

                    ElseIf vl.SelectedItemIndex = -1 Then
                        Exit Sub
                    End If
                    vl = Nothing

                    SetRow(oROW, oARTICAL, False, False, 1)
                    Call Recalculate_Document_Data()
                    e.Cell.Row.PerformAutoSize()
                End If
                ' If no article was resolved, edit mode is re-entered later through BeginInvoke,
                ' after this event has finished.
                If oARTICAL Is Nothing Then
                    Call grdStavke.BeginInvoke(New MethodInvoker(AddressOf EnterEditModeOnAddRow))
                End If
            ElseIf e.Cell.Column.Key = "OPIS" Then
                e.Cell.Row.PerformAutoSize()
            ElseIf e.Cell.Column.Key = "ORDER" Then
                ' Moves the row to its new place when the grid is sorted by ORDER.
                e.Cell.Row.RefreshSortPosition()
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When the article dropdown is disabled, typing in NAZIV, or in CODE when the search setting
    ''' index is 0, clears the cell and opens the article list with the typed text as the search
    ''' term.
    ''' </summary>
    Private Sub grdStavke_CellChange(sender As Object, e As CellEventArgs) Handles grdStavke.CellChange
        Try
            If G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST = True Then
                If IsBussy = True Then Exit Sub

                If e.Cell.Column.Key = "NAZIV" Then
                    If e.Cell.IsInEditMode Then
                        Dim sSearch As String = CStr(e.Cell.Text)
                        e.Cell.Value = ""
                        OpenArticalList(True, 2, sSearch, 5)
                    End If
                ElseIf e.Cell.Column.Key = "CODE" And G_Postavke_LOCAL.ARTICAL_SIFRA_SEARCH_INDEX = 0 Then
                    If e.Cell.IsInEditMode Then
                        Dim sSearch As String = CStr(e.Cell.Text)
                        e.Cell.Value = ""
                        OpenArticalList(True, 1, sSearch, 5)
                    End If

                End If
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub grdStavke_CellDataError(sender As Object, e As Infragistics.Win.UltraWinGrid.CellDataErrorEventArgs) Handles grdStavke.CellDataError
        Try
            ' Invalid input keeps the cell in edit mode instead of leaving it, so the user can
            ' correct the value.
            e.StayInEditMode = True
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#End Region

End Class
