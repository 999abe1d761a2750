' Sets up and drives the stock-document entry form: grid appearance and per-mode editability,
' keyboard navigation inside the item grid, the save, edit and cancel buttons, warehouse
' selection, and importing lines from a service order. All handlers work on the shared document
' object m_DODUMENT and branch on m_mode, where 3 leads to an Insert, 1 to an Update, and 2 blocks
' saving and keeps the grid read-only. Saving copies the controls into m_DODUMENT through SetData,
' validates it, writes it to the database and reloads it with LoadData. Lines imported from a
' service order are added to m_ds_Stavke and totalled by Recalculate_Document_Data.
Imports DRATATO.mod_Functions
Imports DRATATO.Mod_Main
Imports DRATATO.mod_GUI
Imports DRATATO.mod_Global
Imports Infragistics.Win

Partial Public Class frm_RM_MEDUSKLADISNICA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the layout of the item grid each time it is called, so it must run after the grid
    ''' is bound and again whenever m_mode changes. Any exception is only shown to the user, which
    ''' can leave the layout half applied.
    ''' </summary>
    Sub SetDataGridAppearence_STAVKE()
        Try
            GridSettingsColors(grdStavke, True)
            grdStavke.DisplayLayout.Override.BorderStyleTemplateAddRow = Infragistics.Win.UIElementBorderStyle.Inset
            grdStavke.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
            ' Summaries are cleared first so repeated calls do not stack duplicate TOTAL sums; the
            ' Exists check below then has little to do beyond guarding against a missing column.
            grdStavke.DisplayLayout.Bands(0).Summaries.Clear()

            Dim strColumn As String = "TOTAL"
            ' The sum is added only when the bound table actually has a TOTAL column, because
            ' Columns(strColumn) would fail otherwise.
            If Not grdStavke.DisplayLayout.Bands(0).Summaries.Exists(strColumn) And grdStavke.DisplayLayout.Bands(0).Columns.Exists(strColumn) Then
                grdStavke.DisplayLayout.Bands(0).Summaries.Add(strColumn, Infragistics.Win.UltraWinGrid.SummaryType.Sum, grdStavke.DisplayLayout.Bands(0).Columns(strColumn), Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)
                grdStavke.DisplayLayout.Bands(0).Summaries(strColumn).DisplayFormat = " {0:#,##0.00}"
                grdStavke.DisplayLayout.Bands(0).Summaries(strColumn).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                grdStavke.DisplayLayout.Bands(0).Summaries(strColumn).Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            End If

            ' The flag passed to the NAZIV, PRICE_TOT and TOTAL settings is True only in mode 2.
            Dim IS_EDITABLE As Boolean
            If m_mode = 2 Then IS_EDITABLE = True Else IS_EDITABLE = False

            ' These two warehouse flags are kept in fields, not locals, and feed the Jed. MPC
            ' editability below: it gets the mode-2 flag only when at least one of the two
            ' document warehouses is not materijalno.
            _IS_MATERIJALNO = IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID)
            _IS_MATERIJALNO_2 = IsSkladisteMaterijalno_BySklad_ID(m_DODUMENT.SKLADISTE_ID_2)

            GridSettingsColumns(grdStavke, "CODE", "Šifra", 100, 0, HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "NAZIV", "Artikal", 200, 1, HAlign.Left, Nothing, IS_EDITABLE, True, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "OPIS", "Opis", 200, 2, HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "JED_MJERE", "Jed.", 40, 4, HAlign.Left, Nothing)
            GridSettingsColumns(grdStavke, "PRICE_TOT", "Jed. nabavna" & vbNewLine & "cijena ukupno", 80, 5, HAlign.Right, "#,##0.00", False, IS_EDITABLE, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "PRICE_JED_PRODAJNI_MPC", "Jed. MPC", 80, 6, HAlign.Right, "#,##0.00", False, IS_EDITABLE And (Not _IS_MATERIJALNO Or Not _IS_MATERIJALNO_2), 0, False, False, False, False)
            ' The stock quantity column gets True for this argument only while a new document is
            ' being entered (mode 3).
            GridSettingsColumns(grdStavke, "QUANTITY_SKL", "Kol." & vbNewLine & "na skladištu", 30, 7, HAlign.Right, "#,##0.00", False, m_mode = 3, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "QUANTITY", "Kol.", 30, 8, HAlign.Right, "#,##0.00")
            GridSettingsColumns(grdStavke, "TOTAL", "Iznos" & vbNewLine & "nabave", 80, 13, HAlign.Right, "#,##0.00", False, IS_EDITABLE, 0, False, False, False, False)
            GridSettingsColumns(grdStavke, "DELETE", " ", 40, 14, HAlign.Center, Nothing)

            ' Cell activation is set explicitly per mode. In mode 2 only the delete column is
            ' hidden and activation is left as the calls above set it. Mode 3, or mode 1 with the
            ' RM_ALLOW_EDIT setting, opens the main columns for editing and shows the delete
            ' button. Mode 1 without that setting locks everything except OPIS.
            If m_mode = 2 Then
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            ElseIf m_mode = 3 Or (m_mode = 1 And My.Settings.RM_ALLOW_EDIT) Then
                ' These named columns (RABAT, PRICE_ZAV, DESCRIPTION_ADDITIONAL and others) are
                ' not set up above, so the bound table must contain them or this line throws and
                ' the rest of the layout is skipped.
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
            ElseIf m_mode = 1 And Not My.Settings.RM_ALLOW_EDIT Then
                grdStavke.DisplayLayout.Bands(0).Columns("RABAT").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("QUANTITY").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("CODE").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_JED_PRODAJNI").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("PRICE_ZAV").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
                grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
            End If

            ' A new document gets a fixed add row pinned at the top; other modes use the default
            ' add row.
            If m_mode = 3 Then
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
            Else
                grdStavke.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
            End If

            ' Two header lines are needed because several captions above contain vbNewLine.
            grdStavke.DisplayLayout.Bands(0).ColHeaderLines = 2

            ' DELETE renders as a red underlined button captioned Izbriši; grdStavke_KeyDown marks
            ' a row deleted when Enter is pressed on it.
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"

            grdStavke.DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = Infragistics.Win.HAlign.Center

            ' OPIS, DESCRIPTION_ADDITIONAL, NAZIV and CODE size rows freely so long multi-line
            ' text grows the row height instead of being cut off.
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").AutoSizeEdit = Infragistics.Win.DefaultableBoolean.True
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("DESCRIPTION_ADDITIONAL").CellMultiLine = Infragistics.Win.DefaultableBoolean.True

            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns


            ' Suggest mode with a Contains filter lists matching articles while typing in NAZIV or
            ' CODE; grdStavke_KeyDown leaves Up and Down to the grid in these columns so that list
            ' can be browsed.
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
            grdStavke.DisplayLayout.Bands(0).Columns("CODE").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

            grdStavke.DisplayLayout.Override.RowSpacingBefore = 0
            grdStavke.DisplayLayout.Override.RowSpacingAfter = 1
            grdStavke.UseOsThemes = Infragistics.Win.DefaultableBoolean.False

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail of the user who created the document, using the id stored on m_DODUMENT.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Form-level shortcuts. F6 only switches to editing from mode 2, and F9 or F5 save in every
    ''' mode except 2. Any other key goes to ShowPrecaci.
    ''' </summary>
    Private Sub frm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> 2 Then Exit Sub
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = 2 Then Exit Sub
            btnSave_Click(Nothing, Nothing)
        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid's default key handling so that Enter and the arrow keys move between cells
    ''' and immediately enter edit mode. Without an active row and cell there is nothing to move
    ''' from, so the method returns.
    ''' </summary>
    Private Sub grdStavke_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdStavke.KeyDown
        If Me.grdStavke.ActiveRow Is Nothing Then Exit Sub
        If Me.grdStavke.ActiveCell Is Nothing Then Exit Sub

        ' In OPIS every key except Tab is passed to the editor, so Enter and the arrows work
        ' inside the multi-line text instead of leaving the cell.
        If grdStavke.ActiveCell.Column.Key = "OPIS" AndAlso e.KeyCode <> Keys.Tab Then
            e.Handled = False
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the delete button does not remove the row; it sets the DELETED flag and
            ' lets Recalculate_Document_Data recompute the totals from the remaining lines.
            If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                grdStavke.ActiveRow.Cells("DELETED").Value = True
                Recalculate_Document_Data()
                grdStavke.Focus()
            Else
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)

                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

                ' Moving down with Enter can land on the add row, which needs its own setup
                ' through EnterEditModeOnAddRow to start a new line.
                If grdStavke.ActiveRow.IsAddRow Then
                    EnterEditModeOnAddRow()
                End If
            End If

        ElseIf e.KeyCode = Keys.Down Then
            ' Up and Down are left unhandled in NAZIV and CODE so the autosuggest dropdown can be
            ' navigated.
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.BelowCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            End If

        ElseIf e.KeyCode = Keys.Up Then
            If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                e.Handled = False
            Else
                e.Handled = True
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.AboveCell)
                grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            End If


        ElseIf e.KeyCode = Keys.Right Then
            ' Left and Right move by tab order rather than by caret, so the cursor never moves
            ' within a cell's text.
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)


        ElseIf e.KeyCode = Keys.Left Then
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.PrevCellByTab)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

        ElseIf e.KeyCode = Keys.Tab Then
            ' In mode 2 Tab keeps the grid's default behaviour.
            If m_mode = 2 Then Exit Sub
            e.Handled = True
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab)
            grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)

            ' Cells that cannot enter edit mode, such as NoEdit columns, are skipped by tabbing
            ' again. The loop stops at the first editable cell, when no active cell remains, or
            ' when NextCellByTab returns False at the end of the grid.
            Dim currActCell As Infragistics.Win.UltraWinGrid.UltraGridCell = grdStavke.ActiveCell
            While Not currActCell Is Nothing AndAlso Not currActCell.IsInEditMode
                If grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.NextCellByTab) Then
                    grdStavke.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
                    currActCell = grdStavke.ActiveCell
                Else
                    Exit While
                End If
            End While
        End If

    End Sub

    ''' <summary>
    ''' Save sequence: copy the controls into m_DODUMENT, check the item signs, validate the fields,
    ''' optionally check stock availability, then insert or update and reload.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try

            Call SetData()
            'provjera stavki
            If Not IsStavkeOK(m_DODUMENT) Then
                ' The dialog has only an OK button, so its result is never DialogResult.None and
                ' the save always stops after this notice.
                If MessageBox.Show("Stavke za ovaj tip dokumenta nemaju valjan predznak za količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.None Then
                    Exit Sub
                End If
            End If

            If ValidateFields() Then

                'provjera dostupnosti materijala
                If G_RM_POSTAVKE Is Nothing Then Load_Postavke_RM()
                If G_RM_POSTAVKE.CHECK_AVAILABILITY Then
                    ' The availability form is only constructed here, never shown; its
                    ' m_IS_COUNT_OK flag is read right after construction, and the Using block
                    ' disposes it.
                    Using fRaspolozivostCheck As New frm_WO_Raspolozivost(False, Nothing, Nothing, m_DODUMENT, Nothing, Nothing)
                    If fRaspolozivostCheck.m_IS_COUNT_OK = False Then
                        MessageBox.Show("Postoje artikli s nedovoljnim stanjem na skladištu!" & vbNewLine & "Prilagodite količine na dokumentu onima na skladistu!", "Info", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                    End Using
                End If


                ' SetData runs a second time just before writing, so the database gets the state
                ' of the controls after the checks.
                Call SetData()
                ' Mode 3 inserts a new document, while every other mode that reaches this point
                ' updates the existing one.
                If m_mode = 3 Then
                    m_DODUMENT.Insert()
                Else
                    m_DODUMENT.Update()
                End If
                ' ISChanged records that the database was written. LoadData then reloads from the
                ' saved object so the form reflects what was stored.
                ISChanged = True

                LoadData(m_DODUMENT)
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Editing is allowed only if CanEdit_RM_Document approves the document; SetMode(1) then
    ''' switches the form to mode 1.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        If Not CanEdit_RM_Document(m_DODUMENT, True) Then Exit Sub

        SetMode(1)

    End Sub

    ''' <summary>
    ''' In mode 1 Cancel throws away unsaved edits by reloading the document; in any other mode it
    ''' closes the form.
    ''' </summary>
    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        If m_mode = 1 Then
            RefreshData()
        Else
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Builds a fresh RM_Document from the stored header id, so every change not yet saved is
    ''' discarded on reload.
    ''' </summary>
    Sub RefreshData()
        Try
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The shared Cancel context-menu item clears whichever reference its menu was opened on, found
    ''' through the owner's SourceControl: the outgoing warehouse or the service order. Both ids are
    ''' reset to 0 along with the label, and nothing is cleared in mode 2.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = 2 Then Exit Sub
        Dim ItemClicked As ToolStripMenuItem = sender
        Dim Owner As ContextMenuStrip = ItemClicked.Owner
        If Owner.SourceControl.Equals(lblSKLADISTE_IZLAZ) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTE_IZLAZ.Text = ""
        ElseIf Owner.SourceControl.Equals(lblSN) Then
            m_DODUMENT.SERVISNI_NALOG_ID = 0
            lblSN.Text = ""
        End If

    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs)
        Try
            If m_mode = 2 Then
            End If

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the warehouse picker; the document and label change only when the dialog returns OK
    ''' and a row is selected, otherwise the current warehouse stays.
    ''' </summary>
    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista_IZLAZ.Click
        Try

            Using fLista As New frm_RM_SkladisteLista(True, 3)

            If fLista.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not fLista.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = fLista.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = fLista.CHOSED_ID
                    lblSKLADISTE_IZLAZ.Text = m_DODUMENT.SKLADISTE_NAME
                End If
            End If
            End Using

        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a document from a service order. The controls are cleared, the date is set to now,
    ''' the order id is linked, and every non-service article on the order is added as a line of
    ''' m_ds_Stavke.
    ''' </summary>
    Sub LoadSN_Articles(oSN As SER_Nalog)
        Try
            ClearControls()

            dtDateDocument.Value = Now
            m_DODUMENT.SERVISNI_NALOG_ID = oSN.ID

            txtDescription.Text = m_DODUMENT.DESCRIPTION

            'ucitaj artikle s SN-a
            For r As Integer = 0 To oSN.dtArticals.Rows.Count - 1
                Try
                    Dim artID As Integer = GetValue(oSN.dtArticals.Rows(r), "SNA_ART_ID")
                    ' The article is loaded for the document's current warehouse, so QUANTITY_SKL
                    ' shows the stock of that warehouse. The warehouse should therefore be chosen
                    ' before importing.
                    Dim oArt As New FIN_Artical(artID, m_DODUMENT.SKLADISTE_ID)
                    ' Articles flagged IS_USLUGA are left out of the document.
                    If Not oArt.IS_USLUGA Then
                        Dim row As DataRow
                        row = m_ds_Stavke.Rows.Add()

                        ' ID 0 marks the line as not yet stored.
                        row("ID") = 0
                        row("QUANTITY_SKL") = oArt.ART_COUNT_ON_SKLADISTE
                        row("NAZIV") = oSN.dtArticals.Rows(r)("ART_NAZIV")
                        row("OPIS") = oSN.dtArticals.Rows(r)("SNA_ART_OPIS")
                        row("ARTIKAL_ID") = oSN.dtArticals.Rows(r)("SNA_ART_ID")
                        row("CODE") = oSN.dtArticals.Rows(r)("ART_SIFRA")
                        row("QUANTITY") = oSN.dtArticals.Rows(r)("SNA_COUNT")
                        row("RABAT") = 0
                        row("PN") = oArt.POVRATNA_NAKNADA
                        row("JED_MJERE") = oSN.dtArticals.Rows(r)("SNA_MJERA")
                        row("PRICE_JED_PRODAJNI") = oArt.PRICE
                        row("PRICE_JED_PRODAJNI_MPC") = oArt.MPC
                        row("PRICE_RABAT") = oArt.PRICE

                        ' Both the unit price and the discounted price start at the article PRICE
                        ' with a discount of 0. TOTAL is that price times the order count, for
                        ' example 12.50 × 4 = 50.00.
                        row("PRICE_TOT") = oArt.PRICE
                        row("TOTAL") = row("PRICE_TOT") * GetValue(oSN.dtArticals.Rows(r), "SNA_COUNT")
                        row("PDV") = GetValue(oSN.dtArticals.Rows(r), "TAX_VALUE")
                        row("PDV_ID") = GetValue(oSN.dtArticals.Rows(r), "SNA_TAX_ID")
                        row("DESCRIPTION_ADDITIONAL") = GetValue(oSN.dtArticals.Rows(r), "SNA_ART_OPIS2")
                        row("DELETED") = False
                        row("DELETE") = "BRIŠI"
                    End If
                Catch ex As Exception
                    SHOW_EXCEPTION_MESSAGE(ex.Message)
                End Try
            Next r
            ' Totals are recomputed once after all rows are added. UpdateData then commits any
            ' pending grid edits to the bound data.
            Recalculate_Document_Data()
            grdStavke.UpdateData()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
