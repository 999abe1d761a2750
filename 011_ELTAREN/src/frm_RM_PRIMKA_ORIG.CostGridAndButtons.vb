' Runs the additional-cost grid grdZavisni, the keyboard handling of the item grid grdStavke, and
' the buttons and pickers of a document form built around m_DODUMENT. m_mode decides whether
' anything can be edited: VIEW hides the delete column, blocks new rows and ignores save keys,
' while ADD and EDIT open the cost columns for input. The pickers write the chosen warehouse,
' company or contact into m_DODUMENT and copy the names into the matching labels. Saving calls
' SetData, then the cost-distribution check, then ValidateFields, then Insert or Update, and
' finally reloads everything through LoadData.
Imports System.Linq
Imports Infragistics.Documents.Excel
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports DRATATO.mod_Functions
Imports Infragistics.Win.ValueListItem
Imports ELTAREN.mod_PrimkaFunctions
Imports DRATATO
Imports BarcodeControl

Partial Public Class frm_RM_PRIMKA_ORIG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styles the cost grid for the current m_mode. Each band-0 column is first made hidden,
    ''' disabled and right-aligned, and the later calls then set up OPIS, PART_OF_BILL, PRICE and
    ''' DELETE. The whole body sits in an empty Catch, so a missing column key such as "PRICE" stops
    ''' the remaining styling without any message.
    ''' </summary>
    Public Sub SetDataGridAppearence_TROSKOVI()
        Try
            With grdZavisni
                .DisplayLayout.Appearance.BackColor = Var_Color_Mode_ReadOnly
                .DisplayLayout.Bands(0).HeaderVisible = False
                .DisplayLayout.Bands(0).ColHeadersVisible = True 'sto ga ovo minja
                .DisplayLayout.Override.CellAppearance.BorderColor = Color.Black
                .DisplayLayout.Override.RowAppearance.BorderColor = Color.Black
                .DisplayLayout.Override.HeaderAppearance.BackColor = Var_Color_TitleBackground
                .DisplayLayout.Override.HeaderAppearance.BackColor2 = Var_Color_TitleBackground
                .DisplayLayout.Override.HeaderAppearance.ForeColor = Var_Color_FontColor
                .DisplayLayout.Override.RowSelectorAppearance.BackColor = Var_Color_TitleBackground

                .DisplayLayout.ScrollBarLook.Appearance.BackColor = Var_Color_TitleBackground

                .DisplayLayout.CaptionAppearance.BackColor = Var_Color_TitleBackground
                .DisplayLayout.CaptionAppearance.ForeColor = Var_Color_FontColor

                .DisplayLayout.Override.SelectedRowAppearance.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
                .DisplayLayout.Override.SelectedRowAppearance.BackColor2 = Color.NavajoWhite
                .DisplayLayout.Override.SelectedRowAppearance.ForeColor = Color.Black

                .DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
                .DisplayLayout.Override.ActiveRowAppearance.BackColor = DRATATO.mod_Global.Var_Color_PanelBackground
                .DisplayLayout.Override.ActiveRowAppearance.BackColor2 = Color.NavajoWhite

                .DisplayLayout.Override.HeaderAppearance.FontData.Bold = If(Var_Font_Mode_Edit.Bold, DefaultableBoolean.True, DefaultableBoolean.False)
                .DisplayLayout.Override.HeaderAppearance.FontData.Name = Var_Font_Mode_Edit.Name
                .DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = Var_Font_Mode_Edit.SizeInPoints

                .DisplayLayout.Override.RowAppearance.ForeColor = Color.Black
                .DisplayLayout.Override.RowAppearance.BackColor = Color.Beige
                .DisplayLayout.Override.RowAppearance.BackColor2 = Color.Beige

                .DisplayLayout.Override.RowAppearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
                .DisplayLayout.Override.RowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical

                .DisplayLayout.Override.BorderStyleTemplateAddRow = UIElementBorderStyle.Inset

                Dim Summary As Infragistics.Win.UltraWinGrid.SummarySettings
                ' Starting from this uniform state means the mode branch below only needs to turn
                ' editing back on for the three input columns.
                Dim it3 As Infragistics.Win.UltraWinGrid.ColumnEnumerator = .DisplayLayout.Bands(0).Columns.GetEnumerator()
                While it3.MoveNext()
                    Dim col As UltraGridColumn = it3.Current

                    col.CellActivation = Activation.Disabled
                    col.CellAppearance.TextHAlign = HAlign.Right
                    col.Header.Appearance.TextHAlign = HAlign.Right
                    col.Hidden = True
                End While


                .DisplayLayout.Override.SummaryFooterCaptionVisible = DefaultableBoolean.False
                ' The summaries are cleared before the sum is added, so calling this method again
                ' does not stack a second PRICE total in the footer.
                .DisplayLayout.Bands(0).Summaries.Clear()
                ' Puts the sum of the PRICE column under that column. With the format "{0:
                ' #,##0.00}", rows of 1000 and 234.5 show as " 1,234.50", with separators taken
                ' from the current culture.
                Summary = .DisplayLayout.Bands(0).Summaries.Add(SummaryType.Sum, .DisplayLayout.Bands(0).Columns("PRICE"))
                Summary.DisplayFormat = "{0: #,##0.00}"
                Summary.Appearance.FontData.Bold = DefaultableBoolean.True
                Summary.SummaryPosition = SummaryPosition.UseSummaryPositionColumn
                Summary.Appearance.TextHAlign = HAlign.Right
                Summary.Appearance.TextTrimming = Infragistics.Win.TextTrimming.None
                Summary.Appearance.TextVAlign = VAlign.Default

                GridSettingsColumns(grdZavisni, "OPIS", "Opis", 200, 2, HAlign.Left)
                GridSettingsColumns(grdZavisni, "PART_OF_BILL", "Dio ulaznog računa", 80, 3, HAlign.Right)
                GridSettingsColumns(grdZavisni, "PRICE", "Cijena", 100, 5, HAlign.Right, "#,##0.00")
                GridSettingsColumns(grdZavisni, "DELETE", " ", 40, 11, HAlign.Center)

                ' VIEW allows no new rows and hides DELETE. ADD and EDIT add a fixed new row at
                ' the bottom and make OPIS, PRICE and PART_OF_BILL editable. Any other mode keeps
                ' the disabled state from the loop.
                If m_mode = SHOW_MODE.VIEW Then
                    .DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                    .DisplayLayout.Bands(0).Columns("DELETE").Hidden = True
                ElseIf m_mode = SHOW_MODE.ADD Or m_mode = SHOW_MODE.EDIT Then
                    .DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
                    .DisplayLayout.Bands(0).Columns("OPIS").CellActivation = Activation.AllowEdit
                    .DisplayLayout.Bands(0).Columns("PRICE").CellActivation = Activation.AllowEdit
                    .DisplayLayout.Bands(0).Columns("PART_OF_BILL").CellActivation = Activation.AllowEdit
                    .DisplayLayout.Bands(0).Columns("DELETE").Hidden = False
                End If

                ' Gives headers two lines so a long caption such as "Dio ulaznog računa" fits in
                ' its 80-pixel column.
                .DisplayLayout.Bands(0).ColHeaderLines = 2


                ' Turns DELETE into a button cell with red, bold, underlined text and the caption
                ' "Izbriši".
                .DisplayLayout.Bands(0).Columns("DELETE").Style = ColumnStyle.Button
                .DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Underline = DefaultableBoolean.True
                .DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.FontData.Bold = DefaultableBoolean.True
                .DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ForeColor = Color.Red
                .DisplayLayout.Bands(0).Columns("DELETE").Header.Caption = "Izbriši"
                .DisplayLayout.Bands(0).Columns("DELETE").CellAppearance.ImageHAlign = HAlign.Center

                ' Lets rows grow with multi-line OPIS text, so long descriptions wrap instead of
                ' being cut off.
                .DisplayLayout.Bands(0).Columns("OPIS").Layout.Override.RowSizing = RowSizing.AutoFree
                .DisplayLayout.Bands(0).Columns("OPIS").AutoSizeEdit = DefaultableBoolean.True
                .DisplayLayout.Bands(0).Columns("OPIS").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                .DisplayLayout.Bands(0).Columns("OPIS").CellMultiLine = DefaultableBoolean.True

                .DisplayLayout.Bands(0).Columns("NAZIV").Layout.Override.RowSizing = RowSizing.AutoFree
                .DisplayLayout.Bands(0).Columns("NAZIV").Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                ' The NAZIV editor suggests values that contain the typed text anywhere, not only
                ' at the start.
                .DisplayLayout.Bands(0).Columns("NAZIV").AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
                .DisplayLayout.Bands(0).Columns("NAZIV").AutoSuggestFilterMode = Infragistics.Win.AutoSuggestFilterMode.Contains

                .DisplayLayout.Override.RowSpacingBefore = 0
                .DisplayLayout.Override.RowSpacingAfter = 1
                .UseOsThemes = DefaultableBoolean.False

            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows details of the user who created the document. Any failure is reported through the
    ''' shared exception dialog.
    ''' </summary>
    Private Sub lblUserCreated_Click(sender As Object, e As EventArgs)
        Try
            DRATATO.mod_Functions.ShowUserDetail(m_DODUMENT.USR_ID_CREATED)
        Catch ex As Exception
            DRATATO.Mod_Main.SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Form-level shortcuts. Esc closes the form. F6 switches to edit, but only from VIEW. F3 opens
    ''' the article list. F5 or F9 save in any mode except VIEW. Every other key goes to
    ''' ShowPrecaci. The handlers are called with Nothing arguments, so they must not rely on sender
    ''' or e.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode() = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F6 Then
            If m_mode <> SHOW_MODE.VIEW Then Return
            btnEdit_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F3 Then
            btnArticleList_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F5 Then
            If m_mode = SHOW_MODE.VIEW Then Return
            btnSave_Click(Nothing, Nothing)

        Else
            ShowPrecaci(e)
        End If
    End Sub

    ''' <summary>
    ''' Custom navigation for the item grid. Most keys are marked handled and replaced by a grid
    ''' action followed by CommitRow, so each move also commits the row just left. Filter-row cells
    ''' and the absence of an active row keep the default behaviour, and exceptions are silently
    ''' ignored.
    ''' </summary>
    Private Sub grdStavke_KeyDown(sender As Object, e As KeyEventArgs) Handles grdStavke.KeyDown
        Try
            If Not grdStavke.ActiveCell Is Nothing AndAlso grdStavke.ActiveCell.IsFilterRowCell Then Return
            If Not grdStavke.ActiveRow Is Nothing Then

                ' If a row is active but no cell is, NAZIV is activated so the ActiveCell.Column
                ' checks below never see Nothing.
                If grdStavke.ActiveCell Is Nothing Then
                    grdStavke.ActiveCell = grdStavke.ActiveRow.Cells("NAZIV")
                End If

                ' OPIS is multi-line, so every key except Tab is left to the cell editor. That
                ' lets Enter and the arrow keys work inside the text.
                If grdStavke.ActiveCell.Column.Key = "OPIS" And Not e.KeyCode = Keys.Tab Then
                    e.Handled = False
                    Return
                End If

                If e.KeyCode = Keys.Enter Then
                    ' Enter on the DELETE cell only sets the row's DELETED flag; the row stays in
                    ' the grid. Recalculate_Document_Data then updates the document figures.
                    If grdStavke.ActiveCell.Column.Key = "DELETE" Then
                        e.Handled = True
                        grdStavke.ActiveRow.Cells("DELETED").Value = True
                        Recalculate_Document_Data()
                        grdStavke.Focus()
                        Return
                    End If


                    ' After a changed barcode is confirmed with Enter, the cursor jumps to the
                    ' price cell and the row is committed. The price cell is PAK_PRICE when
                    ' packages are shown on the receipt, otherwise PRICE.
                    If (grdStavke.ActiveCell.Column.Key = "ART_BAR_KOD") And grdStavke.ActiveCell.DataChanged Then

                        grdStavke.Focus()
                        e.Handled = True

                        Dim CELL_A As UltraGridCell
                        If G_Postavke_LOCAL.SHOW_PAKIRANJA_IN_PRIMKA Then
                            CELL_A = grdStavke.ActiveRow.Cells("PAK_PRICE")
                        Else
                            CELL_A = grdStavke.ActiveRow.Cells("PRICE")
                        End If
                        grdStavke.ActiveCell = CELL_A

                        grdStavke.PerformAction(UltraGridAction.EnterEditMode, False, False)
                        grdStavke.PerformAction(UltraGridAction.CommitRow, False, False)
                        Return

                    End If

                    ' In any other cell, Enter moves down one cell and commits. Reaching the add
                    ' row starts editing there, so the next item can be typed at once.
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.BelowCell)
                    grdStavke.PerformAction(UltraGridAction.CommitRow)

                    If (grdStavke.ActiveRow.IsAddRow) Then
                        EnterEditModeOnAddRow()
                    End If

                ElseIf e.KeyCode = Keys.Down Then
                    ' In NAZIV and CODE, Down and Up are passed on unhandled, so the grid itself,
                    ' for example the NAZIV suggest list, can process them.
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Return
                    End If

                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.BelowCell)
                    grdStavke.PerformAction(UltraGridAction.CommitRow)
                    If (grdStavke.ActiveRow.IsAddRow) Then
                        EnterEditModeOnAddRow()
                    End If

                ElseIf e.KeyCode = Keys.Up Then
                    If grdStavke.ActiveCell.Column.Key = "NAZIV" Or grdStavke.ActiveCell.Column.Key = "CODE" Then
                        e.Handled = False
                        Return
                    End If

                    e.Handled = True
                    ' Up moves and commits like Down, but it never starts edit mode on the add
                    ' row.
                    grdStavke.PerformAction(UltraGridAction.AboveCell)
                    grdStavke.PerformAction(UltraGridAction.CommitRow)

                ElseIf e.KeyCode = Keys.Right Then
                    ' Left and Right move by tab order instead of moving the caret inside the cell
                    ' text. They also move in VIEW, unlike Tab.
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                    grdStavke.PerformAction(UltraGridAction.CommitRow)
                ElseIf e.KeyCode = Keys.Left Then
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.PrevCellByTab)
                    grdStavke.PerformAction(UltraGridAction.CommitRow)
                ElseIf e.KeyCode = Keys.Tab Then
                    ' In VIEW, Tab keeps the default grid behaviour.
                    If m_mode = SHOW_MODE.VIEW Then Return
                    e.Handled = True
                    grdStavke.PerformAction(UltraGridAction.NextCellByTab)
                    grdStavke.PerformAction(UltraGridAction.CommitRow)

                    ' Keeps tabbing past cells that cannot enter edit mode, such as disabled
                    ' columns, until an editable cell is reached. It stops when NextCellByTab
                    ' returns False at the end of the grid, or when no cell is active.
                    Dim cel As UltraGridCell = grdStavke.ActiveCell
                    Do While Not cel Is Nothing AndAlso Not cel.IsInEditMode
                        If grdStavke.PerformAction(UltraGridAction.NextCellByTab) = False Then Exit Do

                        grdStavke.PerformAction(UltraGridAction.CommitRow)
                        cel = grdStavke.ActiveCell
                    Loop

                End If
            Else
                Return
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' SetData runs first so the redistribution check sees the values currently on the form.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            SetData()
            ' If costs are not fully distributed over the items, Yes cancels the save so the user
            ' can redistribute. No continues with the normal save.
            If Not IS_ZvisniTrosak_Redistributed() Then
                If MessageBox.Show("Ukupna vrijednost zavisnih troškova nije jednaka raspodjeli po stavkama." & vbNewLine &
                                   "Zavisne troškove možete preraspodjeliti preko botuna 'Raspodjeli po stavkama' ili ručno." & vbNewLine &
                                   "Žeite li odustati od snimanja te preraspodjeliti zavisne troškove?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Return
                End If
            End If

            If ValidateFields() Then
                SetData()

                ' Only ADD inserts a new record; EDIT, and any other mode that reaches this point,
                ' updates the existing one.
                If m_mode = SHOW_MODE.ADD Then
                    m_DODUMENT.Insert()
                Else
                    m_DODUMENT.Update()
                End If

                ' ISChanged is set before LoadData redisplays the saved document. If Insert or
                ' Update throws, the form is not reloaded and the error is shown instead.
                ISChanged = True
                LoadData(m_DODUMENT)
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit mode is only entered when CanEdit_RM_Document allows it for the current document;
        ' the second argument is passed as True.
        If Not CanEdit_RM_Document(m_DODUMENT, True) Then
            Return
        End If

        SetMode(SHOW_MODE.EDIT)
    End Sub

    Private Sub btnCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' In EDIT, Cancel throws away the unsaved changes by reloading the stored document. In ADD
        ' or VIEW it closes the form.
        If m_mode = SHOW_MODE.EDIT Then
            RefreshData()
        Else
            Me.Close()
        End If
    End Sub

    Public Sub RefreshData()
        Try
            ' Builds a new RM_Document from DOC_ZAGLAVLJE_ID and loads that, so the form shows the
            ' stored values rather than the edited ones held in m_DODUMENT.
            LoadData(New RM_Document(m_DODUMENT.DOC_ZAGLAVLJE_ID))
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the field belonging to the label the context menu was opened on. IDs are reset to 0,
    ''' or to Guid.Empty for the contact. The sender must be a ToolStripMenuItem whose Owner is a
    ''' ContextMenuStrip, because both are assigned without a check.
    ''' </summary>
    Private Sub PonistiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem.Click
        If m_mode = SHOW_MODE.VIEW Then Return

        Dim it As System.Windows.Forms.ToolStripMenuItem = sender
        Dim cms As System.Windows.Forms.ContextMenuStrip = it.Owner


        If cms.SourceControl.Equals(lblSKLADISTA) Then
            m_DODUMENT.SKLADISTE_ID = 0
            lblSKLADISTA.Text = ""
        ElseIf cms.SourceControl.Equals(lblCompany) Then
            m_DODUMENT.COMPANY_ID = 0
            lblCompany.Text = ""
        ElseIf cms.SourceControl.Equals(lblContact) Then
            m_DODUMENT.CONTACT_ID = Guid.Empty
            lblContact.Text = ""
        ElseIf cms.SourceControl.Equals(lblSN) Then
            m_DODUMENT.SERVISNI_NALOG_ID = 0
            lblSN.Text = ""
            ' With no SN value left, price recalculation is switched off.
            btnRecalculate_PRICES.Enabled = False
        End If

    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs)
        Try

            If m_mode = SHOW_MODE.VIEW Then

            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try


    End Sub

    Private Sub btnListaSkladista_Click(sender As Object, e As EventArgs) Handles btnListaSkladista.Click

        Try
            ' The warehouse is taken only when the dialog returns OK and a row is still active in
            ' its list. The Using block disposes the dialog in every case.
            Using FORMA As New frm_RM_SkladisteLista(True, 3)
            If FORMA.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not FORMA.grdItems.ActiveRow Is Nothing Then
                    m_DODUMENT.SKLADISTE_NAME = FORMA.CHOSED_NAME
                    m_DODUMENT.SKLADISTE_ID = FORMA.CHOSED_ID
                    lblSKLADISTA.Text = m_DODUMENT.SKLADISTE_NAME
                    ' The item grid layout is reapplied after the warehouse changes.
                    SetDataGridAppearence_STAVKE()
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub KopirajToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopirajToolStripMenuItem.Click, KopirajToolStripMenuItem2.Click
        Try
            Dim it As System.Windows.Forms.ToolStripMenuItem = sender
            Dim cms As System.Windows.Forms.ContextMenuStrip = it.Owner

            ' Copies the text of the control the menu was opened on. The False argument means the
            ' clipboard data is not kept after the application exits, and failures are ignored.
            Clipboard.SetDataObject(cms.SourceControl.Text, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnListComp_Click(sender As Object, e As EventArgs) Handles btnListComp.Click
        Try
            Using FORMA As New frm_BASE_CompanyList(1, True, False)

            If FORMA.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only a positive company id is accepted, so cancelling or choosing nothing leaves
                ' the document unchanged.
                If FORMA.CHOSED_COMPANY_ID > 0 Then
                    m_DODUMENT.COMPANY_NAME = FORMA.CHOSED_COMPANY_NAME
                    lblCompany.Text = FORMA.CHOSED_COMPANY_NAME

                    m_DODUMENT.COMPANY_ID = FORMA.CHOSED_COMPANY_ID
                    ' Changing the company clears the contact, so a contact from the previous
                    ' company does not stay attached to the document.
                    lblContact.Text = ""
                    m_DODUMENT.CONTACT_ID = Guid.Empty
                End If
            End If
            End Using
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnListContacts_Click(sender As Object, e As EventArgs) Handles btnListContacts.Click
        Try
            ' The contact list is opened with the current company id and name. If the company id
            ' is still 0, which company the list shows is up to frm_BASE_ContactList.
            Dim FORMA_ As New frm_BASE_ContactList(m_DODUMENT.COMPANY_ID, m_DODUMENT.COMPANY_NAME, True)
            If FORMA_.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' A chosen contact also replaces the company with the contact's own company, so
                ' the two stay consistent. Guid.Empty means no contact was chosen.
                If Not FORMA_.CHOSED_CONTACT_ID.Equals(Guid.Empty) Then
                    m_DODUMENT.CONTACT_NAME = FORMA_.CHOSED_CONTACT_NAME
                    lblContact.Text = FORMA_.CHOSED_CONTACT_NAME
                    m_DODUMENT.CONTACT_ID = FORMA_.CHOSED_CONTACT_ID
                    m_DODUMENT.COMPANY_NAME = FORMA_.CHOSED_COMPANY_NAME
                    lblCompany.Text = FORMA_.CHOSED_COMPANY_NAME
                    m_DODUMENT.COMPANY_ID = FORMA_.CHOSED_COMPANY_ID
                End If

            End If
            FORMA_.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

End Class
