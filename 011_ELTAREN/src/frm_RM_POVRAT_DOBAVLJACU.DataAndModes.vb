' Drives a supplier-return document form: it builds article drop-down lists, binds the line items
' to the grid, switches between add, edit and read-only layouts, prices each row, totals the
' document and validates it before saving. SetMode is the entry point: it makes sure the line-item
' table exists and is bound, and in add mode it loads the lists, clears the header and creates a
' new document. It then applies the grid appearance and recalculates totals. The table m_ds_Stavke
' is shared by the grid binding, the total loops and SetData, and m_DODUMENT holds the document
' being built. Choosing an article in a grid drop-down runs the close-up handler, which fills the
' row through SetRow and then recalculates.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports DRATATO.Mod_Main
Imports DRATATO.mod_Global
Imports DRATATO.mod_GUI

Partial Public Class frm_RM_POVRAT_DOBAVLJACU
    Inherits Form

    ''' <summary>
    ''' Loads the article table into the global G_Articles only when it is still Nothing. Unless a
    ''' local setting turns the lists off, it then builds two lists with the same data values: one
    ''' shows article names and one shows codes.
    ''' </summary>
    Public Sub CreateValueList()
        Try
            If G_Articles Is Nothing Then
                Dim dal_fin As DAL_DB_FINANCE = New DAL_DB_FINANCE(DRATATO.mod_Global.G_ConString)
                G_Articles = dal_fin.FIN_ARTIKLI_GetAll
            End If

            ' The article table is loaded even when the lists are disabled. Exiting here leaves
            ' m_Articals and m_Sifra untouched.
            If DRATATO.mod_Global.G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then Exit Sub

            ' Both lists are recreated on every call, so calling again does not duplicate items.
            m_Articals = New ValueList()
            m_Sifra = New ValueList()

            Dim i As Integer
            For i = 0 To G_Articles.Rows.Count - 1
                ' Only articles that are active and not flagged as a service are listed. Because
                ' And does not short-circuit, both columns are always read.
                If G_Articles.Rows(i).Item("ART_ACTIVE") And Not G_Articles.Rows(i).Item("ART_IS_USLUGA") Then
                    ' Each item's data value is a BASE_IMPUT holding the article ID, and the
                    ' display text is the name. The close-up handler casts the selected value back
                    ' to BASE_IMPUT to read that ID.
                    m_Articals.ValueListItems.Add(New DRATATO.BASE_IMPUT(CInt(DRATATO.mod_Global.GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i).Item("ART_NAZIV")))
                    m_Sifra.ValueListItems.Add(New DRATATO.BASE_IMPUT(CInt(DRATATO.mod_Global.GetValue(G_Articles.Rows(i), "ART_ID"))), CStr(G_Articles.Rows(i).Item("ART_SIFRA")))
                End If
            Next
            ' Both lists are sorted by their display text, so the same article can sit at a
            ' different position in each list.
            m_Sifra.SortStyle = ValueListSortStyle.Ascending
            m_Articals.SortStyle = ValueListSortStyle.Ascending
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the lists and binds the grid to a filtered view of the line items. It then attaches
    ''' the lists to the NAZIV and CODE columns with a validating drop-down style, so typed text is
    ''' checked against the list.
    ''' </summary>
    Public Sub LoadProductsValueList()
        Try
            Call CreateValueList()
            ' A grid with no columns has never been bound, so only then is a new table created.
            ' Otherwise the existing rows are kept.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then m_ds_Stavke = CreateStavke_DataSource()
            Dim dv_Stavke As DataView = New DataView(m_ds_Stavke)
            ' Rows flagged DELETED stay in the table but are hidden from the grid. This is why the
            ' total loops also check the flag.
            dv_Stavke.RowFilter = "DELETED=FALSE"
            grdStavke.DataSource = dv_Stavke

            If DRATATO.mod_Global.G_Postavke_LOCAL.FIN_NOT_USE_ARTICALS_VALUE_LIST Then Exit Sub

            ' Drops any lists registered in the layout under these keys before the columns are
            ' pointed at the freshly built lists.
            If grdStavke.DisplayLayout.ValueLists.Exists("ARTIKLI") Then grdStavke.DisplayLayout.ValueLists.Remove("ARTIKLI")
            If grdStavke.DisplayLayout.ValueLists.Exists("SIFRE") Then grdStavke.DisplayLayout.ValueLists.Remove("SIFRE")

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").ValueList = m_Articals

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Style = ColumnStyle.DropDownValidate
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").ValueList = m_Sifra

        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "SET_DATA"
    ''' <summary>
    ''' Copies the header fields into m_DODUMENT before saving. Each call overwrites the creator
    ''' with the logged-in user and the creation time with Now. It then sets the document price.
    ''' </summary>
    Public Sub SetData()
        Try
            m_DODUMENT.USR_ID_CREATED = G_Korisnik_Logged.ID
            m_DODUMENT.DATE_CREATED = Now()
            m_DODUMENT.DATE_DOCUMENT = CDate(dtDateDocument.Value)
            ' If Check_DBNULL returns Nothing for an empty date, CDate gives the default Date
            ' value instead of throwing.
            m_DODUMENT.DATE_PARTNER_DOCUMENT = CDate(Check_DBNULL(dtDateDobavljac.Value))
            m_DODUMENT.PARTNER_DOCUMENT_NAZIV = txtDobavljacLabel.Text
            m_DODUMENT.DESCRIPTION = txtDescription.Text
            ' The whole table is handed over, including rows flagged DELETED.
            m_DODUMENT.dtImputStavke = m_ds_Stavke

            Call SetDocumentTotalPrice()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums PRICE_TOT × QUANTITY over the grid rows that are not flagged deleted, without rounding.
    ''' Example: rows (10, -2) and (5, -1) give -25. This sum differs from dTotal, which adds the
    ''' TOTAL column and rounds.
    ''' </summary>
    Public Sub SetDocumentTotalPrice()
        Try
            Dim i As Integer
            Dim TempPrice As Double = 0
            For i = 0 To grdStavke.Rows.Count - 1
                If Not DRATATO.mod_Global.GetValue(grdStavke.Rows(i), "DELETED") Then TempPrice = TempPrice + (GetValue(grdStavke.Rows(i), "PRICE_TOT") * GetValue(grdStavke.Rows(i), "QUANTITY"))
            Next
            m_DODUMENT.PRICE = TempPrice
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure: document lock, no rows, no date,
    ''' no warehouse, no company and no contact, then description length. Each failure focuses the
    ''' related control. A message appears only when one was set, so a locked document returns False
    ''' without a message from this method.
    ''' </summary>
    Public Function ValidateFields() As Boolean
        Try
            ValidateFields = True
            Dim message As String = ""

            If IsDodumentLocked(m_DODUMENT) Then
                dtDateDocument.Focus()
                ValidateFields = False
            ElseIf grdStavke.Rows.Count = 0 Then
                message = "Izdatnica treba imati barem jednu stavku!"
                grdStavke.Focus()
                ValidateFields = False
            ElseIf Check_DBNULL(dtDateDocument.Value) Is Nothing Then
                message = "Unesite datum izdatnice!"
                dtDateDocument.Focus()
                ValidateFields = False
            ElseIf m_DODUMENT.SKLADISTE_ID = 0 Then
                message = "Unesite skladište!"
                btnListComp.Focus()
                ValidateFields = False
            ElseIf (m_DODUMENT.COMPANY_ID = 0 And m_DODUMENT.CONTACT_ID.Equals(Nothing)) Then
                message = "Unesite firmu ili kontakt!"
                btnListComp.Focus()
                ValidateFields = False
            Else
                Dim i As Integer
                For i = 0 To grdStavke.Rows.Count - 1
                    ' Only the first description longer than 1000 characters is reported. For
                    ' example, 1200 characters shows "1200 / 1000" and selects that cell.
                    If grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length > 1000 Then
                        message = "Opis stavke prešao maksimalni broj karaktera!"
                        message = message + vbNewLine + grdStavke.Rows(i).Cells("OPIS").Value.ToString.Length.ToString + " / 1000"

                        grdStavke.Rows(i).Cells("OPIS").Selected = True
                        ValidateFields = False
                        Exit For
                    End If
                Next
            End If

            ' After the box closes, an Enter keystroke is sent to the focused control.
            If (ValidateFields = False And message <> "") Then
                Call MessageBox.Show(message, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call SendKeys.Send("{ENTER}")
            End If
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Any exception during validation counts as a failure.
            ValidateFields = False
        End Try
        Return ValidateFields
    End Function
#End Region

    ''' <summary>
    ''' Resets the header for a new entry. The document date becomes now, and the partner date
    ''' becomes DBNull so it shows as empty.
    ''' </summary>
    Public Sub ClearControls()
        txtDescription.Text = ""

        lblDocLabel.Text = ""
        lblUserCreated.Text = ""
        lblSKLADISTA.Text = ""
        lblCompany.Text = ""
        lblDateCreated.Text = ""
        dtDateDocument.Value = Now()
        dtDateDobavljac.Value = DBNull.Value
    End Sub

    Public Sub SetMode(ByVal mode As Integer)
        ' Stored before anything else because SetGUI_EditMode reads m_mode to decide which pickers
        ' and fields are enabled.
        m_mode = mode

        Try
            ' Same first-bind check as LoadProductsValueList. In add mode, LoadProductsValueList
            ' then binds the grid again to a new view of the same table.
            If grdStavke.DisplayLayout.Bands(0).Columns.Count = 0 Then
                m_ds_Stavke = CreateStavke_DataSource()
                Dim dv_Stavke As DataView = New DataView(m_ds_Stavke)
                dv_Stavke.RowFilter = "DELETED=FALSE"
                grdStavke.DataSource = dv_Stavke
            End If

            If mode = BASE_FORM_MODES.MODE_ADD Then
                Call LoadProductsValueList()
                Call ClearControls()

                m_DODUMENT = New RM_Document()
                m_DODUMENT.DOCUMENT_ID = RM_DOCUMENT_TYPE.POVRAT_DOBAVLJACU

                ' A default company from the local settings is used only when its ID is positive.
                If DRATATO.mod_Global.G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_ID = DRATATO.mod_Global.G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY_ID
                    lblCompany.Text = DRATATO.mod_Global.G_Postavke_LOCAL.RM_DOC_DEFAULT_COMPANY
                End If

                lblTitle.Text = "Unos povrata dobavljaču"
                ' Empties the table behind the grid's view, so the grid starts blank. Edit mode
                ' keeps the existing rows.
                m_ds_Stavke.Rows.Clear()
                Call SetGUI_EditMode()
            ElseIf mode = BASE_FORM_MODES.MODE_EDIT Then
                Call SetGUI_EditMode()
            ElseIf mode = BASE_FORM_MODES.MODE_READONLY Then
                Call SetGUI_ReadOnlyMode()
            End If

            ' Runs for every mode value; a value other than the three known modes only skips the
            ' layout switch.
            Call SetDataGridAppearence_STAVKE()
            Call Recalculate_Document_Data()
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

#Region "SET GUI"
    ''' <summary>
    ''' Read-only layout shows Edit and Close, hides Save, Cancel and the pickers, and locks the
    ''' dates and text boxes. The split container shrinks by pan4's width plus 5 so pan4 can show
    ''' beside it. Labels take the full width because no picker button sits next to them.
    ''' </summary>
    Public Sub SetGUI_ReadOnlyMode()
        CancelToolStripMenuItem.Enabled = False
        SplitContainer1.Size = New Size(panMain.Width - pan4.Width - 5, panMain.Height)
        pan4.Visible = True

        btnEdit.Visible = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Visible = True

        btnListComp.Visible = False
        btnListContacts.Visible = False
        btnListaSkladista.Visible = False

        Call SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
        Call SET_GUI_FORM_CALENDAR_COMBO(dtDateDobavljac, False)
        Call SET_GUI_TEXTBOX(txtDobavljacLabel, False, False, False)
        Call SET_GUI_TEXTBOX(txtDescription, False, False, False)

        lblSKLADISTA.Width = lblDocLabel.Width
        lblCompany.Width = lblDocLabel.Width
        lblContact.Width = lblDocLabel.Width
    End Sub

    Public Sub SetGUI_EditMode()
        ' Commits any pending grid row edit to the data source before the layout changes.
        grdStavke.PerformAction(UltraGridAction.CommitRow)

        CancelToolStripMenuItem.Enabled = True
        SplitContainer1.Size = panMain.Size
        pan4.Visible = False

        btnEdit.Visible = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Visible = False

        ' The header is editable when RM_ALLOW_EDIT is set or the document is new. Otherwise only
        ' the description stays editable.
        If My.Settings.RM_ALLOW_EDIT Or m_mode = BASE_FORM_MODES.MODE_ADD Then
            btnListComp.Visible = True
            btnListContacts.Visible = True
            btnListaSkladista.Visible = True

            Call SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, True)
            Call SET_GUI_FORM_CALENDAR_COMBO(dtDateDobavljac, True)
            Call SET_GUI_TEXTBOX(txtDobavljacLabel, True, False, False)
            Call SET_GUI_TEXTBOX(txtDescription, True, False, False)

            ' Labels shrink by the picker width plus a 5-pixel gap; for example, a 300-wide label
            ' and a 25-wide button give 270.
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblCompany.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblContact.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListComp.Visible = False
            btnListContacts.Visible = False
            btnListaSkladista.Visible = False

            Call SET_GUI_FORM_CALENDAR_COMBO(dtDateDocument, False)
            Call SET_GUI_FORM_CALENDAR_COMBO(dtDateDobavljac, False)
            Call SET_GUI_TEXTBOX(txtDobavljacLabel, False, False, False)
            Call SET_GUI_TEXTBOX(txtDescription, True, False, False)

            lblSKLADISTA.Width = lblDocLabel.Width
            lblCompany.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
            lblContact.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        End If

        ' Overrides the branch above: the warehouse picker is shown only when adding, so an
        ' existing document keeps its warehouse.
        If m_mode = BASE_FORM_MODES.MODE_ADD Then
            btnListaSkladista.Visible = True
            lblSKLADISTA.Width = lblDocLabel.Width - btnListaSkladista.Width - 5
        Else
            btnListaSkladista.Visible = False
            lblSKLADISTA.Width = lblDocLabel.Width
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Commits grid edits to the table, then loops over table rows not flagged deleted. It sums
    ''' TOTAL into dTotal and TOTAL × PDV / 100 into dPDV, rounding to 2 decimals only after
    ''' summing. Example: TOTAL -20 with PDV 17 adds -3.4 to dPDV.
    ''' </summary>
    Public Sub Recalculate_Document_Data()
        Try
            grdStavke.UpdateData()
            dTotal = 0
            dPDV = 0
            Dim i As Integer

            For i = 0 To m_ds_Stavke.Rows.Count - 1
                If Not DRATATO.mod_Global.GetValue(m_ds_Stavke.Rows(i), "DELETED") Then
                    dTotal = dTotal + DRATATO.mod_Global.GetValue(m_ds_Stavke.Rows(i), "TOTAL")
                    dPDV = dPDV + ((DRATATO.mod_Global.GetValue(m_ds_Stavke.Rows(i), "TOTAL") * DRATATO.mod_Global.GetValue(m_ds_Stavke.Rows(i), "PDV")) / 100)
                End If
            Next

            dTotal = Math.Round(dTotal, 2)
            dPDV = Math.Round(dPDV, 2)

            ' The caption counts the visible rows that are not group-by rows.
            grdStavke.Text = "Broj stavki u listi: " & grdStavke.Rows.GetFilteredInNonGroupByRows.Length.ToString
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a row from an article when one is given, fills empty cells with defaults, then
    ''' computes prices. bProdajna and bMarza choose whether the margin or the selling price is
    ''' derived. IsBussy stays set while cells are written so the close-up handler ignores the
    ''' changes. It is cleared after the Try block, even on error.
    ''' </summary>
    Public Sub SetRow(oRow As UltraGridRow, oArticle As FIN_Artical, bMarza As Boolean, bProdajna As Boolean, Optional dCount As Double = 1)
        Try
            IsBussy = True

            If Not IsNothing(oArticle) Then
                oRow.Cells("ARTIKAL_ID").Value = oArticle.ArticleID
                oRow.Cells("JED_MJERE").Value = oArticle.MJERA
                oRow.Cells("CODE").Value = oArticle.SIFRA
                oRow.Cells("NAZIV").Value = oArticle.NAZIV
                oRow.Cells("PRICE").Value = oArticle.PRICE_NABAVA
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oArticle.PRICE 'BEZ PDV-A
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oArticle.MPC
                ' The quantity is stored as a negative number for this return, so dCount 1 becomes
                ' -1 and TOTAL comes out negative.
                oRow.Cells("QUANTITY").Value = -dCount
                oRow.Cells("QUANTITY_SKL").Value = oArticle.ART_COUNT_ON_SKLADISTE
                oRow.Cells("RABAT").Value = 0
                oRow.Cells("PDV").Value = oArticle.TAX_value
                oRow.Cells("PDV_ID").Value = oArticle.TAXES_ID

                oRow.Cells("PN").Value = oArticle.POVRATNA_NAKNADA

                ' An empty article description falls back to the article name.
                If oArticle.OPIS.Trim = "" Then
                    oRow.Cells("OPIS").Value = oArticle.NAZIV
                Else
                    oRow.Cells("OPIS").Value = oArticle.OPIS
                End If

                ' For articles that ask for extra data, a dialog edits the description. Only OK
                ' replaces it, trimmed.
                If oArticle.ART_ASK_ADDITIONAL_DATA Then
                    Dim edittxt As DRATATO.frm_HELP_EditTxt_ORIG = New DRATATO.frm_HELP_EditTxt_ORIG(CStr(oRow.Cells("OPIS").Value), True, "Unesite dodatni opis za artikal!", 500, False, True, True)

                    If (edittxt.ShowDialog = Windows.Forms.DialogResult.OK) Then
                        oRow.Cells("OPIS").Value = edittxt.CHOSED_VALUE.Trim
                    End If
                    edittxt.Dispose()
                End If

                oRow.Cells("DELETED").Value = False
                oRow.Cells("DELETE").Value = "BRIŠI"
            End If

            'SETOVANJE DEFAULTNIH VRFIJEDNOSTI DA BI MOGLI RACUNATI RED PRIJE UNOSA CIJENE
            If oRow.Cells("RABAT").Text = "" Then oRow.Cells("RABAT").Value = 0
            ' These defaults let an empty row be priced. The positive quantity default applies
            ' only when no article filled the cell.
            If oRow.Cells("MARZA").Text = "" Then oRow.Cells("MARZA").Value = 0

            If oRow.Cells("QUANTITY").Text = "" Then oRow.Cells("QUANTITY").Value = 1
            If oRow.Cells("PRICE").Text = "" Then oRow.Cells("PRICE").Value = 0
            If oRow.Cells("PRICE_ZAV").Text = "" Then oRow.Cells("PRICE_ZAV").Value = 0

            'IZRAČUN PO KORACIMA
            'Cijena sa RABATOM (x * (1 - (R/100))
            oRow.Cells("PRICE_RABAT").Value = oRow.Cells("PRICE").Value * (1 - (oRow.Cells("RABAT").Value / 100))
            'Cijena sa RABATOM Zav trosk + Cijena(sa rabatom)  = PRICE_TOT
            oRow.Cells("PRICE_TOT").Value = oRow.Cells("PRICE_RABAT").Value + oRow.Cells("PRICE_ZAV").Value

            ' Margin from the selling price: 114 / 95 × 100 - 100 gives 20. The retail price is
            ' the selling price × (1 + PDV/100).
            If bProdajna Then
                'Marža = Marza = (Pjedinicna prodajna / PRICE_TOT - 1) * 100
                oRow.Cells("MARZA").Value = (((oRow.Cells("PRICE_JED_PRODAJNI").Value / oRow.Cells("PRICE_TOT").Value)) * 100) - 100
                oRow.Cells("PRICE_JED_PRODAJNI_MPC").Value = oRow.Cells("PRICE_JED_PRODAJNI").Value * (1 + (oRow.Cells("PDV").Value / 100))
            End If

            ' With bMarza, the selling price comes from the margin: 95 × 1.2 gives 114. Otherwise
            ' the margin is recomputed from the current selling price. The price steps above turn
            ' PRICE 100 with RABAT 10 into 90, and with PRICE_ZAV 5 into PRICE_TOT 95.
            If bMarza Then
                'IZRAČUNAJ prodajnu cijenu PO MARZI ---> Pjedinicna prodajna = PRICE_TOT * (1 + (Marza/100))
                oRow.Cells("PRICE_JED_PRODAJNI").Value = oRow.Cells("PRICE_TOT").Value * (1 + (oRow.Cells("MARZA").Value / 100))
            Else
                'NEMOJ MARŽU... IZRAČUNAJ AKO SE PRO. CIJ PROMIJENILA... MARŽA = PRO CIJ / NABAVNA CIJ - 1
                oRow.Cells("MARZA").Value = (((oRow.Cells("PRICE_JED_PRODAJNI").Value / oRow.Cells("PRICE_TOT").Value)) * 100) - 100
            End If

            ' An unnumbered row gets the grid's current visible row count as its number.
            If oRow.Cells("RED").Text = "" Then oRow.Cells("RED").Value = (grdStavke.Rows.Count)

            ' TOTAL uses the signed quantity; for example, 95 × -1 gives -95.
            oRow.Cells("TOTAL").Value = oRow.Cells("PRICE_TOT").Value * oRow.Cells("QUANTITY").Value
            oRow.Cells("TOTAL_ZAV").Value = oRow.Cells("PRICE_ZAV").Value * oRow.Cells("QUANTITY").Value
        Catch ex As Exception
            Call SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try

        IsBussy = False
    End Sub

    ''' <summary>
    ''' Builds an empty table with ID, name, description, price and delete-flag columns. DELETED
    ''' defaults to False, so new rows pass a "DELETED=FALSE" filter.
    ''' </summary>
    Public Function CreateZavisniTrosak_DataSource() As DataTable
        Dim dt As DataTable
        dt = New DataTable()
        dt.Columns.Add("ID", GetType(Int32))
        dt.Columns.Add("NAZIV", GetType(String))
        dt.Columns.Add("OPIS", GetType(String))
        dt.Columns.Add("PRICE", GetType(Double))
        dt.Columns.Add("DELETED", GetType(Boolean))
        dt.Columns.Add("DELETE", GetType(String))
        dt.Columns("DELETED").DefaultValue = False
        Return dt
    End Function

#Region "GRID EVENTS"
    ''' <summary>
    ''' Ignored while SetRow is writing cells. When an item is chosen, the article is loaded for the
    ''' document's warehouse and the row is filled with one unit. Typed text that matches no item
    ''' goes to OPIS instead. Exceptions are swallowed without a message.
    ''' </summary>
    Private Sub grdStavke_AfterCellListCloseUp(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdStavke.AfterCellListCloseUp
        If IsBussy Then Exit Sub

        Dim listIndex As Integer = 0

        Try
            Dim oGridRow As UltraGridRow = e.Cell.Row

            Dim artical As FIN_Artical = Nothing
            Dim article_id As Integer

            Dim vlItem As IValueList = e.Cell.Column.ValueList

            If vlItem.SelectedItemIndex > -1 Then
                ' GetValue maps the cell's display text back to the item's data value; listIndex
                ' receives the matching index.
                Dim oItm As DRATATO.BASE_IMPUT = CType(vlItem.GetValue(e.Cell.Text, listIndex), DRATATO.BASE_IMPUT)
                If oItm Is Nothing Then Exit Sub
                article_id = oItm.ID
                ' An ID of 0 leaves artical as Nothing, so SetRow only applies defaults and
                ' recalculates the row.
                If article_id <> 0 Then artical = New FIN_Artical(article_id, m_DODUMENT.SKLADISTE_ID)
            ElseIf vlItem.SelectedItemIndex = -1 Then
                oGridRow.Cells("OPIS").Value = e.Cell.Text
                Exit Sub
            End If

            vlItem = Nothing
            ' With both flags False, the margin is recomputed from the article's selling price
            ' against the new PRICE_TOT.
            Call SetRow(oGridRow, artical, False, False, 1)
            Call Recalculate_Document_Data()
            Call grdStavke.Focus()
        Catch ex As Exception
        End Try
    End Sub

#End Region


End Class
